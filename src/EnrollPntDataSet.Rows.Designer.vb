Option Strict Off
Option Explicit On

Partial Public Class EnrollPntDataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TblSocieteRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblSociete As TblSocieteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblSociete = CType(Me.Table,TblSocieteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Return CType(Me(Me.tableTblSociete.cod_socColumn),String)
            End Get
            Set
                Me(Me.tableTblSociete.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lib_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Lib_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lib_Soc' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Lib_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Adr_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Adr_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Adr_Soc' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Adr_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tin() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.TinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tin' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.TinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tel_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Tel_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tel_Soc' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Tel_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fax_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Fax_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fax_Soc' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Fax_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mail_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Mail_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mail_Soc' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Mail_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Resp_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Resp_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Resp_Soc' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Resp_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Deb_Pnt() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Deb_PntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deb_Pnt' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Deb_PntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fin_Pnt() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblSociete.Fin_PntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fin_Pnt' in table 'TblSociete' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblSociete.Fin_PntColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TblMotifsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblMotifs As TblMotifsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblMotifs = CType(Me.Table,TblMotifsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_MOTIF() As String
            Get
                Return CType(Me(Me.tableTblMotifs.COD_MOTIFColumn),String)
            End Get
            Set
                Me(Me.tableTblMotifs.COD_MOTIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_MOTIF() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblMotifs.LIB_MOTIFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_MOTIF' in table 'TblMotifs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotifs.LIB_MOTIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEDUCTIBLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblMotifs.DEDUCTIBLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEDUCTIBLE' in table 'TblMotifs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotifs.DEDUCTIBLEColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TblPointBrutRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblPointBrut As TblPointBrutDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblPointBrut = CType(Me.Table,TblPointBrutDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Return CType(Me(Me.tableTblPointBrut.cod_socColumn),String)
            End Get
            Set
                Me(Me.tableTblPointBrut.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mat_pers() As String
            Get
                Return CType(Me(Me.tableTblPointBrut.mat_persColumn),String)
            End Get
            Set
                Me(Me.tableTblPointBrut.mat_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nom_pers() As String
            Get
                Return CType(Me(Me.tableTblPointBrut.nom_persColumn),String)
            End Get
            Set
                Me(Me.tableTblPointBrut.nom_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_dep() As String
            Get
                Return CType(Me(Me.tableTblPointBrut.lib_depColumn),String)
            End Get
            Set
                Me(Me.tableTblPointBrut.lib_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_srv() As String
            Get
                Return CType(Me(Me.tableTblPointBrut.lib_srvColumn),String)
            End Get
            Set
                Me(Me.tableTblPointBrut.lib_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property jour() As Date
            Get
                Return CType(Me(Me.tableTblPointBrut.jourColumn),Date)
            End Get
            Set
                Me(Me.tableTblPointBrut.jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property point_brut() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.point_brutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'point_brut' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.point_brutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ent1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.ent1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ent1' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.ent1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property srt1() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.srt1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'srt1' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.srt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ent2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.ent2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ent2' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.ent2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property srt2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.srt2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'srt2' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.srt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hour_total() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.hour_totalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hour_total' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.hour_totalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property retard() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.retardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'retard' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.retardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hour_supp() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointBrut.hour_suppColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hour_supp' in table 'TblPointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointBrut.hour_suppColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TblPointagesRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblPointages As TblPointagesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblPointages = CType(Me.Table,TblPointagesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Return CType(Me(Me.tableTblPointages.cod_socColumn),String)
            End Get
            Set
                Me(Me.tableTblPointages.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property enroll_id() As String
            Get
                Return CType(Me(Me.tableTblPointages.enroll_idColumn),String)
            End Get
            Set
                Me(Me.tableTblPointages.enroll_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property jour() As Date
            Get
                Return CType(Me(Me.tableTblPointages.jourColumn),Date)
            End Get
            Set
                Me(Me.tableTblPointages.jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property heure() As Date
            Get
                Return CType(Me(Me.tableTblPointages.heureColumn),Date)
            End Get
            Set
                Me(Me.tableTblPointages.heureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property num_point() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointages.num_pointColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'num_point' in table 'TblPointages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointages.num_pointColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_jour() As Integer
            Get
                Return CType(Me(Me.tableTblPointages.cod_jourColumn),Integer)
            End Get
            Set
                Me(Me.tableTblPointages.cod_jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mouchard() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPointages.mouchardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mouchard' in table 'TblPointages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointages.mouchardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id_pnt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblPointages.id_pntColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id_pnt' in table 'TblPointages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPointages.id_pntColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TblLogoRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblLogo As TblLogoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblLogo = CType(Me.Table,TblLogoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Logo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableTblLogo.LogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Logo' in table 'TblLogo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblLogo.LogoColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class TblFeries_ANNEERow
        Inherits Global.System.Data.DataRow
        
        Private tableTblFeries_ANNEE As TblFeries_ANNEEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblFeries_ANNEE = CType(Me.Table,TblFeries_ANNEEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ANNEE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFeries_ANNEE.ANNEEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ANNEE' in table 'TblFeries_ANNEE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFeries_ANNEE.ANNEEColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_DEPRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_DEP As V_DEPDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_DEP = CType(Me.Table,V_DEPDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_DEP.cod_socColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_soc' in table 'V_DEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_DEP.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lib_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_DEP.Lib_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lib_Soc' in table 'V_DEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_DEP.Lib_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_DEP.cod_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_dep' in table 'V_DEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_DEP.cod_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_DEP.lib_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_dep' in table 'V_DEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_DEP.lib_depColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_PointBrutRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_PointBrut As V_PointBrutDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_PointBrut = CType(Me.Table,V_PointBrutDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.cod_socColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_soc' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mat_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.mat_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mat_pers' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.mat_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nom_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.nom_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nom_pers' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.nom_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.lib_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_dep' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.lib_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.lib_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_srv' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.lib_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property jour() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.jourColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jour' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property point_brut() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.point_brutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'point_brut' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.point_brutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_MOTIF() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.COD_MOTIFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOTIF' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.COD_MOTIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_MOTIF() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.LIB_MOTIFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_MOTIF' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.LIB_MOTIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ent1() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.ent1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ent1' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.ent1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property srt1() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.srt1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'srt1' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.srt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SHIFT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.COD_SHIFTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SHIFT' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.COD_SHIFTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ent2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.ent2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ent2' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.ent2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property srt2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.srt2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'srt2' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.srt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hour_total() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.hour_totalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hour_total' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.hour_totalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property retard() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.retardColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'retard' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.retardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hour_supp() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_PointBrut.hour_suppColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hour_supp' in table 'V_PointBrut' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_PointBrut.hour_suppColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_SERVRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_SERV As V_SERVDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_SERV = CType(Me.Table,V_SERVDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_SERV.cod_socColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_soc' in table 'V_SERV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_SERV.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lib_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_SERV.Lib_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lib_Soc' in table 'V_SERV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_SERV.Lib_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_SERV.cod_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_srv' in table 'V_SERV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_SERV.cod_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_SERV.lib_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_srv' in table 'V_SERV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_SERV.lib_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_SERV.cod_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_dep' in table 'V_SERV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_SERV.cod_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_SERV.lib_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_dep' in table 'V_SERV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_SERV.lib_depColumn) = value
            End Set
        End Property
    End Class
    
    Partial Public Class TblUserRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblUser = CType(Me.Table,TblUserDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDUser() As Integer
            Get
                Return CType(Me(Me.tableTblUser.IDUserColumn),Integer)
            End Get
            Set
                Me(Me.tableTblUser.IDUserColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property User_Login() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.User_LoginColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'User_Login' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.User_LoginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pass() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.PassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pass' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.PassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ty_pe() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.Ty_peColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ty_pe' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.Ty_peColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property config() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.configColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'config' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.configColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ctrl() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.ctrlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ctrl' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.ctrlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property rpt() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.rptColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rpt' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.rptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sett() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblUser.settColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sett' in table 'TblUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblUser.settColumn) = value
            End Set
        End Property
    End Class
    
    Partial Public Class TblPersonnelRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblPersonnel = CType(Me.Table,TblPersonnelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Return CType(Me(Me.tableTblPersonnel.cod_socColumn),String)
            End Get
            Set
                Me(Me.tableTblPersonnel.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mat_pers() As String
            Get
                Return CType(Me(Me.tableTblPersonnel.mat_persColumn),String)
            End Get
            Set
                Me(Me.tableTblPersonnel.mat_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property enroll_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.enroll_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enroll_id' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.enroll_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nom_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.nom_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nom_pers' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.nom_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sexe() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.sexeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sexe' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.sexeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.cod_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_dep' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.cod_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.cod_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_srv' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.cod_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cin() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.cinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cin' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.cinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property num_carte() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblPersonnel.num_carteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'num_carte' in table 'TblPersonnel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblPersonnel.num_carteColumn) = value
            End Set
        End Property
    End Class
    
    Partial Public Class V_POINTAGERow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_POINTAGE = CType(Me.Table,V_POINTAGEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.cod_socColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_soc' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.cod_socColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lib_Soc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.Lib_SocColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lib_Soc' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.Lib_SocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property enroll_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.enroll_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enroll_id' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.enroll_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property jour() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.jourColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'jour' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.jourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property heure() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.heureColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'heure' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.heureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property num_point() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.num_pointColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'num_point' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.num_pointColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mat_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.mat_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mat_pers' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.mat_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nom_pers() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.nom_persColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nom_pers' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.nom_persColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sexe() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.sexeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sexe' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.sexeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.cod_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_dep' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.cod_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_dep() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.lib_depColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_dep' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.lib_depColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cod_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.cod_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cod_srv' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.cod_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lib_srv() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.lib_srvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lib_srv' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.lib_srvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cin() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.cinColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cin' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.cinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property num_carte() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_POINTAGE.num_carteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'num_carte' in table 'V_POINTAGE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_POINTAGE.num_carteColumn) = value
            End Set
        End Property
    End Class
    
End Class
