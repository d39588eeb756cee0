Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PERSONNELRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_FONC() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_FONCColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_FONCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_QUAL() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_QUALColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_QUALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAUX_CONGE() As Decimal
            Get
                Return CType(Me(Me.tablePERSONNEL.TAUX_CONGEColumn),Decimal)
            End Get
            Set
                Me(Me.tablePERSONNEL.TAUX_CONGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_STATUT() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_STATUTColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_STATUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_GRILLE() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_GRILLEColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_GRILLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_GRAD() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_GRADColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_GRADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_ECH() As Decimal
            Get
                Return CType(Me(Me.tablePERSONNEL.COD_ECHColumn),Decimal)
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_ECHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property REGIME() As String
            Get
                Return CType(Me(Me.tablePERSONNEL.REGIMEColumn),String)
            End Get
            Set
                Me(Me.tablePERSONNEL.REGIMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_SORT() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_SORTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_SORT' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_SORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ASS_AFF() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ASS_AFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASS_AFF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ASS_AFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ASS_NUM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ASS_NUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASS_NUM' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ASS_NUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CAVIS_AFF() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.CAVIS_AFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAVIS_AFF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.CAVIS_AFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MNT_BRUT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.MNT_BRUTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNT_BRUT' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.MNT_BRUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOM_PERS_A() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.NOM_PERS_AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOM_PERS_A' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.NOM_PERS_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PRN_PERS_A() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.PRN_PERS_AColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRN_PERS_A' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.PRN_PERS_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FIN_CONTRAT() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.FIN_CONTRATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIN_CONTRAT' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.FIN_CONTRATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_CONV() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COD_CONVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_CONV' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_CONVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MNT_NET() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.MNT_NETColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MNT_NET' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.MNT_NETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECHELLE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.ECHELLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECHELLE' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.ECHELLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FOND_SOCIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.FOND_SOCIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOND_SOCIAL' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.FOND_SOCIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_AVN() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_AVNColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_AVN' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_AVNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_UNITE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COD_UNITEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_UNITE' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_UNITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_DEPART() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COD_DEPARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_DEPART' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_DEPARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MAT_CHEF() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.MAT_CHEFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAT_CHEF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.MAT_CHEFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NB_PAIE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.NB_PAIEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NB_PAIE' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.NB_PAIEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_DOMICIL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COD_DOMICILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_DOMICIL' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_DOMICILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COD_CAD() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COD_CADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_CAD' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COD_CADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TAUX_IMPOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.TAUX_IMPOTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAUX_IMPOT' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.TAUX_IMPOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_DEL() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_DELColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_DEL' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_DELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COL_AFF() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COL_AFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL_AFF' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COL_AFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COL_TAUX() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.COL_TAUXColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL_TAUX' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.COL_TAUXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CHAHRIA() As String
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.CHAHRIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHAHRIA' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.CHAHRIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_FIN_AVAN() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePERSONNEL.DATE_FIN_AVANColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATE_FIN_AVAN' in table 'PERSONNEL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePERSONNEL.DATE_FIN_AVANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DEPARTEMENTRowParent() As DEPARTEMENTRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_PERSONNEL_DEPARTEMENT")),DEPARTEMENTRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_PERSONNEL_DEPARTEMENT"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SERVICERowParent() As SERVICERow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_PERSONNEL_SERVICE")),SERVICERow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_PERSONNEL_SERVICE"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNOM_PERSNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.NOM_PERSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNOM_PERSNull()
            Me(Me.tablePERSONNEL.NOM_PERSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPRN_PERSNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.PRN_PERSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPRN_PERSNull()
            Me(Me.tablePERSONNEL.PRN_PERSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCIN_PERSNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.CIN_PERSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCIN_PERSNull()
            Me(Me.tablePERSONNEL.CIN_PERSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSEX_PERSNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.SEX_PERSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSEX_PERSNull()
            Me(Me.tablePERSONNEL.SEX_PERSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDATE_NAISNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.DATE_NAISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDATE_NAISNull()
            Me(Me.tablePERSONNEL.DATE_NAISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLIEU_NAISNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.LIEU_NAISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLIEU_NAISNull()
            Me(Me.tablePERSONNEL.LIEU_NAISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDATE_ENTRNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.DATE_ENTRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDATE_ENTRNull()
            Me(Me.tablePERSONNEL.DATE_ENTRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDATE_EMBNull() As Boolean
            Return Me.IsNull(Me.tablePERSONNEL.DATE_EMBColumn)
        End Function
        
    End Class
    
End Class
