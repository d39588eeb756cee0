Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("EnrollPntDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableTblCalendar As TblCalendarDataTable
    
    Private tableTblDepartements As TblDepartementsDataTable
    
    Private tableTblDevices As TblDevicesDataTable
    
    Private tableTblFeries As TblFeriesDataTable
    
    Private tableTblLogo As TblLogoDataTable
    
    Private tableTblMotifs As TblMotifsDataTable
    
    Private tableTblPointages As TblPointagesDataTable
    
    Private tableTblPointBrut As TblPointBrutDataTable
    
    Private tableTblPrivileges As TblPrivilegesDataTable
    
    Private tableTblServices As TblServicesDataTable
    
    Private tableTblShift As TblShiftDataTable
    
    Private tableTblSociete As TblSocieteDataTable
    
    Private tableTblUser As TblUserDataTable
    
    Private tableV_CALENDAR As V_CALENDARDataTable
    
    Private tableV_DEP As V_DEPDataTable
    
    Private tableV_POINTAGE As V_POINTAGEDataTable
    
    Private tableV_PointBrut As V_PointBrutDataTable
    
    Private tableV_SERV As V_SERVDataTable
    
    Private tableTblFeries_ANNEE As TblFeries_ANNEEDataTable
    
    Private tableTblPersonnel As TblPersonnelDataTable
    
    Private tableV_PERS As V_PERSDataTable
    
    Private relationTblMotifsTblCalendar As Global.System.Data.DataRelation
    
    Private relationTblShiftTblCalendar As Global.System.Data.DataRelation
    
    Private relationTblSocieteTblCalendar As Global.System.Data.DataRelation
    
    Private relationTblSocieteTblDepartements As Global.System.Data.DataRelation
    
    Private relationTblSocieteTblPointages As Global.System.Data.DataRelation
    
    Private relationTblSocieteTblPointBrut As Global.System.Data.DataRelation
    
    Private relationTblDepartementsTblServices As Global.System.Data.DataRelation
    
    Private relationTblSocieteTblServices As Global.System.Data.DataRelation
    
    Private relationTblPersonnelTblCalendar As Global.System.Data.DataRelation
    
    Private relationTblPersonnelTblPointages As Global.System.Data.DataRelation
    
    Private relationTblDepartementsTblPersonnel As Global.System.Data.DataRelation
    
    Private relationTblPrivilegesTblPersonnel As Global.System.Data.DataRelation
    
    Private relationTblServicesTblPersonnel As Global.System.Data.DataRelation
    
    Private relationTblShiftTblPersonnel As Global.System.Data.DataRelation
    
    Private relationTblSocieteTblPersonnel As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("TblCalendar")) Is Nothing) Then
                MyBase.Tables.Add(New TblCalendarDataTable(ds.Tables("TblCalendar")))
            End If
            If (Not (ds.Tables("TblDepartements")) Is Nothing) Then
                MyBase.Tables.Add(New TblDepartementsDataTable(ds.Tables("TblDepartements")))
            End If
            If (Not (ds.Tables("TblDevices")) Is Nothing) Then
                MyBase.Tables.Add(New TblDevicesDataTable(ds.Tables("TblDevices")))
            End If
            If (Not (ds.Tables("TblFeries")) Is Nothing) Then
                MyBase.Tables.Add(New TblFeriesDataTable(ds.Tables("TblFeries")))
            End If
            If (Not (ds.Tables("TblLogo")) Is Nothing) Then
                MyBase.Tables.Add(New TblLogoDataTable(ds.Tables("TblLogo")))
            End If
            If (Not (ds.Tables("TblMotifs")) Is Nothing) Then
                MyBase.Tables.Add(New TblMotifsDataTable(ds.Tables("TblMotifs")))
            End If
            If (Not (ds.Tables("TblPointages")) Is Nothing) Then
                MyBase.Tables.Add(New TblPointagesDataTable(ds.Tables("TblPointages")))
            End If
            If (Not (ds.Tables("TblPointBrut")) Is Nothing) Then
                MyBase.Tables.Add(New TblPointBrutDataTable(ds.Tables("TblPointBrut")))
            End If
            If (Not (ds.Tables("TblPrivileges")) Is Nothing) Then
                MyBase.Tables.Add(New TblPrivilegesDataTable(ds.Tables("TblPrivileges")))
            End If
            If (Not (ds.Tables("TblServices")) Is Nothing) Then
                MyBase.Tables.Add(New TblServicesDataTable(ds.Tables("TblServices")))
            End If
            If (Not (ds.Tables("TblShift")) Is Nothing) Then
                MyBase.Tables.Add(New TblShiftDataTable(ds.Tables("TblShift")))
            End If
            If (Not (ds.Tables("TblSociete")) Is Nothing) Then
                MyBase.Tables.Add(New TblSocieteDataTable(ds.Tables("TblSociete")))
            End If
            If (Not (ds.Tables("TblUser")) Is Nothing) Then
                MyBase.Tables.Add(New TblUserDataTable(ds.Tables("TblUser")))
            End If
            If (Not (ds.Tables("V_CALENDAR")) Is Nothing) Then
                MyBase.Tables.Add(New V_CALENDARDataTable(ds.Tables("V_CALENDAR")))
            End If
            If (Not (ds.Tables("V_DEP")) Is Nothing) Then
                MyBase.Tables.Add(New V_DEPDataTable(ds.Tables("V_DEP")))
            End If
            If (Not (ds.Tables("V_POINTAGE")) Is Nothing) Then
                MyBase.Tables.Add(New V_POINTAGEDataTable(ds.Tables("V_POINTAGE")))
            End If
            If (Not (ds.Tables("V_PointBrut")) Is Nothing) Then
                MyBase.Tables.Add(New V_PointBrutDataTable(ds.Tables("V_PointBrut")))
            End If
            If (Not (ds.Tables("V_SERV")) Is Nothing) Then
                MyBase.Tables.Add(New V_SERVDataTable(ds.Tables("V_SERV")))
            End If
            If (Not (ds.Tables("TblFeries_ANNEE")) Is Nothing) Then
                MyBase.Tables.Add(New TblFeries_ANNEEDataTable(ds.Tables("TblFeries_ANNEE")))
            End If
            If (Not (ds.Tables("TblPersonnel")) Is Nothing) Then
                MyBase.Tables.Add(New TblPersonnelDataTable(ds.Tables("TblPersonnel")))
            End If
            If (Not (ds.Tables("V_PERS")) Is Nothing) Then
                MyBase.Tables.Add(New V_PERSDataTable(ds.Tables("V_PERS")))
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
    Public ReadOnly Property TblCalendar() As TblCalendarDataTable
        Get
            Return Me.tableTblCalendar
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblDepartements() As TblDepartementsDataTable
        Get
            Return Me.tableTblDepartements
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblDevices() As TblDevicesDataTable
        Get
            Return Me.tableTblDevices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblFeries() As TblFeriesDataTable
        Get
            Return Me.tableTblFeries
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblLogo() As TblLogoDataTable
        Get
            Return Me.tableTblLogo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblMotifs() As TblMotifsDataTable
        Get
            Return Me.tableTblMotifs
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblPointages() As TblPointagesDataTable
        Get
            Return Me.tableTblPointages
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblPointBrut() As TblPointBrutDataTable
        Get
            Return Me.tableTblPointBrut
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblPrivileges() As TblPrivilegesDataTable
        Get
            Return Me.tableTblPrivileges
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblServices() As TblServicesDataTable
        Get
            Return Me.tableTblServices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblShift() As TblShiftDataTable
        Get
            Return Me.tableTblShift
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblSociete() As TblSocieteDataTable
        Get
            Return Me.tableTblSociete
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblUser() As TblUserDataTable
        Get
            Return Me.tableTblUser
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_CALENDAR() As V_CALENDARDataTable
        Get
            Return Me.tableV_CALENDAR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_DEP() As V_DEPDataTable
        Get
            Return Me.tableV_DEP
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_PointBrut() As V_PointBrutDataTable
        Get
            Return Me.tableV_PointBrut
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_SERV() As V_SERVDataTable
        Get
            Return Me.tableV_SERV
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblFeries_ANNEE() As TblFeries_ANNEEDataTable
        Get
            Return Me.tableTblFeries_ANNEE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblPersonnel() As TblPersonnelDataTable
        Get
            Return Me.tableTblPersonnel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_PERS() As V_PERSDataTable
        Get
            Return Me.tableV_PERS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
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
        Dim cln As EnrollPntDataSet = CType(MyBase.Clone,EnrollPntDataSet)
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
            If (Not (ds.Tables("TblCalendar")) Is Nothing) Then
                MyBase.Tables.Add(New TblCalendarDataTable(ds.Tables("TblCalendar")))
            End If
            If (Not (ds.Tables("TblDepartements")) Is Nothing) Then
                MyBase.Tables.Add(New TblDepartementsDataTable(ds.Tables("TblDepartements")))
            End If
            If (Not (ds.Tables("TblDevices")) Is Nothing) Then
                MyBase.Tables.Add(New TblDevicesDataTable(ds.Tables("TblDevices")))
            End If
            If (Not (ds.Tables("TblFeries")) Is Nothing) Then
                MyBase.Tables.Add(New TblFeriesDataTable(ds.Tables("TblFeries")))
            End If
            If (Not (ds.Tables("TblLogo")) Is Nothing) Then
                MyBase.Tables.Add(New TblLogoDataTable(ds.Tables("TblLogo")))
            End If
            If (Not (ds.Tables("TblMotifs")) Is Nothing) Then
                MyBase.Tables.Add(New TblMotifsDataTable(ds.Tables("TblMotifs")))
            End If
            If (Not (ds.Tables("TblPointages")) Is Nothing) Then
                MyBase.Tables.Add(New TblPointagesDataTable(ds.Tables("TblPointages")))
            End If
            If (Not (ds.Tables("TblPointBrut")) Is Nothing) Then
                MyBase.Tables.Add(New TblPointBrutDataTable(ds.Tables("TblPointBrut")))
            End If
            If (Not (ds.Tables("TblPrivileges")) Is Nothing) Then
                MyBase.Tables.Add(New TblPrivilegesDataTable(ds.Tables("TblPrivileges")))
            End If
            If (Not (ds.Tables("TblServices")) Is Nothing) Then
                MyBase.Tables.Add(New TblServicesDataTable(ds.Tables("TblServices")))
            End If
            If (Not (ds.Tables("TblShift")) Is Nothing) Then
                MyBase.Tables.Add(New TblShiftDataTable(ds.Tables("TblShift")))
            End If
            If (Not (ds.Tables("TblSociete")) Is Nothing) Then
                MyBase.Tables.Add(New TblSocieteDataTable(ds.Tables("TblSociete")))
            End If
            If (Not (ds.Tables("TblUser")) Is Nothing) Then
                MyBase.Tables.Add(New TblUserDataTable(ds.Tables("TblUser")))
            End If
            If (Not (ds.Tables("V_CALENDAR")) Is Nothing) Then
                MyBase.Tables.Add(New V_CALENDARDataTable(ds.Tables("V_CALENDAR")))
            End If
            If (Not (ds.Tables("V_DEP")) Is Nothing) Then
                MyBase.Tables.Add(New V_DEPDataTable(ds.Tables("V_DEP")))
            End If
            If (Not (ds.Tables("V_POINTAGE")) Is Nothing) Then
                MyBase.Tables.Add(New V_POINTAGEDataTable(ds.Tables("V_POINTAGE")))
            End If
            If (Not (ds.Tables("V_PointBrut")) Is Nothing) Then
                MyBase.Tables.Add(New V_PointBrutDataTable(ds.Tables("V_PointBrut")))
            End If
            If (Not (ds.Tables("V_SERV")) Is Nothing) Then
                MyBase.Tables.Add(New V_SERVDataTable(ds.Tables("V_SERV")))
            End If
            If (Not (ds.Tables("TblFeries_ANNEE")) Is Nothing) Then
                MyBase.Tables.Add(New TblFeries_ANNEEDataTable(ds.Tables("TblFeries_ANNEE")))
            End If
            If (Not (ds.Tables("TblPersonnel")) Is Nothing) Then
                MyBase.Tables.Add(New TblPersonnelDataTable(ds.Tables("TblPersonnel")))
            End If
            If (Not (ds.Tables("V_PERS")) Is Nothing) Then
                MyBase.Tables.Add(New V_PERSDataTable(ds.Tables("V_PERS")))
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
    
End Class
