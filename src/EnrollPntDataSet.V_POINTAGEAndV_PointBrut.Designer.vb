Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_POINTAGEDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_POINTAGERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columncod_soc = Me.Columns("cod_soc")
            Me.columnLib_Soc = Me.Columns("Lib_Soc")
            Me.columnenroll_id = Me.Columns("enroll_id")
            Me.columnjour = Me.Columns("jour")
            Me.columnheure = Me.Columns("heure")
            Me.columnnum_point = Me.Columns("num_point")
            Me.columnmat_pers = Me.Columns("mat_pers")
            Me.columnnom_pers = Me.Columns("nom_pers")
            Me.columnsexe = Me.Columns("sexe")
            Me.columncod_dep = Me.Columns("cod_dep")
            Me.columnlib_dep = Me.Columns("lib_dep")
            Me.columncod_srv = Me.Columns("cod_srv")
            Me.columnlib_srv = Me.Columns("lib_srv")
            Me.columncin = Me.Columns("cin")
            Me.columnnum_carte = Me.Columns("num_carte")
            Me.columnpass_prv = Me.Columns("pass_prv")
            Me.columnactiv_prv = Me.Columns("activ_prv")
            Me.columnDAYOFF = Me.Columns("DAYOFF")
            Me.columncod_jour = Me.Columns("cod_jour")
            Me.columnmouchard = Me.Columns("mouchard")
            Me.columnid_pnt = Me.Columns("id_pnt")
            Me.columnCOD_SHIFT = Me.Columns("COD_SHIFT")
            Me.columnLIB_SHIFT = Me.Columns("LIB_SHIFT")
            Me.columnENT01 = Me.Columns("ENT01")
            Me.columnSRT01 = Me.Columns("SRT01")
            Me.columnENT02 = Me.Columns("ENT02")
            Me.columnSRT02 = Me.Columns("SRT02")
            Me.columnTOL_RETARD = Me.Columns("TOL_RETARD")
            Me.columnTOL_PAUSE = Me.Columns("TOL_PAUSE")
            Me.columnTOL_SORTIE = Me.Columns("TOL_SORTIE")
            Me.columnDEB_ENT = Me.Columns("DEB_ENT")
            Me.columnFIN_ENT = Me.Columns("FIN_ENT")
            Me.columnDEB_SRT = Me.Columns("DEB_SRT")
            Me.columnFIN_SRT = Me.Columns("FIN_SRT")
            Me.columnDEB_ENT2 = Me.Columns("DEB_ENT2")
            Me.columnFIN_ENT2 = Me.Columns("FIN_ENT2")
            Me.columnDEB_SRT2 = Me.Columns("DEB_SRT2")
            Me.columnFIN_SRT2 = Me.Columns("FIN_SRT2")
            Me.columnDBL_SEANCE = Me.Columns("DBL_SEANCE")
            Me.columnNIGHT_SHIFT = Me.Columns("NIGHT_SHIFT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columncod_soc = New Global.System.Data.DataColumn("cod_soc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncod_soc)
            Me.columnLib_Soc = New Global.System.Data.DataColumn("Lib_Soc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLib_Soc)
            Me.columnenroll_id = New Global.System.Data.DataColumn("enroll_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnenroll_id)
            Me.columnjour = New Global.System.Data.DataColumn("jour", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjour)
            Me.columnheure = New Global.System.Data.DataColumn("heure", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnheure)
            Me.columnnum_point = New Global.System.Data.DataColumn("num_point", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_point)
            Me.columnmat_pers = New Global.System.Data.DataColumn("mat_pers", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmat_pers)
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
            Me.columnpass_prv = New Global.System.Data.DataColumn("pass_prv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpass_prv)
            Me.columnactiv_prv = New Global.System.Data.DataColumn("activ_prv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnactiv_prv)
            Me.columnDAYOFF = New Global.System.Data.DataColumn("DAYOFF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDAYOFF)
            Me.columncod_jour = New Global.System.Data.DataColumn("cod_jour", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncod_jour)
            Me.columnmouchard = New Global.System.Data.DataColumn("mouchard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmouchard)
            Me.columnid_pnt = New Global.System.Data.DataColumn("id_pnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid_pnt)
            Me.columnCOD_SHIFT = New Global.System.Data.DataColumn("COD_SHIFT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SHIFT)
            Me.columnLIB_SHIFT = New Global.System.Data.DataColumn("LIB_SHIFT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SHIFT)
            Me.columnENT01 = New Global.System.Data.DataColumn("ENT01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENT01)
            Me.columnSRT01 = New Global.System.Data.DataColumn("SRT01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSRT01)
            Me.columnENT02 = New Global.System.Data.DataColumn("ENT02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENT02)
            Me.columnSRT02 = New Global.System.Data.DataColumn("SRT02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSRT02)
            Me.columnTOL_RETARD = New Global.System.Data.DataColumn("TOL_RETARD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOL_RETARD)
            Me.columnTOL_PAUSE = New Global.System.Data.DataColumn("TOL_PAUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOL_PAUSE)
            Me.columnTOL_SORTIE = New Global.System.Data.DataColumn("TOL_SORTIE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOL_SORTIE)
            Me.columnDEB_ENT = New Global.System.Data.DataColumn("DEB_ENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEB_ENT)
            Me.columnFIN_ENT = New Global.System.Data.DataColumn("FIN_ENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_ENT)
            Me.columnDEB_SRT = New Global.System.Data.DataColumn("DEB_SRT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEB_SRT)
            Me.columnFIN_SRT = New Global.System.Data.DataColumn("FIN_SRT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_SRT)
            Me.columnDEB_ENT2 = New Global.System.Data.DataColumn("DEB_ENT2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEB_ENT2)
            Me.columnFIN_ENT2 = New Global.System.Data.DataColumn("FIN_ENT2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_ENT2)
            Me.columnDEB_SRT2 = New Global.System.Data.DataColumn("DEB_SRT2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEB_SRT2)
            Me.columnFIN_SRT2 = New Global.System.Data.DataColumn("FIN_SRT2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIN_SRT2)
            Me.columnDBL_SEANCE = New Global.System.Data.DataColumn("DBL_SEANCE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDBL_SEANCE)
            Me.columnNIGHT_SHIFT = New Global.System.Data.DataColumn("NIGHT_SHIFT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNIGHT_SHIFT)
            Me.columncod_soc.MaxLength = 5
            Me.columnLib_Soc.MaxLength = 255
            Me.columnenroll_id.MaxLength = 30
            Me.columnnum_point.MaxLength = 3
            Me.columnmat_pers.MaxLength = 10
            Me.columnnom_pers.MaxLength = 100
            Me.columnsexe.MaxLength = 20
            Me.columncod_dep.MaxLength = 10
            Me.columnlib_dep.MaxLength = 50
            Me.columncod_srv.MaxLength = 10
            Me.columnlib_srv.MaxLength = 50
            Me.columncin.MaxLength = 8
            Me.columnnum_carte.MaxLength = 30
            Me.columnpass_prv.MaxLength = 5
            Me.columnactiv_prv.MaxLength = 5
            Me.columnDAYOFF.MaxLength = 20
            Me.columnmouchard.MaxLength = 100
            Me.columnid_pnt.AutoIncrement = true
            Me.columnid_pnt.AutoIncrementSeed = -1
            Me.columnid_pnt.AutoIncrementStep = -1
            Me.columnCOD_SHIFT.MaxLength = 5
            Me.columnLIB_SHIFT.MaxLength = 50
            Me.columnENT01.MaxLength = 5
            Me.columnSRT01.MaxLength = 5
            Me.columnENT02.MaxLength = 5
            Me.columnSRT02.MaxLength = 5
            Me.columnTOL_RETARD.MaxLength = 5
            Me.columnTOL_PAUSE.MaxLength = 5
            Me.columnTOL_SORTIE.MaxLength = 5
            Me.columnDEB_ENT.MaxLength = 5
            Me.columnFIN_ENT.MaxLength = 5
            Me.columnDEB_SRT.MaxLength = 5
            Me.columnFIN_SRT.MaxLength = 5
            Me.columnDEB_ENT2.MaxLength = 5
            Me.columnFIN_ENT2.MaxLength = 5
            Me.columnDEB_SRT2.MaxLength = 5
            Me.columnFIN_SRT2.MaxLength = 5
            Me.columnDBL_SEANCE.MaxLength = 5
            Me.columnNIGHT_SHIFT.MaxLength = 5
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_POINTAGERow() As V_POINTAGERow
            Return CType(Me.NewRow,V_POINTAGERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_POINTAGERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_POINTAGERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent V_POINTAGERowChanged(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent V_POINTAGERowChanging(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent V_POINTAGERowDeleted(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent V_POINTAGERowDeleting(Me, New V_POINTAGERowChangeEvent(CType(e.Row,V_POINTAGERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_POINTAGERow(ByVal row As V_POINTAGERow)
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
            attribute2.FixedValue = "V_POINTAGEDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class V_PointBrutDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_PointBrutRow)
        
        Private columncod_soc As Global.System.Data.DataColumn
        
        Private columnmat_pers As Global.System.Data.DataColumn
        
        Private columnnom_pers As Global.System.Data.DataColumn
        
        Private columnlib_dep As Global.System.Data.DataColumn
        
        Private columnlib_srv As Global.System.Data.DataColumn
        
        Private columnjour As Global.System.Data.DataColumn
        
        Private columnpoint_brut As Global.System.Data.DataColumn
        
        Private columnCOD_MOTIF As Global.System.Data.DataColumn
        
        Private columnLIB_MOTIF As Global.System.Data.DataColumn
        
        Private columnent1 As Global.System.Data.DataColumn
        
        Private columnsrt1 As Global.System.Data.DataColumn
        
        Private columnCOD_SHIFT As Global.System.Data.DataColumn
        
        Private columnent2 As Global.System.Data.DataColumn
        
        Private columnsrt2 As Global.System.Data.DataColumn
        
        Private columnhour_total As Global.System.Data.DataColumn
        
        Private columnretard As Global.System.Data.DataColumn
        
        Private columnhour_supp As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_PointBrut"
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
        Public ReadOnly Property mat_persColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmat_pers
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
        Public ReadOnly Property lib_depColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlib_dep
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
        Public ReadOnly Property jourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjour
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property point_brutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpoint_brut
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
        Public ReadOnly Property ent1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnent1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property srt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsrt1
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
        Public ReadOnly Property ent2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnent2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property srt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsrt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hour_totalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhour_total
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property retardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnretard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hour_suppColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhour_supp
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_PointBrutRow
            Get
                Return CType(Me.Rows(index),V_PointBrutRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PointBrutRowChanging As V_PointBrutRowChangeEventHandler
        
    End Class
    
End Class
