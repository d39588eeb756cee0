Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_PERSDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_PERSRow)
        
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
        Public ReadOnly Property sexeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsexe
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
        Public ReadOnly Property cinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property num_carteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnum_carte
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
        Public ReadOnly Property cod_prvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncod_prv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property lib_prvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlib_prv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property pass_prvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpass_prv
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
        Public ReadOnly Property DAYOFFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDAYOFF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property swarningColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnswarning
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IMGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMG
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_PERSRow
            Get
                Return CType(Me.Rows(index),V_PERSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSRowChanging As V_PERSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSRowChanged As V_PERSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSRowDeleting As V_PERSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSRowDeleted As V_PERSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_PERSRow(ByVal row As V_PERSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_PERSRow( _
                    ByVal cod_soc As String,  _
                    ByVal Lib_Soc As String,  _
                    ByVal mat_pers As String,  _
                    ByVal enroll_id As String,  _
                    ByVal nom_pers As String,  _
                    ByVal sexe As String,  _
                    ByVal cod_dep As String,  _
                    ByVal lib_dep As String,  _
                    ByVal cod_srv As String,  _
                    ByVal lib_srv As String,  _
                    ByVal cin As String,  _
                    ByVal num_carte As String,  _
                    ByVal COD_SHIFT As String,  _
                    ByVal LIB_SHIFT As String,  _
                    ByVal ENT01 As String,  _
                    ByVal SRT01 As String,  _
                    ByVal TOL_RETARD As String,  _
                    ByVal TOL_PAUSE As String,  _
                    ByVal TOL_SORTIE As String,  _
                    ByVal cod_prv As String,  _
                    ByVal lib_prv As String,  _
                    ByVal pass_prv As String,  _
                    ByVal activ_prv As String,  _
                    ByVal DAYOFF As String,  _
                    ByVal swarning As String,  _
                    ByVal IMG() As Byte,  _
                    ByVal ENT02 As String,  _
                    ByVal SRT02 As String) As V_PERSRow
            Dim rowV_PERSRow As V_PERSRow = CType(Me.NewRow,V_PERSRow)
            Dim columnValuesArray() As Object = New Object() {cod_soc, Lib_Soc, mat_pers, enroll_id, nom_pers, sexe, cod_dep, lib_dep, cod_srv, lib_srv, cin, num_carte, COD_SHIFT, LIB_SHIFT, ENT01, SRT01, TOL_RETARD, TOL_PAUSE, TOL_SORTIE, cod_prv, lib_prv, pass_prv, activ_prv, DAYOFF, swarning, IMG, ENT02, SRT02}
            rowV_PERSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_PERSRow)
            Return rowV_PERSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_PERSDataTable = CType(MyBase.Clone,V_PERSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_PERSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columncod_soc = MyBase.Columns("cod_soc")
            Me.columnLib_Soc = MyBase.Columns("Lib_Soc")
            Me.columnmat_pers = MyBase.Columns("mat_pers")
            Me.columnenroll_id = MyBase.Columns("enroll_id")
            Me.columnnom_pers = MyBase.Columns("nom_pers")
            Me.columnsexe = MyBase.Columns("sexe")
            Me.columncod_dep = MyBase.Columns("cod_dep")
            Me.columnlib_dep = MyBase.Columns("lib_dep")
            Me.columncod_srv = MyBase.Columns("cod_srv")
            Me.columnlib_srv = MyBase.Columns("lib_srv")
            Me.columncin = MyBase.Columns("cin")
            Me.columnnum_carte = MyBase.Columns("num_carte")
            Me.columnCOD_SHIFT = MyBase.Columns("COD_SHIFT")
            Me.columnLIB_SHIFT = MyBase.Columns("LIB_SHIFT")
            Me.columnENT01 = MyBase.Columns("ENT01")
            Me.columnSRT01 = MyBase.Columns("SRT01")
            Me.columnTOL_RETARD = MyBase.Columns("TOL_RETARD")
            Me.columnTOL_PAUSE = MyBase.Columns("TOL_PAUSE")
            Me.columnTOL_SORTIE = MyBase.Columns("TOL_SORTIE")
            Me.columncod_prv = MyBase.Columns("cod_prv")
            Me.columnlib_prv = MyBase.Columns("lib_prv")
            Me.columnpass_prv = MyBase.Columns("pass_prv")
            Me.columnactiv_prv = MyBase.Columns("activ_prv")
            Me.columnDAYOFF = MyBase.Columns("DAYOFF")
            Me.columnswarning = MyBase.Columns("swarning")
            Me.columnIMG = MyBase.Columns("IMG")
            Me.columnENT02 = MyBase.Columns("ENT02")
            Me.columnSRT02 = MyBase.Columns("SRT02")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columncod_soc = New Global.System.Data.DataColumn("cod_soc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncod_soc)
            Me.columnLib_Soc = New Global.System.Data.DataColumn("Lib_Soc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLib_Soc)
            Me.columnmat_pers = New Global.System.Data.DataColumn("mat_pers", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmat_pers)
            Me.columnenroll_id = New Global.System.Data.DataColumn("enroll_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnenroll_id)
            Me.columnnom_pers = New Global.System.Data.DataColumn("nom_pers", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnom_pers)
            Me.columnsexe = New Global.System.Data.DataColumn("sexe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsexe)
            Me.columncod_dep = New Global.System.Data.DataColumn("cod_dep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncod_dep)
            Me.columnlib_dep = New Global.System.Data.DataColumn("lib_dep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlib_dep)
            Me.columncod_srv = New Global.System.Data.DataColumn("cod_srv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncod_srv)
            Me.columnlib_srv = New Global.System.Data.DataColumn("lib_srv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlib_srv)
            Me.columncin = New Global.System.Data.DataColumn("cin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncin)
            Me.columnnum_carte = New Global.System.Data.DataColumn("num_carte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_carte)
            Me.columnCOD_SHIFT = New Global.System.Data.DataColumn("COD_SHIFT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SHIFT)
            Me.columnLIB_SHIFT = New Global.System.Data.DataColumn("LIB_SHIFT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SHIFT)
            Me.columnENT01 = New Global.System.Data.DataColumn("ENT01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENT01)
            Me.columnSRT01 = New Global.System.Data.DataColumn("SRT01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSRT01)
            Me.columnTOL_RETARD = New Global.System.Data.DataColumn("TOL_RETARD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOL_RETARD)
            Me.columnTOL_PAUSE = New Global.System.Data.DataColumn("TOL_PAUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOL_PAUSE)
            Me.columnTOL_SORTIE = New Global.System.Data.DataColumn("TOL_SORTIE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOL_SORTIE)
            Me.columncod_prv = New Global.System.Data.DataColumn("cod_prv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncod_prv)
            Me.columnlib_prv = New Global.System.Data.DataColumn("lib_prv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlib_prv)
            Me.columnpass_prv = New Global.System.Data.DataColumn("pass_prv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpass_prv)
            Me.columnactiv_prv = New Global.System.Data.DataColumn("activ_prv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnactiv_prv)
            Me.columnDAYOFF = New Global.System.Data.DataColumn("DAYOFF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAYOFF)
            Me.columnswarning = New Global.System.Data.DataColumn("swarning", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnswarning)
            Me.columnIMG = New Global.System.Data.DataColumn("IMG", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMG)
            Me.columnENT02 = New Global.System.Data.DataColumn("ENT02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENT02)
            Me.columnSRT02 = New Global.System.Data.DataColumn("SRT02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSRT02)
            Me.columncod_soc.MaxLength = 5
            Me.columnLib_Soc.MaxLength = 255
            Me.columnmat_pers.MaxLength = 10
            Me.columnenroll_id.MaxLength = 30
            Me.columnnom_pers.MaxLength = 100
            Me.columnsexe.MaxLength = 20
            Me.columncod_dep.MaxLength = 10
            Me.columnlib_dep.MaxLength = 50
            Me.columncod_srv.MaxLength = 10
            Me.columnlib_srv.MaxLength = 50
            Me.columncin.MaxLength = 8
            Me.columnnum_carte.MaxLength = 30
            Me.columnCOD_SHIFT.MaxLength = 5
            Me.columnLIB_SHIFT.MaxLength = 50
            Me.columnENT01.MaxLength = 5
            Me.columnSRT01.MaxLength = 5
            Me.columnTOL_RETARD.MaxLength = 5
            Me.columnTOL_PAUSE.MaxLength = 5
            Me.columnTOL_SORTIE.MaxLength = 5
            Me.columncod_prv.MaxLength = 5
            Me.columnlib_prv.MaxLength = 50
            Me.columnpass_prv.MaxLength = 5
            Me.columnactiv_prv.MaxLength = 5
            Me.columnDAYOFF.MaxLength = 20
            Me.columnswarning.MaxLength = 5
            Me.columnENT02.MaxLength = 5
            Me.columnSRT02.MaxLength = 5
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_PERSRow() As V_PERSRow
            Return CType(Me.NewRow,V_PERSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_PERSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_PERSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.V_PERSRowChangedEvent) Is Nothing) Then
                RaiseEvent V_PERSRowChanged(Me, New V_PERSRowChangeEvent(CType(e.Row,V_PERSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.V_PERSRowChangingEvent) Is Nothing) Then
                RaiseEvent V_PERSRowChanging(Me, New V_PERSRowChangeEvent(CType(e.Row,V_PERSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.V_PERSRowDeletedEvent) Is Nothing) Then
                RaiseEvent V_PERSRowDeleted(Me, New V_PERSRowChangeEvent(CType(e.Row,V_PERSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.V_PERSRowDeletingEvent) Is Nothing) Then
                RaiseEvent V_PERSRowDeleting(Me, New V_PERSRowChangeEvent(CType(e.Row,V_PERSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_PERSRow(ByVal row As V_PERSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As EnrollPntDataSet = New EnrollPntDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "V_PERSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TblCalendarRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblCalendar As TblCalendarDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblCalendar = CType(Me.Table,TblCalendarDataTable)
        End Sub
        
    End Class
    
End Class
