Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DEPARTEMENTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADR_DEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.ADR_DEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADR_DEP' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.ADR_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MARGE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDEPARTEMENT.MARGEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MARGE' in table 'DEPARTEMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDEPARTEMENT.MARGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SOCIETERow() As SOCIETERow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_DEPARTEMENT_SOCIETE")),SOCIETERow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_DEPARTEMENT_SOCIETE"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLIB_DEPNull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.LIB_DEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLIB_DEPNull()
            Me(Me.tableDEPARTEMENT.LIB_DEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsABR_DEPNull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.ABR_DEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetABR_DEPNull()
            Me(Me.tableDEPARTEMENT.ABR_DEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsANAL_DEPNull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.ANAL_DEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetANAL_DEPNull()
            Me(Me.tableDEPARTEMENT.ANAL_DEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEFF_DEPNull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.EFF_DEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEFF_DEPNull()
            Me(Me.tableDEPARTEMENT.EFF_DEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOD_CLINull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.COD_CLIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOD_CLINull()
            Me(Me.tableDEPARTEMENT.COD_CLIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOD_TVANull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.COD_TVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOD_TVANull()
            Me(Me.tableDEPARTEMENT.COD_TVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsADR_DEPNull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.ADR_DEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetADR_DEPNull()
            Me(Me.tableDEPARTEMENT.ADR_DEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMARGENull() As Boolean
            Return Me.IsNull(Me.tableDEPARTEMENT.MARGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMARGENull()
            Me(Me.tableDEPARTEMENT.MARGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetPERSONNELRows() As PERSONNELRow()
            If (Me.Table.ChildRelations("FK_PERSONNEL_DEPARTEMENT") Is Nothing) Then
                Return New PERSONNELRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_PERSONNEL_DEPARTEMENT")),PERSONNELRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetSERVICERows() As SERVICERow()
            If (Me.Table.ChildRelations("FK_SERVICE_DEPARTEMENT") Is Nothing) Then
                Return New SERVICERow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_SERVICE_DEPARTEMENT")),SERVICERow())
            End If
        End Function
    End Class
    
    Partial Public Class PERSONNELRow
        Inherits Global.System.Data.DataRow
        
        Private tablePERSONNEL As PERSONNELDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePERSONNEL = CType(Me.Table,PERSONNELDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SOC() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_SOCColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_SOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MAT_PERS() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.MAT_PERSColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.MAT_PERSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOM_PERS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.NOM_PERSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOM_PERS' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.NOM_PERSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PRN_PERS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.PRN_PERSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRN_PERS' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.PRN_PERSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CIN_PERS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.CIN_PERSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CIN_PERS' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.CIN_PERSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEX_PERS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.SEX_PERSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEX_PERS' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.SEX_PERSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_NAIS() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_NAISColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_NAIS' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_NAISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LIEU_NAIS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.LIEU_NAISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIEU_NAIS' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.LIEU_NAISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_ENTR() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_ENTRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_ENTR' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_ENTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_EMB() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_EMBColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_EMB' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_EMBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_TIT() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_TITColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_TIT' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_TITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_NAT() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_NATColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_NATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ACTIVE() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.ACTIVEColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.ACTIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_AFF() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_AFFColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_AFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RETR_TYPE() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.RETR_TYPEColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.RETR_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RETR_NUM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.RETR_NUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RETR_NUM' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.RETR_NUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADR_RUE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ADR_RUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADR_RUE' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ADR_RUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADR_VIL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ADR_VILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADR_VIL' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ADR_VILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADR_CDP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ADR_CDPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADR_CDP' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ADR_CDPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADR_PAY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ADR_PAYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADR_PAY' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ADR_PAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ADR_TEL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ADR_TELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADR_TEL' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ADR_TELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_SF() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_SFColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_SF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_SFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SF() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_SFColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_SFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NBR_ENF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.NBR_ENFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBR_ENF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.NBR_ENFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CHARG_ENF() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.CHARG_ENFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHARG_ENF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.CHARG_ENFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CHEF_FAM() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.CHEF_FAMColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.CHEF_FAMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_PAY() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_PAYColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_PAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_BNQ() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COD_BNQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_BNQ' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_BNQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RIB() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.RIBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RIB' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.RIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_DEP() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_DEPColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_DEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_SRV() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_SRVColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_SRVColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
