' Defines two typed tables inside the typed data set VelnovoDataSet: DEPARTEMENT, keyed on the
' pair (COD_SOC, COD_DEP), and PERSONNEL, which caches one DataColumn field per column. InitClass
' builds DEPARTEMENT's columns, lengths and key, and the constructors of both tables run either
' InitClass or InitVars. InitVars rebinds the cached column fields by name after cloning or
' deserialization. Row events from the base DataTable are re-raised as typed events, and
' GetTypedTableSchema gives XML serialization a schema for the table, adding the data set's own
' schema to the caller's set at most once per identical copy.
Imports System.Data.OracleClient
Imports System.IO
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml

Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet

    Partial Public Class DEPARTEMENTDataTable
        Inherits Global.System.Data.TypedTableBase(Of DEPARTEMENTRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Copies table-level settings from an existing table, which must belong to a DataSet,
            ' because table.DataSet is dereferenced and a detached table throws
            ' NullReferenceException here; no columns are added and InitVars is not called, so the
            ' column properties return Nothing on the new table.
            MyBase.New()
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when the source table
            ' overrides its data set, so settings it merely inherited stay inherited on this table
            ' too.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, so a source table set to "fr-FR" inside a data
            ' set using "en-US" gets its own Locale, while equal names leave Locale untouched.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, whatever the data set holds.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns, rows and constraints from the serialized
            ' stream, and InitVars must then run; without it every column property returns Nothing
            ' even though the columns exist.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property COD_SOCColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the field set by InitClass or InitVars; it is Nothing if neither has run
                ' on this instance, as after the copy constructor.
                Return Me.columnCOD_SOC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property COD_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property LIB_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIB_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ABR_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnABR_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ANAL_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANAL_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property PRD_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRD_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property EFF_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEFF_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property COD_CLIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_CLI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property COD_TVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_TVA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ADR_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADR_DEP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property MARGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARGE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every entry in Rows, which includes rows marked Deleted until changes are
                ' accepted, so it can exceed the number of visible rows.
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DEPARTEMENTRow
            Get
                ' Valid indexes run from 0 to Count - 1, and anything outside that range throws
                ' from the row collection; the cast holds because NewRowFromBuilder only builds
                ' DEPARTEMENTRow instances.
                Return CType(Me.Rows(index), DEPARTEMENTRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddDEPARTEMENTRow(ByVal row As DEPARTEMENTRow)
            ' Adding enforces the table's constraints, so a duplicate (COD_SOC, COD_DEP) pair or a
            ' null in COD_SOC, COD_DEP or PRD_DEP throws and the row stays detached.
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddDEPARTEMENTRow(ByVal parentSOCIETERowByFK_DEPARTEMENT_SOCIETE As SOCIETERow, ByVal COD_DEP As String, ByVal LIB_DEP As String, ByVal ABR_DEP As String, ByVal ANAL_DEP As String, ByVal PRD_DEP As String, ByVal EFF_DEP As Decimal, ByVal COD_CLI As String, ByVal COD_TVA As String, ByVal ADR_DEP As String, ByVal MARGE As Decimal) As DEPARTEMENTRow
            ' Builds, fills and attaches a row in one call; the value array must follow the column
            ' order set in InitClass, with COD_SOC first and MARGE last.
            Dim rowDEPARTEMENTRow As DEPARTEMENTRow = CType(Me.NewRow, DEPARTEMENTRow)
            ' Slot 0 is COD_SOC and is left Nothing for now; EFF_DEP and MARGE are Decimal
            ' parameters, so this overload always supplies them and can never leave them null.
            Dim columnValuesArray() As Object = New Object() {Nothing, COD_DEP, LIB_DEP, ABR_DEP, ANAL_DEP, PRD_DEP, EFF_DEP, COD_CLI, COD_TVA, ADR_DEP, MARGE}
            ' With a parent row, COD_SOC comes from the parent's first column: a parent holding
            ' "S01" there plus COD_DEP "D1" gives the key ("S01", "D1"). With no parent, slot 0
            ' stays Nothing, COD_SOC keeps its null default, and the Add below throws because
            ' COD_SOC disallows nulls.
            If (Not (parentSOCIETERowByFK_DEPARTEMENT_SOCIETE) Is Nothing) Then
                columnValuesArray(0) = parentSOCIETERowByFK_DEPARTEMENT_SOCIETE(0)
            End If
            ' Setting ItemArray applies every value at once, so a string longer than its column's
            ' MaxLength, for example a six-character COD_DEP, throws here before the row is added.
            rowDEPARTEMENTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDEPARTEMENTRow)
            Return rowDEPARTEMENTRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function FindByCOD_SOCCOD_DEP(ByVal COD_SOC As String, ByVal COD_DEP As String) As DEPARTEMENTRow
            ' Looks the row up through the primary key set in InitClass, with values in key order
            ' (COD_SOC first, then COD_DEP); it returns Nothing when no row matches, and a table
            ' without a primary key throws instead.
            Return CType(Me.Rows.Find(New Object() {COD_SOC, COD_DEP}), DEPARTEMENTRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone creates the new table through CreateInstance and copies the schema
            ' but not the private column fields, so InitVars rebinds them on the copy before it is
            ' returned.
            Dim cln As DEPARTEMENTDataTable = CType(MyBase.Clone, DEPARTEMENTDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets base operations such as Clone create a DEPARTEMENTDataTable instead of a plain
            ' DataTable, which keeps the cast in Clone valid.
            Return New DEPARTEMENTDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            ' Each field is looked up by column name, so a column that is renamed or absent leaves
            ' its field Nothing rather than raising an error here.
            Me.columnCOD_SOC = MyBase.Columns("COD_SOC")
            Me.columnCOD_DEP = MyBase.Columns("COD_DEP")
            Me.columnLIB_DEP = MyBase.Columns("LIB_DEP")
            Me.columnABR_DEP = MyBase.Columns("ABR_DEP")
            Me.columnANAL_DEP = MyBase.Columns("ANAL_DEP")
            Me.columnPRD_DEP = MyBase.Columns("PRD_DEP")
            Me.columnEFF_DEP = MyBase.Columns("EFF_DEP")
            Me.columnCOD_CLI = MyBase.Columns("COD_CLI")
            Me.columnCOD_TVA = MyBase.Columns("COD_TVA")
            Me.columnADR_DEP = MyBase.Columns("ADR_DEP")
            Me.columnMARGE = MyBase.Columns("MARGE")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            ' The order in which columns are added fixes their positions, and AddDEPARTEMENTRow
            ' relies on those positions when it fills ItemArray.
            Me.columnCOD_SOC = New Global.System.Data.DataColumn("COD_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SOC)
            Me.columnCOD_DEP = New Global.System.Data.DataColumn("COD_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DEP)
            Me.columnLIB_DEP = New Global.System.Data.DataColumn("LIB_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_DEP)
            Me.columnABR_DEP = New Global.System.Data.DataColumn("ABR_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnABR_DEP)
            Me.columnANAL_DEP = New Global.System.Data.DataColumn("ANAL_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANAL_DEP)
            Me.columnPRD_DEP = New Global.System.Data.DataColumn("PRD_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRD_DEP)
            ' EFF_DEP and MARGE hold Decimal values and get no MaxLength, which only applies to
            ' string columns; every other column here is a string.
            Me.columnEFF_DEP = New Global.System.Data.DataColumn("EFF_DEP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEFF_DEP)
            Me.columnCOD_CLI = New Global.System.Data.DataColumn("COD_CLI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_CLI)
            Me.columnCOD_TVA = New Global.System.Data.DataColumn("COD_TVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_TVA)
            Me.columnADR_DEP = New Global.System.Data.DataColumn("ADR_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADR_DEP)
            Me.columnMARGE = New Global.System.Data.DataColumn("MARGE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARGE)
            ' The final True makes this unique constraint the table's primary key, which
            ' FindByCOD_SOCCOD_DEP needs and which rejects a second row with the same (COD_SOC,
            ' COD_DEP) pair.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCOD_SOC, Me.columnCOD_DEP}, True))
            ' COD_SOC, COD_DEP and PRD_DEP reject nulls, and the string limits range from 1
            ' character for PRD_DEP to 50 for LIB_DEP and ADR_DEP; columns without AllowDBNull set
            ' here accept null.
            Me.columnCOD_SOC.AllowDBNull = False
            Me.columnCOD_SOC.MaxLength = 5
            Me.columnCOD_DEP.AllowDBNull = False
            Me.columnCOD_DEP.MaxLength = 5
            Me.columnLIB_DEP.MaxLength = 50
            Me.columnABR_DEP.MaxLength = 20
            Me.columnANAL_DEP.MaxLength = 5
            Me.columnPRD_DEP.AllowDBNull = False
            Me.columnPRD_DEP.MaxLength = 1
            Me.columnCOD_CLI.MaxLength = 10
            Me.columnCOD_TVA.MaxLength = 15
            Me.columnADR_DEP.MaxLength = 50
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewDEPARTEMENTRow() As DEPARTEMENTRow
            ' The row is detached until it is passed to AddDEPARTEMENTRow(row), and its non-null
            ' columns must be filled before then or the Add throws.
            Return CType(Me.NewRow, DEPARTEMENTRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Makes NewRow and NewDEPARTEMENTRow return DEPARTEMENTRow instances, which is why the
            ' casts in Item, AddDEPARTEMENTRow and the event methods succeed.
            Return New DEPARTEMENTRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base table which row class it holds, to match NewRowFromBuilder.
            Return GetType(DEPARTEMENTRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so handlers of the untyped RowChanged event see the change
            ' before typed handlers; the null check only skips building the typed event arguments
            ' when no typed handler is attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.DEPARTEMENTRowChangedEvent) Is Nothing) Then
                RaiseEvent DEPARTEMENTRowChanged(Me, New DEPARTEMENTRowChangeEvent(CType(e.Row, DEPARTEMENTRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the change is committed, so an exception thrown by a handler here
            ' propagates to the code that made the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.DEPARTEMENTRowChangingEvent) Is Nothing) Then
                RaiseEvent DEPARTEMENTRowChanging(Me, New DEPARTEMENTRowChangeEvent(CType(e.Row, DEPARTEMENTRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised after the row has been marked deleted, unlike DEPARTEMENTRowDeleting, which
            ' fires while the row still holds its values.
            MyBase.OnRowDeleted(e)
            If (Not (Me.DEPARTEMENTRowDeletedEvent) Is Nothing) Then
                RaiseEvent DEPARTEMENTRowDeleted(Me, New DEPARTEMENTRowChangeEvent(CType(e.Row, DEPARTEMENTRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed deleting event is raised only after the base handlers have run, with the
            ' same action value passed through.
            MyBase.OnRowDeleting(e)
            If (Not (Me.DEPARTEMENTRowDeletingEvent) Is Nothing) Then
                RaiseEvent DEPARTEMENTRowDeleting(Me, New DEPARTEMENTRowChangeEvent(CType(e.Row, DEPARTEMENTRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveDEPARTEMENTRow(ByVal row As DEPARTEMENTRow)
            ' Removing detaches the row instead of marking it Deleted, so it no longer appears in
            ' Rows and carries no pending deletion to later updates.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Builds the XML schema type for this table: a sequence of XML Schema elements
            ' followed by one diffgram element, plus fixed attributes naming the data set's
            ' namespace and the table's type name.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh VelnovoDataSet is built only to read its Namespace and its serializable
            ' schema.
            Dim ds As VelnovoDataSet = New VelnovoDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' A minimum of 0 and a maximum of Decimal.MaxValue let the schema part appear any
            ' number of times, including not at all.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element must appear exactly once, because MaxOccurs keeps its default
            ' of 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DEPARTEMENTDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The data set's full schema is added to the caller's set unless a byte-identical
            ' schema with the same target namespace is already there, so repeated calls never add
            ' duplicate copies.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The data set schema is written once into s1, while each candidate in the set
                    ' is rewritten into s2 after truncating it to zero length.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first skips the byte-by-byte scan for candidates that
                        ' cannot match.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' The scan stops at the first differing byte or at the end of s1. With
                            ' two 100-byte schemas that differ at byte 40, s1.Position stops short
                            ' of 100 and the next candidate is tried.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 means every byte matched, so the type is
                            ' returned without adding the schema again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' The Finally block closes both streams even when the early Return above is
                    ' taken.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the set has no schema for the namespace or none of its schemas matched
            ' byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class PERSONNELDataTable
        Inherits Global.System.Data.TypedTableBase(Of PERSONNELRow)

        ''' <summary>
        ''' Each field caches one PERSONNEL column so the table does not look columns up by name on
        ''' every access; InitVars must refill these fields whenever the columns are rebuilt, as
        ''' after deserialization.
        ''' </summary>
        Private columnCOD_SOC As Global.System.Data.DataColumn

        Private columnMAT_PERS As Global.System.Data.DataColumn

        Private columnNOM_PERS As Global.System.Data.DataColumn

        Private columnPRN_PERS As Global.System.Data.DataColumn

        Private columnCIN_PERS As Global.System.Data.DataColumn

        Private columnSEX_PERS As Global.System.Data.DataColumn

        Private columnDATE_NAIS As Global.System.Data.DataColumn

        Private columnLIEU_NAIS As Global.System.Data.DataColumn

        Private columnDATE_ENTR As Global.System.Data.DataColumn

        Private columnDATE_EMB As Global.System.Data.DataColumn

        Private columnDATE_TIT As Global.System.Data.DataColumn

        Private columnCOD_NAT As Global.System.Data.DataColumn

        Private columnACTIVE As Global.System.Data.DataColumn

        Private columnCOD_AFF As Global.System.Data.DataColumn

        Private columnRETR_TYPE As Global.System.Data.DataColumn

        Private columnRETR_NUM As Global.System.Data.DataColumn

        Private columnADR_RUE As Global.System.Data.DataColumn

        Private columnADR_VIL As Global.System.Data.DataColumn

        Private columnADR_CDP As Global.System.Data.DataColumn

        Private columnADR_PAY As Global.System.Data.DataColumn

        Private columnADR_TEL As Global.System.Data.DataColumn

        Private columnDATE_SF As Global.System.Data.DataColumn

        Private columnCOD_SF As Global.System.Data.DataColumn

        Private columnNBR_ENF As Global.System.Data.DataColumn

        Private columnCHARG_ENF As Global.System.Data.DataColumn

        Private columnCHEF_FAM As Global.System.Data.DataColumn

        Private columnCOD_PAY As Global.System.Data.DataColumn

        Private columnCOD_BNQ As Global.System.Data.DataColumn

        Private columnRIB As Global.System.Data.DataColumn

        Private columnCOD_DEP As Global.System.Data.DataColumn

        Private columnCOD_SRV As Global.System.Data.DataColumn

        Private columnCOD_FONC As Global.System.Data.DataColumn

        Private columnCOD_QUAL As Global.System.Data.DataColumn

        Private columnTAUX_CONGE As Global.System.Data.DataColumn

        Private columnCOD_STATUT As Global.System.Data.DataColumn

        Private columnCOD_GRILLE As Global.System.Data.DataColumn

        Private columnCOD_GRAD As Global.System.Data.DataColumn

        Private columnCOD_ECH As Global.System.Data.DataColumn

        Private columnREGIME As Global.System.Data.DataColumn

        Private columnDATE_SORT As Global.System.Data.DataColumn

        Private columnASS_AFF As Global.System.Data.DataColumn

        Private columnASS_NUM As Global.System.Data.DataColumn

        Private columnCAVIS_AFF As Global.System.Data.DataColumn

        Private columnMNT_BRUT As Global.System.Data.DataColumn

        Private columnNOM_PERS_A As Global.System.Data.DataColumn

        Private columnPRN_PERS_A As Global.System.Data.DataColumn

        Private columnFIN_CONTRAT As Global.System.Data.DataColumn

        Private columnCOD_CONV As Global.System.Data.DataColumn

        Private columnMNT_NET As Global.System.Data.DataColumn

        Private columnECHELLE As Global.System.Data.DataColumn

        Private columnFOND_SOCIAL As Global.System.Data.DataColumn

        Private columnDATE_AVN As Global.System.Data.DataColumn

        Private columnCOD_UNITE As Global.System.Data.DataColumn

        Private columnCOD_DEPART As Global.System.Data.DataColumn

        Private columnMAT_CHEF As Global.System.Data.DataColumn

        Private columnNB_PAIE As Global.System.Data.DataColumn

        Private columnCOD_DOMICIL As Global.System.Data.DataColumn

        Private columnCOD_CAD As Global.System.Data.DataColumn

        Private columnTAUX_IMPOT As Global.System.Data.DataColumn

        Private columnDATE_DEL As Global.System.Data.DataColumn

        Private columnCOL_AFF As Global.System.Data.DataColumn

        Private columnCOL_TAUX As Global.System.Data.DataColumn

        Private columnCHAHRIA As Global.System.Data.DataColumn

        ''' <summary>
        ''' DATE_FIN_AVAN is the last cached column field; any column added to the table also needs
        ''' a matching field here and an entry in InitVars.
        ''' </summary>
        Private columnDATE_FIN_AVAN As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            ' The public constructor names the table PERSONNEL and builds its columns itself,
            ' unlike the copy constructor below.
            MyBase.New()
            Me.TableName = "PERSONNEL"
            ' InitClass runs between BeginInit and EndInit, so the columns and constraints it sets
            ' up are applied as one initialization step.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Works like DEPARTEMENTDataTable's copy constructor, with the same requirement that
            ' the source table belong to a DataSet; none of the cached column fields above are set
            ' here.
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' The namespace is copied only when the source table overrides its data set's
            ' namespace.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' Serialization restores the PERSONNEL columns by name, and InitVars rebinds the
            ' cached fields to them afterwards.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

    End Class

End Class
