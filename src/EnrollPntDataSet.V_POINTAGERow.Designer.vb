Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_POINTAGERow
        Inherits Global.System.Data.DataRow
        
        Private tableV_POINTAGE As V_POINTAGEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pass_prv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.pass_prvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pass_prv' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.pass_prvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property activ_prv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.activ_prvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'activ_prv' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.activ_prvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAYOFF() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.DAYOFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DAYOFF' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.DAYOFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_jour() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.cod_jourColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_jour' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.cod_jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mouchard() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.mouchardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mouchard' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.mouchardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id_pnt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.id_pntColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id_pnt' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.id_pntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.COD_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SHIFT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.COD_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.LIB_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_SHIFT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.LIB_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ENT01() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.ENT01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENT01' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.ENT01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SRT01() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.SRT01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SRT01' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.SRT01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ENT02() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.ENT02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENT02' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.ENT02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SRT02() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.SRT02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SRT02' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.SRT02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOL_RETARD() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.TOL_RETARDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOL_RETARD' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.TOL_RETARDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOL_PAUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.TOL_PAUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOL_PAUSE' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.TOL_PAUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOL_SORTIE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.TOL_SORTIEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOL_SORTIE' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.TOL_SORTIEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_ENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.DEB_ENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_ENT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.DEB_ENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.FIN_ENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ENT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.FIN_ENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_SRT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.DEB_SRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_SRT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.DEB_SRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_SRT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.FIN_SRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_SRT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.FIN_SRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_ENT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.DEB_ENT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_ENT2' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.DEB_ENT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ENT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.FIN_ENT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ENT2' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.FIN_ENT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_SRT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.DEB_SRT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_SRT2' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.DEB_SRT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_SRT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.FIN_SRT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_SRT2' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.FIN_SRT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DBL_SEANCE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.DBL_SEANCEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DBL_SEANCE' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.DBL_SEANCEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NIGHT_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.NIGHT_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NIGHT_SHIFT' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.NIGHT_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_socNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.cod_socColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_socNull()
            Me(Me.tableV_POINTAGE.cod_socColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLib_SocNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.Lib_SocColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLib_SocNull()
            Me(Me.tableV_POINTAGE.Lib_SocColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isenroll_idNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.enroll_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setenroll_idNull()
            Me(Me.tableV_POINTAGE.enroll_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsjourNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.jourColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetjourNull()
            Me(Me.tableV_POINTAGE.jourColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsheureNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.heureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetheureNull()
            Me(Me.tableV_POINTAGE.heureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnum_pointNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.num_pointColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnum_pointNull()
            Me(Me.tableV_POINTAGE.num_pointColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismat_persNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.mat_persColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmat_persNull()
            Me(Me.tableV_POINTAGE.mat_persColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnom_persNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.nom_persColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnom_persNull()
            Me(Me.tableV_POINTAGE.nom_persColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssexeNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.sexeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsexeNull()
            Me(Me.tableV_POINTAGE.sexeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_depNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.cod_depColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_depNull()
            Me(Me.tableV_POINTAGE.cod_depColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islib_depNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.lib_depColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlib_depNull()
            Me(Me.tableV_POINTAGE.lib_depColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_srvNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.cod_srvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_srvNull()
            Me(Me.tableV_POINTAGE.cod_srvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islib_srvNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.lib_srvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlib_srvNull()
            Me(Me.tableV_POINTAGE.lib_srvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscinNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.cinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcinNull()
            Me(Me.tableV_POINTAGE.cinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnum_carteNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.num_carteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnum_carteNull()
            Me(Me.tableV_POINTAGE.num_carteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispass_prvNull() As Boolean
            Return Me.IsNull(Me.tableV_POINTAGE.pass_prvColumn)
        End Function
        
    End Class
    
End Class
