Partial Public Class EnrollPntDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblCalendar = CType(MyBase.Tables("TblCalendar"),TblCalendarDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblCalendar) Is Nothing) Then
                Me.tableTblCalendar.InitVars
            End If
        End If
        Me.tableTblDepartements = CType(MyBase.Tables("TblDepartements"),TblDepartementsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblDepartements) Is Nothing) Then
                Me.tableTblDepartements.InitVars
            End If
        End If
        Me.tableTblDevices = CType(MyBase.Tables("TblDevices"),TblDevicesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblDevices) Is Nothing) Then
                Me.tableTblDevices.InitVars
            End If
        End If
        Me.tableTblFeries = CType(MyBase.Tables("TblFeries"),TblFeriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblFeries) Is Nothing) Then
                Me.tableTblFeries.InitVars
            End If
        End If
        Me.tableTblLogo = CType(MyBase.Tables("TblLogo"),TblLogoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblLogo) Is Nothing) Then
                Me.tableTblLogo.InitVars
            End If
        End If
        Me.tableTblMotifs = CType(MyBase.Tables("TblMotifs"),TblMotifsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblMotifs) Is Nothing) Then
                Me.tableTblMotifs.InitVars
            End If
        End If
        Me.tableTblPointages = CType(MyBase.Tables("TblPointages"),TblPointagesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblPointages) Is Nothing) Then
                Me.tableTblPointages.InitVars
            End If
        End If
        Me.tableTblPointBrut = CType(MyBase.Tables("TblPointBrut"),TblPointBrutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblPointBrut) Is Nothing) Then
                Me.tableTblPointBrut.InitVars
            End If
        End If
        Me.tableTblPrivileges = CType(MyBase.Tables("TblPrivileges"),TblPrivilegesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblPrivileges) Is Nothing) Then
                Me.tableTblPrivileges.InitVars
            End If
        End If
        Me.tableTblServices = CType(MyBase.Tables("TblServices"),TblServicesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblServices) Is Nothing) Then
                Me.tableTblServices.InitVars
            End If
        End If
        Me.tableTblShift = CType(MyBase.Tables("TblShift"),TblShiftDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblShift) Is Nothing) Then
                Me.tableTblShift.InitVars
            End If
        End If
        Me.tableTblSociete = CType(MyBase.Tables("TblSociete"),TblSocieteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblSociete) Is Nothing) Then
                Me.tableTblSociete.InitVars
            End If
        End If
        Me.tableTblUser = CType(MyBase.Tables("TblUser"),TblUserDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblUser) Is Nothing) Then
                Me.tableTblUser.InitVars
            End If
        End If
        Me.tableV_CALENDAR = CType(MyBase.Tables("V_CALENDAR"),V_CALENDARDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_CALENDAR) Is Nothing) Then
                Me.tableV_CALENDAR.InitVars
            End If
        End If
        Me.tableV_DEP = CType(MyBase.Tables("V_DEP"),V_DEPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_DEP) Is Nothing) Then
                Me.tableV_DEP.InitVars
            End If
        End If
        Me.tableV_POINTAGE = CType(MyBase.Tables("V_POINTAGE"),V_POINTAGEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_POINTAGE) Is Nothing) Then
                Me.tableV_POINTAGE.InitVars
            End If
        End If
        Me.tableV_PointBrut = CType(MyBase.Tables("V_PointBrut"),V_PointBrutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_PointBrut) Is Nothing) Then
                Me.tableV_PointBrut.InitVars
            End If
        End If
        Me.tableV_SERV = CType(MyBase.Tables("V_SERV"),V_SERVDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_SERV) Is Nothing) Then
                Me.tableV_SERV.InitVars
            End If
        End If
        Me.tableTblFeries_ANNEE = CType(MyBase.Tables("TblFeries_ANNEE"),TblFeries_ANNEEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblFeries_ANNEE) Is Nothing) Then
                Me.tableTblFeries_ANNEE.InitVars
            End If
        End If
        Me.tableTblPersonnel = CType(MyBase.Tables("TblPersonnel"),TblPersonnelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblPersonnel) Is Nothing) Then
                Me.tableTblPersonnel.InitVars
            End If
        End If
        Me.tableV_PERS = CType(MyBase.Tables("V_PERS"),V_PERSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_PERS) Is Nothing) Then
                Me.tableV_PERS.InitVars
            End If
        End If
        Me.relationTblMotifsTblCalendar = Me.Relations("TblMotifsTblCalendar")
        Me.relationTblShiftTblCalendar = Me.Relations("TblShiftTblCalendar")
        Me.relationTblSocieteTblCalendar = Me.Relations("TblSocieteTblCalendar")
        Me.relationTblSocieteTblDepartements = Me.Relations("TblSocieteTblDepartements")
        Me.relationTblSocieteTblPointages = Me.Relations("TblSocieteTblPointages")
        Me.relationTblSocieteTblPointBrut = Me.Relations("TblSocieteTblPointBrut")
        Me.relationTblDepartementsTblServices = Me.Relations("TblDepartementsTblServices")
        Me.relationTblSocieteTblServices = Me.Relations("TblSocieteTblServices")
        Me.relationTblPersonnelTblCalendar = Me.Relations("TblPersonnelTblCalendar")
        Me.relationTblPersonnelTblPointages = Me.Relations("TblPersonnelTblPointages")
        Me.relationTblDepartementsTblPersonnel = Me.Relations("TblDepartementsTblPersonnel")
        Me.relationTblPrivilegesTblPersonnel = Me.Relations("TblPrivilegesTblPersonnel")
        Me.relationTblServicesTblPersonnel = Me.Relations("TblServicesTblPersonnel")
        Me.relationTblShiftTblPersonnel = Me.Relations("TblShiftTblPersonnel")
        Me.relationTblSocieteTblPersonnel = Me.Relations("TblSocieteTblPersonnel")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "EnrollPntDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/EnrollPntDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblCalendar = New TblCalendarDataTable()
        MyBase.Tables.Add(Me.tableTblCalendar)
        Me.tableTblDepartements = New TblDepartementsDataTable()
        MyBase.Tables.Add(Me.tableTblDepartements)
        Me.tableTblDevices = New TblDevicesDataTable()
        MyBase.Tables.Add(Me.tableTblDevices)
        Me.tableTblFeries = New TblFeriesDataTable()
        MyBase.Tables.Add(Me.tableTblFeries)
        Me.tableTblLogo = New TblLogoDataTable()
        MyBase.Tables.Add(Me.tableTblLogo)
        Me.tableTblMotifs = New TblMotifsDataTable()
        MyBase.Tables.Add(Me.tableTblMotifs)
        Me.tableTblPointages = New TblPointagesDataTable()
        MyBase.Tables.Add(Me.tableTblPointages)
        Me.tableTblPointBrut = New TblPointBrutDataTable()
        MyBase.Tables.Add(Me.tableTblPointBrut)
        Me.tableTblPrivileges = New TblPrivilegesDataTable()
        MyBase.Tables.Add(Me.tableTblPrivileges)
        Me.tableTblServices = New TblServicesDataTable()
        MyBase.Tables.Add(Me.tableTblServices)
        Me.tableTblShift = New TblShiftDataTable()
        MyBase.Tables.Add(Me.tableTblShift)
        Me.tableTblSociete = New TblSocieteDataTable()
        MyBase.Tables.Add(Me.tableTblSociete)
        Me.tableTblUser = New TblUserDataTable()
        MyBase.Tables.Add(Me.tableTblUser)
        Me.tableV_CALENDAR = New V_CALENDARDataTable()
        MyBase.Tables.Add(Me.tableV_CALENDAR)
        Me.tableV_DEP = New V_DEPDataTable()
        MyBase.Tables.Add(Me.tableV_DEP)
        Me.tableV_POINTAGE = New V_POINTAGEDataTable()
        MyBase.Tables.Add(Me.tableV_POINTAGE)
        Me.tableV_PointBrut = New V_PointBrutDataTable()
        MyBase.Tables.Add(Me.tableV_PointBrut)
        Me.tableV_SERV = New V_SERVDataTable()
        MyBase.Tables.Add(Me.tableV_SERV)
        Me.tableTblFeries_ANNEE = New TblFeries_ANNEEDataTable()
        MyBase.Tables.Add(Me.tableTblFeries_ANNEE)
        Me.tableTblPersonnel = New TblPersonnelDataTable()
        MyBase.Tables.Add(Me.tableTblPersonnel)
        Me.tableV_PERS = New V_PERSDataTable()
        MyBase.Tables.Add(Me.tableV_PERS)
        Me.relationTblMotifsTblCalendar = New Global.System.Data.DataRelation("TblMotifsTblCalendar", New Global.System.Data.DataColumn() {Me.tableTblMotifs.COD_MOTIFColumn}, New Global.System.Data.DataColumn() {Me.tableTblCalendar.COD_MOTIFColumn}, false)
        Me.Relations.Add(Me.relationTblMotifsTblCalendar)
        Me.relationTblShiftTblCalendar = New Global.System.Data.DataRelation("TblShiftTblCalendar", New Global.System.Data.DataColumn() {Me.tableTblShift.COD_SHIFTColumn}, New Global.System.Data.DataColumn() {Me.tableTblCalendar.COD_SHIFTColumn}, false)
        Me.Relations.Add(Me.relationTblShiftTblCalendar)
        Me.relationTblSocieteTblCalendar = New Global.System.Data.DataRelation("TblSocieteTblCalendar", New Global.System.Data.DataColumn() {Me.tableTblSociete.cod_socColumn}, New Global.System.Data.DataColumn() {Me.tableTblCalendar.cod_socColumn}, false)
        Me.Relations.Add(Me.relationTblSocieteTblCalendar)
        Me.relationTblSocieteTblDepartements = New Global.System.Data.DataRelation("TblSocieteTblDepartements", New Global.System.Data.DataColumn() {Me.tableTblSociete.cod_socColumn}, New Global.System.Data.DataColumn() {Me.tableTblDepartements.cod_socColumn}, false)
        Me.Relations.Add(Me.relationTblSocieteTblDepartements)
        Me.relationTblSocieteTblPointages = New Global.System.Data.DataRelation("TblSocieteTblPointages", New Global.System.Data.DataColumn() {Me.tableTblSociete.cod_socColumn}, New Global.System.Data.DataColumn() {Me.tableTblPointages.cod_socColumn}, false)
        Me.Relations.Add(Me.relationTblSocieteTblPointages)
        Me.relationTblSocieteTblPointBrut = New Global.System.Data.DataRelation("TblSocieteTblPointBrut", New Global.System.Data.DataColumn() {Me.tableTblSociete.cod_socColumn}, New Global.System.Data.DataColumn() {Me.tableTblPointBrut.cod_socColumn}, false)
        Me.Relations.Add(Me.relationTblSocieteTblPointBrut)
        Me.relationTblDepartementsTblServices = New Global.System.Data.DataRelation("TblDepartementsTblServices", New Global.System.Data.DataColumn() {Me.tableTblDepartements.cod_socColumn, Me.tableTblDepartements.cod_depColumn}, New Global.System.Data.DataColumn() {Me.tableTblServices.cod_socColumn, Me.tableTblServices.cod_depColumn}, false)
        Me.Relations.Add(Me.relationTblDepartementsTblServices)
        Me.relationTblSocieteTblServices = New Global.System.Data.DataRelation("TblSocieteTblServices", New Global.System.Data.DataColumn() {Me.tableTblSociete.cod_socColumn}, New Global.System.Data.DataColumn() {Me.tableTblServices.cod_socColumn}, false)
        Me.Relations.Add(Me.relationTblSocieteTblServices)
        Me.relationTblPersonnelTblCalendar = New Global.System.Data.DataRelation("TblPersonnelTblCalendar", New Global.System.Data.DataColumn() {Me.tableTblPersonnel.mat_persColumn}, New Global.System.Data.DataColumn() {Me.tableTblCalendar.mat_persColumn}, false)
        Me.Relations.Add(Me.relationTblPersonnelTblCalendar)
        Me.relationTblPersonnelTblPointages = New Global.System.Data.DataRelation("TblPersonnelTblPointages", New Global.System.Data.DataColumn() {Me.tableTblPersonnel.enroll_idColumn}, New Global.System.Data.DataColumn() {Me.tableTblPointages.enroll_idColumn}, false)
        Me.Relations.Add(Me.relationTblPersonnelTblPointages)
        Me.relationTblDepartementsTblPersonnel = New Global.System.Data.DataRelation("TblDepartementsTblPersonnel", New Global.System.Data.DataColumn() {Me.tableTblDepartements.cod_socColumn, Me.tableTblDepartements.cod_depColumn}, New Global.System.Data.DataColumn() {Me.tableTblPersonnel.cod_socColumn, Me.tableTblPersonnel.cod_depColumn}, false)
        Me.Relations.Add(Me.relationTblDepartementsTblPersonnel)
        Me.relationTblPrivilegesTblPersonnel = New Global.System.Data.DataRelation("TblPrivilegesTblPersonnel", New Global.System.Data.DataColumn() {Me.tableTblPrivileges.cod_prvColumn}, New Global.System.Data.DataColumn() {Me.tableTblPersonnel.cod_prvColumn}, false)
        Me.Relations.Add(Me.relationTblPrivilegesTblPersonnel)
        Me.relationTblServicesTblPersonnel = New Global.System.Data.DataRelation("TblServicesTblPersonnel", New Global.System.Data.DataColumn() {Me.tableTblServices.cod_socColumn, Me.tableTblServices.cod_srvColumn}, New Global.System.Data.DataColumn() {Me.tableTblPersonnel.cod_socColumn, Me.tableTblPersonnel.cod_srvColumn}, false)
        Me.Relations.Add(Me.relationTblServicesTblPersonnel)
        Me.relationTblShiftTblPersonnel = New Global.System.Data.DataRelation("TblShiftTblPersonnel", New Global.System.Data.DataColumn() {Me.tableTblShift.COD_SHIFTColumn}, New Global.System.Data.DataColumn() {Me.tableTblPersonnel.COD_SHIFTColumn}, false)
        Me.Relations.Add(Me.relationTblShiftTblPersonnel)
        Me.relationTblSocieteTblPersonnel = New Global.System.Data.DataRelation("TblSocieteTblPersonnel", New Global.System.Data.DataColumn() {Me.tableTblSociete.cod_socColumn}, New Global.System.Data.DataColumn() {Me.tableTblPersonnel.cod_socColumn}, false)
        Me.Relations.Add(Me.relationTblSocieteTblPersonnel)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblCalendar() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblDepartements() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblDevices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblFeries() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblLogo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblMotifs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblPointages() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblPointBrut() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblPrivileges() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblServices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblShift() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblSociete() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblUser() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_CALENDAR() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_DEP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_POINTAGE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_PointBrut() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_SERV() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblFeries_ANNEE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTblPersonnel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_PERS() As Boolean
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
        Dim ds As EnrollPntDataSet = New EnrollPntDataSet()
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
    Partial Public Class TblCalendarDataTable
        Inherits Global.System.Data.TypedTableBase(Of TblCalendarRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblCalendar"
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
        Public ReadOnly Property JOURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJOUR
            End Get
        End Property
        
    End Class
    
End Class
