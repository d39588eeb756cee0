Option Strict Off
Option Explicit On

Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_CALENDARRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_CALENDAR As V_CALENDARDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_MOTIF() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.LIB_MOTIFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_MOTIF' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.LIB_MOTIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.COD_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SHIFT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.COD_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.LIB_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_SHIFT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.LIB_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_jour() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.cod_jourColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_jour' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.cod_jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property activ_prv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.activ_prvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'activ_prv' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.activ_prvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DAYWEEKNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.DAYWEEKNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DAYWEEKNUMBER' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.DAYWEEKNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ENT01() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.ENT01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENT01' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.ENT01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SRT01() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.SRT01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SRT01' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.SRT01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ENT02() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.ENT02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENT02' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.ENT02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SRT02() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.SRT02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SRT02' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.SRT02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOL_RETARD() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.TOL_RETARDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOL_RETARD' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.TOL_RETARDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOL_PAUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.TOL_PAUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOL_PAUSE' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.TOL_PAUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOL_SORTIE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.TOL_SORTIEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOL_SORTIE' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.TOL_SORTIEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_ENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.DEB_ENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_ENT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.DEB_ENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.FIN_ENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ENT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.FIN_ENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_SRT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.DEB_SRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_SRT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.DEB_SRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_SRT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.FIN_SRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_SRT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.FIN_SRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_ENT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.DEB_ENT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_ENT2' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.DEB_ENT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_ENT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.FIN_ENT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_ENT2' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.FIN_ENT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEB_SRT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.DEB_SRT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEB_SRT2' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.DEB_SRT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_SRT2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.FIN_SRT2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_SRT2' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.FIN_SRT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DBL_SEANCE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.DBL_SEANCEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DBL_SEANCE' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.DBL_SEANCEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NIGHT_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CALENDAR.NIGHT_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NIGHT_SHIFT' in table 'V_CALENDAR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CALENDAR.NIGHT_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_socNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.cod_socColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_socNull()
            Me(Me.tableV_CALENDAR.cod_socColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLib_SocNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.Lib_SocColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLib_SocNull()
            Me(Me.tableV_CALENDAR.Lib_SocColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismat_persNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.mat_persColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmat_persNull()
            Me(Me.tableV_CALENDAR.mat_persColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isenroll_idNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.enroll_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setenroll_idNull()
            Me(Me.tableV_CALENDAR.enroll_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isnom_persNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.nom_persColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setnom_persNull()
            Me(Me.tableV_CALENDAR.nom_persColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_depNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.cod_depColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_depNull()
            Me(Me.tableV_CALENDAR.cod_depColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islib_depNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.lib_depColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlib_depNull()
            Me(Me.tableV_CALENDAR.lib_depColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_srvNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.cod_srvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_srvNull()
            Me(Me.tableV_CALENDAR.cod_srvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islib_srvNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.lib_srvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlib_srvNull()
            Me(Me.tableV_CALENDAR.lib_srvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsJOURNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.JOURColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetJOURNull()
            Me(Me.tableV_CALENDAR.JOURColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOD_MOTIFNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.COD_MOTIFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOD_MOTIFNull()
            Me(Me.tableV_CALENDAR.COD_MOTIFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLIB_MOTIFNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.LIB_MOTIFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLIB_MOTIFNull()
            Me(Me.tableV_CALENDAR.LIB_MOTIFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOD_SHIFTNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.COD_SHIFTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOD_SHIFTNull()
            Me(Me.tableV_CALENDAR.COD_SHIFTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLIB_SHIFTNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.LIB_SHIFTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLIB_SHIFTNull()
            Me(Me.tableV_CALENDAR.LIB_SHIFTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscod_jourNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.cod_jourColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcod_jourNull()
            Me(Me.tableV_CALENDAR.cod_jourColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isactiv_prvNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.activ_prvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setactiv_prvNull()
            Me(Me.tableV_CALENDAR.activ_prvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDAYWEEKNUMBERNull() As Boolean
            Return Me.IsNull(Me.tableV_CALENDAR.DAYWEEKNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDAYWEEKNUMBERNull()
            Me(Me.tableV_CALENDAR.DAYWEEKNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
