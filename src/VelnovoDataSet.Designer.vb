Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("VelnovoDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class VelnovoDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableDEPARTEMENT As DEPARTEMENTDataTable
    
    Private tablePERSONNEL As PERSONNELDataTable
    
    Private tableSERVICE As SERVICEDataTable
    
    Private tablePOINT_BRUT As POINT_BRUTDataTable
    
    Private tableSOCIETE As SOCIETEDataTable
    
    Private tableV_PERSONNEL As V_PERSONNELDataTable
    
    Private tableV_POINTAGE As V_POINTAGEDataTable
    
    Private relationFK_PERSONNEL_DEPARTEMENT As Global.System.Data.DataRelation
    
    Private relationFK_PERSONNEL_SERVICE As Global.System.Data.DataRelation
    
    Private relationFK_SERVICE_DEPARTEMENT As Global.System.Data.DataRelation
    
    Private relationFK_DEPARTEMENT_SOCIETE As Global.System.Data.DataRelation
    
    Private relationFK_SERVICE_SOCIETE As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("DEPARTEMENT")) Is Nothing) Then
                MyBase.Tables.Add(New DEPARTEMENTDataTable(ds.Tables("DEPARTEMENT")))
            End If
            If (Not (ds.Tables("PERSONNEL")) Is Nothing) Then
                MyBase.Tables.Add(New PERSONNELDataTable(ds.Tables("PERSONNEL")))
            End If
            If (Not (ds.Tables("SERVICE")) Is Nothing) Then
                MyBase.Tables.Add(New SERVICEDataTable(ds.Tables("SERVICE")))
            End If
            If (Not (ds.Tables("POINT_BRUT")) Is Nothing) Then
                MyBase.Tables.Add(New POINT_BRUTDataTable(ds.Tables("POINT_BRUT")))
            End If
            If (Not (ds.Tables("SOCIETE")) Is Nothing) Then
                MyBase.Tables.Add(New SOCIETEDataTable(ds.Tables("SOCIETE")))
            End If
            If (Not (ds.Tables("V_PERSONNEL")) Is Nothing) Then
                MyBase.Tables.Add(New V_PERSONNELDataTable(ds.Tables("V_PERSONNEL")))
            End If
            If (Not (ds.Tables("V_POINTAGE")) Is Nothing) Then
                MyBase.Tables.Add(New V_POINTAGEDataTable(ds.Tables("V_POINTAGE")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DEPARTEMENT() As DEPARTEMENTDataTable
        Get
            Return Me.tableDEPARTEMENT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PERSONNEL() As PERSONNELDataTable
        Get
            Return Me.tablePERSONNEL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SERVICE() As SERVICEDataTable
        Get
            Return Me.tableSERVICE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property POINT_BRUT() As POINT_BRUTDataTable
        Get
            Return Me.tablePOINT_BRUT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SOCIETE() As SOCIETEDataTable
        Get
            Return Me.tableSOCIETE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_PERSONNEL() As V_PERSONNELDataTable
        Get
            Return Me.tableV_PERSONNEL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_POINTAGE() As V_POINTAGEDataTable
        Get
            Return Me.tableV_POINTAGE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(        Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(        Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(        Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As VelnovoDataSet = CType(MyBase.Clone,VelnovoDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("DEPARTEMENT")) Is Nothing) Then
                MyBase.Tables.Add(New DEPARTEMENTDataTable(ds.Tables("DEPARTEMENT")))
            End If
            If (Not (ds.Tables("PERSONNEL")) Is Nothing) Then
                MyBase.Tables.Add(New PERSONNELDataTable(ds.Tables("PERSONNEL")))
            End If
            If (Not (ds.Tables("SERVICE")) Is Nothing) Then
                MyBase.Tables.Add(New SERVICEDataTable(ds.Tables("SERVICE")))
            End If
            If (Not (ds.Tables("POINT_BRUT")) Is Nothing) Then
                MyBase.Tables.Add(New POINT_BRUTDataTable(ds.Tables("POINT_BRUT")))
            End If
            If (Not (ds.Tables("SOCIETE")) Is Nothing) Then
                MyBase.Tables.Add(New SOCIETEDataTable(ds.Tables("SOCIETE")))
            End If
            If (Not (ds.Tables("V_PERSONNEL")) Is Nothing) Then
                MyBase.Tables.Add(New V_PERSONNELDataTable(ds.Tables("V_PERSONNEL")))
            End If
            If (Not (ds.Tables("V_POINTAGE")) Is Nothing) Then
                MyBase.Tables.Add(New V_POINTAGEDataTable(ds.Tables("V_POINTAGE")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDEPARTEMENT = CType(MyBase.Tables("DEPARTEMENT"),DEPARTEMENTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDEPARTEMENT) Is Nothing) Then
                Me.tableDEPARTEMENT.InitVars
            End If
        End If
        Me.tablePERSONNEL = CType(MyBase.Tables("PERSONNEL"),PERSONNELDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePERSONNEL) Is Nothing) Then
                Me.tablePERSONNEL.InitVars
            End If
        End If
        Me.tableSERVICE = CType(MyBase.Tables("SERVICE"),SERVICEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSERVICE) Is Nothing) Then
                Me.tableSERVICE.InitVars
            End If
        End If
        Me.tablePOINT_BRUT = CType(MyBase.Tables("POINT_BRUT"),POINT_BRUTDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePOINT_BRUT) Is Nothing) Then
                Me.tablePOINT_BRUT.InitVars
            End If
        End If
        Me.tableSOCIETE = CType(MyBase.Tables("SOCIETE"),SOCIETEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSOCIETE) Is Nothing) Then
                Me.tableSOCIETE.InitVars
            End If
        End If
        Me.tableV_PERSONNEL = CType(MyBase.Tables("V_PERSONNEL"),V_PERSONNELDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_PERSONNEL) Is Nothing) Then
                Me.tableV_PERSONNEL.InitVars
            End If
        End If
        Me.tableV_POINTAGE = CType(MyBase.Tables("V_POINTAGE"),V_POINTAGEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_POINTAGE) Is Nothing) Then
                Me.tableV_POINTAGE.InitVars
            End If
        End If
        Me.relationFK_PERSONNEL_DEPARTEMENT = Me.Relations("FK_PERSONNEL_DEPARTEMENT")
        Me.relationFK_PERSONNEL_SERVICE = Me.Relations("FK_PERSONNEL_SERVICE")
        Me.relationFK_SERVICE_DEPARTEMENT = Me.Relations("FK_SERVICE_DEPARTEMENT")
        Me.relationFK_DEPARTEMENT_SOCIETE = Me.Relations("FK_DEPARTEMENT_SOCIETE")
        Me.relationFK_SERVICE_SOCIETE = Me.Relations("FK_SERVICE_SOCIETE")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "VelnovoDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/VelnovoDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDEPARTEMENT = New DEPARTEMENTDataTable()
        MyBase.Tables.Add(Me.tableDEPARTEMENT)
        Me.tablePERSONNEL = New PERSONNELDataTable()
        MyBase.Tables.Add(Me.tablePERSONNEL)
        Me.tableSERVICE = New SERVICEDataTable()
        MyBase.Tables.Add(Me.tableSERVICE)
        Me.tablePOINT_BRUT = New POINT_BRUTDataTable()
        MyBase.Tables.Add(Me.tablePOINT_BRUT)
        Me.tableSOCIETE = New SOCIETEDataTable()
        MyBase.Tables.Add(Me.tableSOCIETE)
        Me.tableV_PERSONNEL = New V_PERSONNELDataTable()
        MyBase.Tables.Add(Me.tableV_PERSONNEL)
        Me.tableV_POINTAGE = New V_POINTAGEDataTable()
        MyBase.Tables.Add(Me.tableV_POINTAGE)
        Me.relationFK_PERSONNEL_DEPARTEMENT = New Global.System.Data.DataRelation("FK_PERSONNEL_DEPARTEMENT", New Global.System.Data.DataColumn() {Me.tableDEPARTEMENT.COD_SOCColumn, Me.tableDEPARTEMENT.COD_DEPColumn}, New Global.System.Data.DataColumn() {Me.tablePERSONNEL.COD_SOCColumn, Me.tablePERSONNEL.COD_DEPColumn}, false)
        Me.Relations.Add(Me.relationFK_PERSONNEL_DEPARTEMENT)
        Me.relationFK_PERSONNEL_SERVICE = New Global.System.Data.DataRelation("FK_PERSONNEL_SERVICE", New Global.System.Data.DataColumn() {Me.tableSERVICE.COD_SOCColumn, Me.tableSERVICE.COD_SRVColumn}, New Global.System.Data.DataColumn() {Me.tablePERSONNEL.COD_SOCColumn, Me.tablePERSONNEL.COD_SRVColumn}, false)
        Me.Relations.Add(Me.relationFK_PERSONNEL_SERVICE)
        Me.relationFK_SERVICE_DEPARTEMENT = New Global.System.Data.DataRelation("FK_SERVICE_DEPARTEMENT", New Global.System.Data.DataColumn() {Me.tableDEPARTEMENT.COD_SOCColumn, Me.tableDEPARTEMENT.COD_DEPColumn}, New Global.System.Data.DataColumn() {Me.tableSERVICE.COD_SOCColumn, Me.tableSERVICE.COD_DEPColumn}, false)
        Me.Relations.Add(Me.relationFK_SERVICE_DEPARTEMENT)
        Me.relationFK_DEPARTEMENT_SOCIETE = New Global.System.Data.DataRelation("FK_DEPARTEMENT_SOCIETE", New Global.System.Data.DataColumn() {Me.tableSOCIETE.COD_SOCColumn}, New Global.System.Data.DataColumn() {Me.tableDEPARTEMENT.COD_SOCColumn}, false)
        Me.Relations.Add(Me.relationFK_DEPARTEMENT_SOCIETE)
        Me.relationFK_SERVICE_SOCIETE = New Global.System.Data.DataRelation("FK_SERVICE_SOCIETE", New Global.System.Data.DataColumn() {Me.tableSOCIETE.COD_SOCColumn}, New Global.System.Data.DataColumn() {Me.tableSERVICE.COD_SOCColumn}, false)
        Me.Relations.Add(Me.relationFK_SERVICE_SOCIETE)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDEPARTEMENT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePERSONNEL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSERVICE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePOINT_BRUT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSOCIETE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_PERSONNEL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_POINTAGE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As VelnovoDataSet = New VelnovoDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DEPARTEMENTDataTable
        Inherits Global.System.Data.TypedTableBase(Of DEPARTEMENTRow)
        
        Private columnCOD_SOC As Global.System.Data.DataColumn
        
        Private columnCOD_DEP As Global.System.Data.DataColumn
        
        Private columnLIB_DEP As Global.System.Data.DataColumn
        
        Private columnABR_DEP As Global.System.Data.DataColumn
        
        Private columnANAL_DEP As Global.System.Data.DataColumn
        
        Private columnPRD_DEP As Global.System.Data.DataColumn
        
        Private columnEFF_DEP As Global.System.Data.DataColumn
        
        Private columnCOD_CLI As Global.System.Data.DataColumn
        
        Private columnCOD_TVA As Global.System.Data.DataColumn
        
        Private columnADR_DEP As Global.System.Data.DataColumn
        
        Private columnMARGE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DEPARTEMENT"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPARTEMENTRowChanging As DEPARTEMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPARTEMENTRowChanged As DEPARTEMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPARTEMENTRowDeleting As DEPARTEMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DEPARTEMENTRowDeleted As DEPARTEMENTRowChangeEventHandler
        
    End Class
    
End Class
