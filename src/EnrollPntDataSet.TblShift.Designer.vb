Option Strict Off
Option Explicit On

Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class TblServicesDataTable
        Inherits Global.System.Data.TypedTableBase(Of TblServicesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblServicesRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblServicesRowDeleting(Me, New TblServicesRowChangeEvent(CType(e.Row,TblServicesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTblServicesRow(ByVal row As TblServicesRow)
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
            attribute2.FixedValue = "TblServicesDataTable"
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
    Partial Public Class TblShiftDataTable
        Inherits Global.System.Data.TypedTableBase(Of TblShiftRow)
        
        Private columnCOD_SHIFT As Global.System.Data.DataColumn
        
        Private columnLIB_SHIFT As Global.System.Data.DataColumn
        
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
            Me.TableName = "TblShift"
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblShiftRow
            Get
                Return CType(Me.Rows(index),TblShiftRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TblShiftRowChanging As TblShiftRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TblShiftRowChanged As TblShiftRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TblShiftRowDeleting As TblShiftRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TblShiftRowDeleted As TblShiftRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTblShiftRow(ByVal row As TblShiftRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTblShiftRow(ByVal COD_SHIFT As String, ByVal LIB_SHIFT As String, ByVal ENT01 As String, ByVal SRT01 As String, ByVal ENT02 As String, ByVal SRT02 As String, ByVal TOL_RETARD As String, ByVal TOL_PAUSE As String, ByVal TOL_SORTIE As String, ByVal DEB_ENT As String, ByVal FIN_ENT As String, ByVal DEB_SRT As String, ByVal FIN_SRT As String, ByVal DEB_ENT2 As String, ByVal FIN_ENT2 As String, ByVal DEB_SRT2 As String, ByVal FIN_SRT2 As String, ByVal DBL_SEANCE As String, ByVal NIGHT_SHIFT As String) As TblShiftRow
            Dim rowTblShiftRow As TblShiftRow = CType(Me.NewRow,TblShiftRow)
            Dim columnValuesArray() As Object = New Object() {COD_SHIFT, LIB_SHIFT, ENT01, SRT01, ENT02, SRT02, TOL_RETARD, TOL_PAUSE, TOL_SORTIE, DEB_ENT, FIN_ENT, DEB_SRT, FIN_SRT, DEB_ENT2, FIN_ENT2, DEB_SRT2, FIN_SRT2, DBL_SEANCE, NIGHT_SHIFT}
            rowTblShiftRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblShiftRow)
            Return rowTblShiftRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByCOD_SHIFT(ByVal COD_SHIFT As String) As TblShiftRow
            Return CType(Me.Rows.Find(New Object() {COD_SHIFT}),TblShiftRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblShiftDataTable = CType(MyBase.Clone,TblShiftDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblShiftDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCOD_SHIFT = MyBase.Columns("COD_SHIFT")
            Me.columnLIB_SHIFT = MyBase.Columns("LIB_SHIFT")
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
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
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCOD_SHIFT}, true))
            Me.columnCOD_SHIFT.AllowDBNull = false
            Me.columnCOD_SHIFT.Unique = true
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
        Public Function NewTblShiftRow() As TblShiftRow
            Return CType(Me.NewRow,TblShiftRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblShiftRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblShiftRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblShiftRowChangedEvent) Is Nothing) Then
                RaiseEvent TblShiftRowChanged(Me, New TblShiftRowChangeEvent(CType(e.Row,TblShiftRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblShiftRowChangingEvent) Is Nothing) Then
                RaiseEvent TblShiftRowChanging(Me, New TblShiftRowChangeEvent(CType(e.Row,TblShiftRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
