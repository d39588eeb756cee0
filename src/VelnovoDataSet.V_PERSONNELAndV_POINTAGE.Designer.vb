Option Strict Off
Option Explicit On

Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class V_PERSONNELDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_PERSONNELRow)
        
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_PERSONNELRow
            Get
                Return CType(Me.Rows(index),V_PERSONNELRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_PERSONNELRow(ByVal row As V_PERSONNELRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_PERSONNELRow( _
                    ByVal COD_SOC As String,  _
                    ByVal LIB_SOC As String,  _
                    ByVal MAT_PERS As String,  _
                    ByVal NOM_PERS As String,  _
                    ByVal PRN_PERS As String,  _
                    ByVal NOMC_PERS As String,  _
                    ByVal ACTIVE As String,  _
                    ByVal SEX_PERS As String,  _
                    ByVal CIN_PERS As String,  _
                    ByVal RETR_TYPE As String,  _
                    ByVal RETR_NUM As String,  _
                    ByVal DATE_NAIS As Date,  _
                    ByVal LIEU_NAIS As String,  _
                    ByVal DATE_EMB As Date,  _
                    ByVal COD_DEP As String,  _
                    ByVal LIB_DEP As String,  _
                    ByVal COD_SRV As String,  _
                    ByVal LIB_SRV As String,  _
                    ByVal COD_FONC As String,  _
                    ByVal COD_SF As String,  _
                    ByVal NBR_ENF As Decimal,  _
                    ByVal CHEF_FAM As String,  _
                    ByVal REGIME As String) As V_PERSONNELRow
            Dim rowV_PERSONNELRow As V_PERSONNELRow = CType(Me.NewRow,V_PERSONNELRow)
            Dim columnValuesArray() As Object = New Object() {COD_SOC, LIB_SOC, MAT_PERS, NOM_PERS, PRN_PERS, NOMC_PERS, ACTIVE, SEX_PERS, CIN_PERS, RETR_TYPE, RETR_NUM, DATE_NAIS, LIEU_NAIS, DATE_EMB, COD_DEP, LIB_DEP, COD_SRV, LIB_SRV, COD_FONC, COD_SF, NBR_ENF, CHEF_FAM, REGIME}
            rowV_PERSONNELRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_PERSONNELRow)
            Return rowV_PERSONNELRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_PERSONNELDataTable = CType(MyBase.Clone,V_PERSONNELDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return (New V_PERSONNELDataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCOD_SOC = MyBase.Columns("COD_SOC")
            Me.columnLIB_SOC = MyBase.Columns("LIB_SOC")
            Me.columnMAT_PERS = MyBase.Columns("MAT_PERS")
            Me.columnNOM_PERS = MyBase.Columns("NOM_PERS")
            Me.columnPRN_PERS = MyBase.Columns("PRN_PERS")
            Me.columnNOMC_PERS = MyBase.Columns("NOMC_PERS")
            Me.columnACTIVE = MyBase.Columns("ACTIVE")
            Me.columnSEX_PERS = MyBase.Columns("SEX_PERS")
            Me.columnCIN_PERS = MyBase.Columns("CIN_PERS")
            Me.columnRETR_TYPE = MyBase.Columns("RETR_TYPE")
            Me.columnRETR_NUM = MyBase.Columns("RETR_NUM")
            Me.columnDATE_NAIS = MyBase.Columns("DATE_NAIS")
            Me.columnLIEU_NAIS = MyBase.Columns("LIEU_NAIS")
            Me.columnDATE_EMB = MyBase.Columns("DATE_EMB")
            Me.columnCOD_DEP = MyBase.Columns("COD_DEP")
            Me.columnLIB_DEP = MyBase.Columns("LIB_DEP")
            Me.columnCOD_SRV = MyBase.Columns("COD_SRV")
            Me.columnLIB_SRV = MyBase.Columns("LIB_SRV")
            Me.columnCOD_FONC = MyBase.Columns("COD_FONC")
            Me.columnCOD_SF = MyBase.Columns("COD_SF")
            Me.columnNBR_ENF = MyBase.Columns("NBR_ENF")
            Me.columnCHEF_FAM = MyBase.Columns("CHEF_FAM")
            Me.columnREGIME = MyBase.Columns("REGIME")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCOD_SOC = New Global.System.Data.DataColumn("COD_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SOC)
            Me.columnLIB_SOC = New Global.System.Data.DataColumn("LIB_SOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SOC)
            Me.columnMAT_PERS = New Global.System.Data.DataColumn("MAT_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAT_PERS)
            Me.columnNOM_PERS = New Global.System.Data.DataColumn("NOM_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_PERS)
            Me.columnPRN_PERS = New Global.System.Data.DataColumn("PRN_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRN_PERS)
            Me.columnNOMC_PERS = New Global.System.Data.DataColumn("NOMC_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMC_PERS)
            Me.columnACTIVE = New Global.System.Data.DataColumn("ACTIVE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVE)
            Me.columnSEX_PERS = New Global.System.Data.DataColumn("SEX_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEX_PERS)
            Me.columnCIN_PERS = New Global.System.Data.DataColumn("CIN_PERS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCIN_PERS)
            Me.columnRETR_TYPE = New Global.System.Data.DataColumn("RETR_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETR_TYPE)
            Me.columnRETR_NUM = New Global.System.Data.DataColumn("RETR_NUM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETR_NUM)
            Me.columnDATE_NAIS = New Global.System.Data.DataColumn("DATE_NAIS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_NAIS)
            Me.columnLIEU_NAIS = New Global.System.Data.DataColumn("LIEU_NAIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIEU_NAIS)
            Me.columnDATE_EMB = New Global.System.Data.DataColumn("DATE_EMB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_EMB)
            Me.columnCOD_DEP = New Global.System.Data.DataColumn("COD_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_DEP)
            Me.columnLIB_DEP = New Global.System.Data.DataColumn("LIB_DEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_DEP)
            Me.columnCOD_SRV = New Global.System.Data.DataColumn("COD_SRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SRV)
            Me.columnLIB_SRV = New Global.System.Data.DataColumn("LIB_SRV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIB_SRV)
            Me.columnCOD_FONC = New Global.System.Data.DataColumn("COD_FONC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_FONC)
            Me.columnCOD_SF = New Global.System.Data.DataColumn("COD_SF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SF)
            Me.columnNBR_ENF = New Global.System.Data.DataColumn("NBR_ENF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBR_ENF)
            Me.columnCHEF_FAM = New Global.System.Data.DataColumn("CHEF_FAM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHEF_FAM)
            Me.columnREGIME = New Global.System.Data.DataColumn("REGIME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGIME)
            Me.columnCOD_SOC.AllowDBNull = false
            Me.columnCOD_SOC.MaxLength = 4
            Me.columnLIB_SOC.MaxLength = 60
            Me.columnMAT_PERS.AllowDBNull = false
            Me.columnMAT_PERS.MaxLength = 10
            Me.columnNOM_PERS.MaxLength = 40
            Me.columnPRN_PERS.MaxLength = 40
            Me.columnNOMC_PERS.MaxLength = 81
            Me.columnACTIVE.MaxLength = 1
            Me.columnSEX_PERS.MaxLength = 1
            Me.columnCIN_PERS.MaxLength = 20
            Me.columnRETR_TYPE.MaxLength = 5
            Me.columnRETR_NUM.MaxLength = 10
            Me.columnLIEU_NAIS.MaxLength = 20
            Me.columnCOD_DEP.AllowDBNull = false
            Me.columnCOD_DEP.MaxLength = 4
            Me.columnLIB_DEP.MaxLength = 60
            Me.columnCOD_SRV.AllowDBNull = false
            Me.columnCOD_SRV.MaxLength = 6
            Me.columnLIB_SRV.MaxLength = 60
            Me.columnCOD_FONC.MaxLength = 4
            Me.columnCOD_SF.MaxLength = 1
            Me.columnCHEF_FAM.MaxLength = 1
            Me.columnREGIME.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_PERSONNELRow() As V_PERSONNELRow
            Return CType(Me.NewRow,V_PERSONNELRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_PERSONNELRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_PERSONNELRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent V_PERSONNELRowChanged(Me, New V_PERSONNELRowChangeEvent(CType(e.Row,V_PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent V_PERSONNELRowChanging(Me, New V_PERSONNELRowChangeEvent(CType(e.Row,V_PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent V_PERSONNELRowDeleted(Me, New V_PERSONNELRowChangeEvent(CType(e.Row,V_PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent V_PERSONNELRowDeleting(Me, New V_PERSONNELRowChangeEvent(CType(e.Row,V_PERSONNELRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_PERSONNELRow(ByVal row As V_PERSONNELRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As VelnovoDataSet = New VelnovoDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "V_PERSONNELDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class V_POINTAGEDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_POINTAGERow)
        
        Private columnCOD_SOC As Global.System.Data.DataColumn
        
        Private columnLIB_SOC As Global.System.Data.DataColumn
        
        Private columnMAT_PERS As Global.System.Data.DataColumn
        
        Private columnNUM_CARTE As Global.System.Data.DataColumn
        
        Private columnNOM_PERS As Global.System.Data.DataColumn
        
        Private columnSEX_PERS As Global.System.Data.DataColumn
        
        Private columnCOD_DEP As Global.System.Data.DataColumn
        
        Private columnLIB_DEP As Global.System.Data.DataColumn
        
        Private columnCOD_SRV As Global.System.Data.DataColumn
        
        Private columnLIB_SRV As Global.System.Data.DataColumn
        
        Private columnCIN_PERS As Global.System.Data.DataColumn
        
        Private columnACTIVE As Global.System.Data.DataColumn
        
        Private columnJOUR As Global.System.Data.DataColumn
        
        Private columnHEURE As Global.System.Data.DataColumn
        
        Private columnYEARS As Global.System.Data.DataColumn
        
        Private columnMONTHS As Global.System.Data.DataColumn
        
        Private columnDAYS As Global.System.Data.DataColumn
        
        Private columnH_POINT As Global.System.Data.DataColumn
        
        Private columnMIN_POINT As Global.System.Data.DataColumn
        
        Private columnCOD_REG As Global.System.Data.DataColumn
        
        Private columnJOUR1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_POINTAGE"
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
        Public ReadOnly Property NUM_CARTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_CARTE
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
        Public ReadOnly Property SEX_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEX_PERS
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
        Public ReadOnly Property CIN_PERSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCIN_PERS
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
        Public ReadOnly Property JOURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJOUR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HEUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEURE
            End Get
        End Property
        
    End Class
    
End Class
