Option Strict Off
Option Explicit On

Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SOCIETEDataTable
        Inherits Global.System.Data.TypedTableBase(Of SOCIETERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSOCIETERow(ByVal COD_SOC As String, ByVal LIB_SOC As String, ByVal ABR_SOC As String, ByVal RUE_SOC As String, ByVal VIL_SOC As String, ByVal CDP_SOC As String, ByVal PAYS_SOC As String, ByVal TEL_SOC As String, ByVal FAX_SOC As String, ByVal MAIL_SOC As String, ByVal WEB_SOC As String, ByVal TVA_SOC As String, ByVal RC_SOC As String, ByVal CCB_SOC As String, ByVal ACTIVITE As String, ByVal NUM_ASSR As String, ByVal NUM_CNSS As String, ByVal HEURE_MENS As Decimal, ByVal HEURE_HEBD As Decimal, ByVal JOUR_OUV As Decimal, ByVal COD_BNQ As String, ByVal COD_DEV As String, ByVal LIB_SOC_FISC As String, ByVal NUM_CNRPS As String) As SOCIETERow
            Dim rowSOCIETERow As SOCIETERow = CType(Me.NewRow,SOCIETERow)
            Dim columnValuesArray() As Object = New Object() {COD_SOC, LIB_SOC, ABR_SOC, RUE_SOC, VIL_SOC, CDP_SOC, PAYS_SOC, TEL_SOC, FAX_SOC, MAIL_SOC, WEB_SOC, TVA_SOC, RC_SOC, CCB_SOC, ACTIVITE, NUM_ASSR, NUM_CNSS, HEURE_MENS, HEURE_HEBD, JOUR_OUV, COD_BNQ, COD_DEV, LIB_SOC_FISC, NUM_CNRPS}
            rowSOCIETERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSOCIETERow)
            Return rowSOCIETERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByCOD_SOC(ByVal COD_SOC As String) As SOCIETERow
            Return CType(Me.Rows.Find(New Object() {COD_SOC}),SOCIETERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SOCIETEDataTable = CType(MyBase.Clone,SOCIETEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SOCIETEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCOD_SOC = MyBase.Columns("COD_SOC")
            Me.columnLIB_SOC = MyBase.Columns("LIB_SOC")
            Me.columnABR_SOC = MyBase.Columns("ABR_SOC")
            Me.columnRUE_SOC = MyBase.Columns("RUE_SOC")
            Me.columnVIL_SOC = MyBase.Columns("VIL_SOC")
            Me.columnCDP_SOC = MyBase.Columns("CDP_SOC")
            Me.columnPAYS_SOC = MyBase.Columns("PAYS_SOC")
            Me.columnTEL_SOC = MyBase.Columns("TEL_SOC")
            Me.columnFAX_SOC = MyBase.Columns("FAX_SOC")
            Me.columnMAIL_SOC = MyBase.Columns("MAIL_SOC")
            Me.columnWEB_SOC = MyBase.Columns("WEB_SOC")
            Me.columnTVA_SOC = MyBase.Columns("TVA_SOC")
            Me.columnRC_SOC = MyBase.Columns("RC_SOC")
            Me.columnCCB_SOC = MyBase.Columns("CCB_SOC")
            Me.columnACTIVITE = MyBase.Columns("ACTIVITE")
            Me.columnNUM_ASSR = MyBase.Columns("NUM_ASSR")
            Me.columnNUM_CNSS = MyBase.Columns("NUM_CNSS")
            Me.columnHEURE_MENS = MyBase.Columns("HEURE_MENS")
            Me.columnHEURE_HEBD = MyBase.Columns("HEURE_HEBD")
            Me.columnJOUR_OUV = MyBase.Columns("JOUR_OUV")
            Me.columnCOD_BNQ = MyBase.Columns("COD_BNQ")
            Me.columnCOD_DEV = MyBase.Columns("COD_DEV")
            Me.columnLIB_SOC_FISC = MyBase.Columns("LIB_SOC_FISC")
            Me.columnNUM_CNRPS = MyBase.Columns("NUM_CNRPS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCOD_SOC = New Global.System.Data.DataColumn("COD_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SOC)
            Me.columnLIB_SOC = New Global.System.Data.DataColumn("LIB_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SOC)
            Me.columnABR_SOC = New Global.System.Data.DataColumn("ABR_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnABR_SOC)
            Me.columnRUE_SOC = New Global.System.Data.DataColumn("RUE_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRUE_SOC)
            Me.columnVIL_SOC = New Global.System.Data.DataColumn("VIL_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVIL_SOC)
            Me.columnCDP_SOC = New Global.System.Data.DataColumn("CDP_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCDP_SOC)
            Me.columnPAYS_SOC = New Global.System.Data.DataColumn("PAYS_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYS_SOC)
            Me.columnTEL_SOC = New Global.System.Data.DataColumn("TEL_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEL_SOC)
            Me.columnFAX_SOC = New Global.System.Data.DataColumn("FAX_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAX_SOC)
            Me.columnMAIL_SOC = New Global.System.Data.DataColumn("MAIL_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAIL_SOC)
            Me.columnWEB_SOC = New Global.System.Data.DataColumn("WEB_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWEB_SOC)
            Me.columnTVA_SOC = New Global.System.Data.DataColumn("TVA_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTVA_SOC)
            Me.columnRC_SOC = New Global.System.Data.DataColumn("RC_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRC_SOC)
            Me.columnCCB_SOC = New Global.System.Data.DataColumn("CCB_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCB_SOC)
            Me.columnACTIVITE = New Global.System.Data.DataColumn("ACTIVITE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVITE)
            Me.columnNUM_ASSR = New Global.System.Data.DataColumn("NUM_ASSR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_ASSR)
            Me.columnNUM_CNSS = New Global.System.Data.DataColumn("NUM_CNSS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CNSS)
            Me.columnHEURE_MENS = New Global.System.Data.DataColumn("HEURE_MENS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEURE_MENS)
            Me.columnHEURE_HEBD = New Global.System.Data.DataColumn("HEURE_HEBD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEURE_HEBD)
            Me.columnJOUR_OUV = New Global.System.Data.DataColumn("JOUR_OUV", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJOUR_OUV)
            Me.columnCOD_BNQ = New Global.System.Data.DataColumn("COD_BNQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_BNQ)
            Me.columnCOD_DEV = New Global.System.Data.DataColumn("COD_DEV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DEV)
            Me.columnLIB_SOC_FISC = New Global.System.Data.DataColumn("LIB_SOC_FISC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SOC_FISC)
            Me.columnNUM_CNRPS = New Global.System.Data.DataColumn("NUM_CNRPS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CNRPS)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCOD_SOC}, true))
            Me.columnCOD_SOC.AllowDBNull = false
            Me.columnCOD_SOC.Unique = true
            Me.columnCOD_SOC.MaxLength = 5
            Me.columnLIB_SOC.AllowDBNull = false
            Me.columnLIB_SOC.MaxLength = 50
            Me.columnABR_SOC.MaxLength = 20
            Me.columnRUE_SOC.MaxLength = 50
            Me.columnVIL_SOC.MaxLength = 30
            Me.columnCDP_SOC.MaxLength = 10
            Me.columnPAYS_SOC.MaxLength = 30
            Me.columnTEL_SOC.MaxLength = 20
            Me.columnFAX_SOC.MaxLength = 20
            Me.columnMAIL_SOC.MaxLength = 30
            Me.columnWEB_SOC.MaxLength = 30
            Me.columnTVA_SOC.MaxLength = 20
            Me.columnRC_SOC.MaxLength = 30
            Me.columnCCB_SOC.MaxLength = 30
            Me.columnACTIVITE.MaxLength = 100
            Me.columnNUM_ASSR.MaxLength = 20
            Me.columnNUM_CNSS.MaxLength = 20
            Me.columnCOD_BNQ.MaxLength = 50
            Me.columnCOD_DEV.MaxLength = 5
            Me.columnLIB_SOC_FISC.MaxLength = 100
            Me.columnNUM_CNRPS.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSOCIETERow() As SOCIETERow
            Return CType(Me.NewRow,SOCIETERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SOCIETERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SOCIETERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SOCIETERowChanged(Me, New SOCIETERowChangeEvent(CType(e.Row,SOCIETERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SOCIETERowChanging(Me, New SOCIETERowChangeEvent(CType(e.Row,SOCIETERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SOCIETERowDeleted(Me, New SOCIETERowChangeEvent(CType(e.Row,SOCIETERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SOCIETERowDeleting(Me, New SOCIETERowChangeEvent(CType(e.Row,SOCIETERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSOCIETERow(ByVal row As SOCIETERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VelnovoDataSet = New VelnovoDataSet()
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
            attribute2.FixedValue = "SOCIETEDataTable"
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
    Partial Public Class V_PERSONNELDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_PERSONNELRow)
        
        Private columnCOD_SOC As Global.System.Data.DataColumn
        
        Private columnLIB_SOC As Global.System.Data.DataColumn
        
        Private columnMAT_PERS As Global.System.Data.DataColumn
        
        Private columnNOM_PERS As Global.System.Data.DataColumn
        
        Private columnPRN_PERS As Global.System.Data.DataColumn
        
        Private columnNOMC_PERS As Global.System.Data.DataColumn
        
        Private columnACTIVE As Global.System.Data.DataColumn
        
        Private columnSEX_PERS As Global.System.Data.DataColumn
        
        Private columnCIN_PERS As Global.System.Data.DataColumn
        
        Private columnRETR_TYPE As Global.System.Data.DataColumn
        
        Private columnRETR_NUM As Global.System.Data.DataColumn
        
        Private columnDATE_NAIS As Global.System.Data.DataColumn
        
        Private columnLIEU_NAIS As Global.System.Data.DataColumn
        
        Private columnDATE_EMB As Global.System.Data.DataColumn
        
        Private columnCOD_DEP As Global.System.Data.DataColumn
        
        Private columnLIB_DEP As Global.System.Data.DataColumn
        
        Private columnCOD_SRV As Global.System.Data.DataColumn
        
        Private columnLIB_SRV As Global.System.Data.DataColumn
        
        Private columnCOD_FONC As Global.System.Data.DataColumn
        
        Private columnCOD_SF As Global.System.Data.DataColumn
        
        Private columnNBR_ENF As Global.System.Data.DataColumn
        
        Private columnCHEF_FAM As Global.System.Data.DataColumn
        
        Private columnREGIME As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSONNELRowChanging As V_PERSONNELRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSONNELRowChanged As V_PERSONNELRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSONNELRowDeleting As V_PERSONNELRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_PERSONNELRowDeleted As V_PERSONNELRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_PERSONNEL"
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
        Public ReadOnly Property COD_SOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LIB_SOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIB_SOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MAT_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAT_PERS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOM_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOM_PERS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PRN_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRN_PERS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOMC_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMC_PERS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ACTIVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SEX_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEX_PERS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CIN_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCIN_PERS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RETR_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETR_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RETR_NUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETR_NUM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATE_NAISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_NAIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LIEU_NAISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIEU_NAIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATE_EMBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_EMB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_DEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LIB_DEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIB_DEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_SRVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SRV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LIB_SRVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIB_SRV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_FONCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_FONC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COD_SFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NBR_ENFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBR_ENF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CHEF_FAMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHEF_FAM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property REGIMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGIME
            End Get
        End Property
        
    End Class
    
End Class
