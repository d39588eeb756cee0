Option Strict Off
Option Explicit On

Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SERVICERow
        Inherits Global.System.Data.DataRow
        
        Private tableSERVICE As SERVICEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ANAL_DEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSERVICE.ANAL_DEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ANAL_DEP' in table 'SERVICE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSERVICE.ANAL_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEPARTEMENTRowParent() As DEPARTEMENTRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SERVICE_DEPARTEMENT")),DEPARTEMENTRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SERVICE_DEPARTEMENT"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SOCIETERow() As SOCIETERow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SERVICE_SOCIETE")),SOCIETERow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SERVICE_SOCIETE"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLIB_SRVNull() As Boolean
            Return Me.IsNull(Me.tableSERVICE.LIB_SRVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLIB_SRVNull()
            Me(Me.tableSERVICE.LIB_SRVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsABR_SRVNull() As Boolean
            Return Me.IsNull(Me.tableSERVICE.ABR_SRVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetABR_SRVNull()
            Me(Me.tableSERVICE.ABR_SRVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEFF_SRVNull() As Boolean
            Return Me.IsNull(Me.tableSERVICE.EFF_SRVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEFF_SRVNull()
            Me(Me.tableSERVICE.EFF_SRVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsANAL_DEPNull() As Boolean
            Return Me.IsNull(Me.tableSERVICE.ANAL_DEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetANAL_DEPNull()
            Me(Me.tableSERVICE.ANAL_DEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetPERSONNELRows() As PERSONNELRow()
            If (Me.Table.ChildRelations("FK_PERSONNEL_SERVICE") Is Nothing) Then
                Return New PERSONNELRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_PERSONNEL_SERVICE")),PERSONNELRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class POINT_BRUTRow
        Inherits Global.System.Data.DataRow
        
        Private tablePOINT_BRUT As POINT_BRUTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePOINT_BRUT = CType(Me.Table,POINT_BRUTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SOC() As String
            Get
                Return CType(Me(Me.tablePOINT_BRUT.COD_SOCColumn),String)
            End Get
            Set
                Me(Me.tablePOINT_BRUT.COD_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_CARTE() As String
            Get
                Return CType(Me(Me.tablePOINT_BRUT.NUM_CARTEColumn),String)
            End Get
            Set
                Me(Me.tablePOINT_BRUT.NUM_CARTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property JOUR() As Date
            Get
                Return CType(Me(Me.tablePOINT_BRUT.JOURColumn),Date)
            End Get
            Set
                Me(Me.tablePOINT_BRUT.JOURColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HEURE() As String
            Get
                Return CType(Me(Me.tablePOINT_BRUT.HEUREColumn),String)
            End Get
            Set
                Me(Me.tablePOINT_BRUT.HEUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_POINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePOINT_BRUT.NUM_POINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_POINT' in table 'POINT_BRUT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePOINT_BRUT.NUM_POINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property REF() As String
            Get
                Try 
                    Return CType(Me(Me.tablePOINT_BRUT.REFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REF' in table 'POINT_BRUT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePOINT_BRUT.REFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IND() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePOINT_BRUT.INDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND' in table 'POINT_BRUT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePOINT_BRUT.INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNUM_POINTNull() As Boolean
            Return Me.IsNull(Me.tablePOINT_BRUT.NUM_POINTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNUM_POINTNull()
            Me(Me.tablePOINT_BRUT.NUM_POINTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsREFNull() As Boolean
            Return Me.IsNull(Me.tablePOINT_BRUT.REFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetREFNull()
            Me(Me.tablePOINT_BRUT.REFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsINDNull() As Boolean
            Return Me.IsNull(Me.tablePOINT_BRUT.INDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetINDNull()
            Me(Me.tablePOINT_BRUT.INDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SOCIETERow
        Inherits Global.System.Data.DataRow
        
        Private tableSOCIETE As SOCIETEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSOCIETE = CType(Me.Table,SOCIETEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SOC() As String
            Get
                Return CType(Me(Me.tableSOCIETE.COD_SOCColumn),String)
            End Get
            Set
                Me(Me.tableSOCIETE.COD_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_SOC() As String
            Get
                Return CType(Me(Me.tableSOCIETE.LIB_SOCColumn),String)
            End Get
            Set
                Me(Me.tableSOCIETE.LIB_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ABR_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.ABR_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ABR_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.ABR_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RUE_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.RUE_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RUE_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.RUE_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VIL_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.VIL_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VIL_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.VIL_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CDP_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.CDP_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDP_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.CDP_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PAYS_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.PAYS_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAYS_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.PAYS_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TEL_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.TEL_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEL_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.TEL_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FAX_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.FAX_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAX_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.FAX_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MAIL_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.MAIL_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAIL_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.MAIL_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEB_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.WEB_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEB_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.WEB_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TVA_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.TVA_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TVA_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.TVA_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RC_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.RC_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RC_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.RC_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CCB_SOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.CCB_SOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CCB_SOC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.CCB_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ACTIVITE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.ACTIVITEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACTIVITE' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.ACTIVITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_ASSR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.NUM_ASSRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_ASSR' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.NUM_ASSRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NUM_CNSS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.NUM_CNSSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_CNSS' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.NUM_CNSSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HEURE_MENS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.HEURE_MENSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEURE_MENS' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.HEURE_MENSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HEURE_HEBD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.HEURE_HEBDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEURE_HEBD' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.HEURE_HEBDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property JOUR_OUV() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.JOUR_OUVColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JOUR_OUV' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.JOUR_OUVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_BNQ() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.COD_BNQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_BNQ' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.COD_BNQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_DEV() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.COD_DEVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_DEV' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.COD_DEVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIB_SOC_FISC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSOCIETE.LIB_SOC_FISCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIB_SOC_FISC' in table 'SOCIETE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSOCIETE.LIB_SOC_FISCColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
