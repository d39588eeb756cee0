Option Strict Off
Option Explicit On

Partial Public Class EnrollPntDataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class V_CALENDARDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_CALENDARRow)
        
        Private columncod_soc As Global.System.Data.DataColumn
        
        Private columnLib_Soc As Global.System.Data.DataColumn
        
        Private columnmat_pers As Global.System.Data.DataColumn
        
        Private columnenroll_id As Global.System.Data.DataColumn
        
        Private columnnom_pers As Global.System.Data.DataColumn
        
        Private columncod_dep As Global.System.Data.DataColumn
        
        Private columnlib_dep As Global.System.Data.DataColumn
        
        Private columncod_srv As Global.System.Data.DataColumn
        
        Private columnlib_srv As Global.System.Data.DataColumn
        
        Private columnJOUR As Global.System.Data.DataColumn
        
        Private columnCOD_MOTIF As Global.System.Data.DataColumn
        
        Private columnLIB_MOTIF As Global.System.Data.DataColumn
        
        Private columnCOD_SHIFT As Global.System.Data.DataColumn
        
        Private columnLIB_SHIFT As Global.System.Data.DataColumn
        
        Private columncod_jour As Global.System.Data.DataColumn
        
        Private columnactiv_prv As Global.System.Data.DataColumn
        
        Private columnDAYWEEKNUMBER As Global.System.Data.DataColumn
        
        Private columnENT01 As Global.System.Data.DataColumn
        
        Private columnSRT01 As Global.System.Data.DataColumn
        
        Private columnENT02 As Global.System.Data.DataColumn
        
        Private columnSRT02 As Global.System.Data.DataColumn
        
        Private columnTOL_RETARD As Global.System.Data.DataColumn
        
        Private columnTOL_PAUSE As Global.System.Data.DataColumn
        
        Private columnTOL_SORTIE As Global.System.Data.DataColumn
        
        Private columnDEB_ENT As Global.System.Data.DataColumn
        
        Private columnFIN_ENT As Global.System.Data.DataColumn
        
        Private columnDEB_SRT As Global.System.Data.DataColumn
        
        Private columnFIN_SRT As Global.System.Data.DataColumn
        
        Private columnDEB_ENT2 As Global.System.Data.DataColumn
        
        Private columnFIN_ENT2 As Global.System.Data.DataColumn
        
        Private columnDEB_SRT2 As Global.System.Data.DataColumn
        
        Private columnFIN_SRT2 As Global.System.Data.DataColumn
        
        Private columnDBL_SEANCE As Global.System.Data.DataColumn
        
        Private columnNIGHT_SHIFT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_CALENDAR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cod_socColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncod_soc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Lib_SocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLib_Soc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mat_persColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmat_pers
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property enroll_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnenroll_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nom_persColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnom_pers
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cod_depColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncod_dep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property lib_depColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlib_dep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cod_srvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncod_srv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property lib_srvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlib_srv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property JOURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJOUR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_MOTIFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_MOTIF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LIB_MOTIFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIB_MOTIF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_SHIFTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SHIFT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LIB_SHIFTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIB_SHIFT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cod_jourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncod_jour
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property activ_prvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnactiv_prv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DAYWEEKNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAYWEEKNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ENT01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnENT01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SRT01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSRT01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ENT02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnENT02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SRT02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSRT02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOL_RETARDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOL_RETARD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOL_PAUSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOL_PAUSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TOL_SORTIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOL_SORTIE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEB_ENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEB_ENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_ENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEB_SRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEB_SRT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_SRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_SRT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEB_ENT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEB_ENT2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_ENT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_ENT2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEB_SRT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEB_SRT2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FIN_SRT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIN_SRT2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DBL_SEANCEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDBL_SEANCE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NIGHT_SHIFTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNIGHT_SHIFT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_CALENDARRow
            Get
                Return CType(Me.Rows(index),V_CALENDARRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_CALENDARRowChanging As V_CALENDARRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_CALENDARRowChanged As V_CALENDARRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_CALENDARRowDeleting As V_CALENDARRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_CALENDARRowDeleted As V_CALENDARRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_CALENDARDataTable = CType(MyBase.Clone,V_CALENDARDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_CALENDARDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columncod_soc = MyBase.Columns("cod_soc")
            Me.columnLib_Soc = MyBase.Columns("Lib_Soc")
            Me.columnmat_pers = MyBase.Columns("mat_pers")
            Me.columnenroll_id = MyBase.Columns("enroll_id")
            Me.columnnom_pers = MyBase.Columns("nom_pers")
            Me.columncod_dep = MyBase.Columns("cod_dep")
            Me.columnlib_dep = MyBase.Columns("lib_dep")
            Me.columncod_srv = MyBase.Columns("cod_srv")
            Me.columnlib_srv = MyBase.Columns("lib_srv")
            Me.columnJOUR = MyBase.Columns("JOUR")
            Me.columnCOD_MOTIF = MyBase.Columns("COD_MOTIF")
            Me.columnLIB_MOTIF = MyBase.Columns("LIB_MOTIF")
            Me.columnCOD_SHIFT = MyBase.Columns("COD_SHIFT")
            Me.columnLIB_SHIFT = MyBase.Columns("LIB_SHIFT")
            Me.columncod_jour = MyBase.Columns("cod_jour")
            Me.columnactiv_prv = MyBase.Columns("activ_prv")
            Me.columnDAYWEEKNUMBER = MyBase.Columns("DAYWEEKNUMBER")
            Me.columnENT01 = MyBase.Columns("ENT01")
            Me.columnSRT01 = MyBase.Columns("SRT01")
            Me.columnENT02 = MyBase.Columns("ENT02")
            Me.columnSRT02 = MyBase.Columns("SRT02")
            Me.columnTOL_RETARD = MyBase.Columns("TOL_RETARD")
            Me.columnTOL_PAUSE = MyBase.Columns("TOL_PAUSE")
            Me.columnTOL_SORTIE = MyBase.Columns("TOL_SORTIE")
            Me.columnDEB_ENT = MyBase.Columns("DEB_ENT")
            Me.columnFIN_ENT = MyBase.Columns("FIN_ENT")
            Me.columnDEB_SRT = MyBase.Columns("DEB_SRT")
            Me.columnFIN_SRT = MyBase.Columns("FIN_SRT")
            Me.columnDEB_ENT2 = MyBase.Columns("DEB_ENT2")
            Me.columnFIN_ENT2 = MyBase.Columns("FIN_ENT2")
            Me.columnDEB_SRT2 = MyBase.Columns("DEB_SRT2")
            Me.columnFIN_SRT2 = MyBase.Columns("FIN_SRT2")
            Me.columnDBL_SEANCE = MyBase.Columns("DBL_SEANCE")
            Me.columnNIGHT_SHIFT = MyBase.Columns("NIGHT_SHIFT")
        End Sub
    End Class
    
End Class
