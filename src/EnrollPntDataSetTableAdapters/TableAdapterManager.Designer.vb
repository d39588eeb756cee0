Option Strict Off
Option Explicit On

Namespace EnrollPntDataSetTableAdapters
    
    '''<summary>
    '''Adapter of the table TblCalendar; the forms only hand it to TableAdapterManager.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TblCalendarTableAdapter
        Inherits Global.System.ComponentModel.Component
    End Class
    
    '''<summary>
    '''Adapter of the table TblPointages; the forms only hand it to TableAdapterManager.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TblPointagesTableAdapter
        Inherits Global.System.ComponentModel.Component
    End Class
    
    '''<summary>
    '''Adapter of the table TblUser; the forms only hand it to TableAdapterManager.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TblUserTableAdapter
        Inherits Global.System.ComponentModel.Component
    End Class
    
    '''<summary>
    '''TableAdapterManager is used to coordinate TableAdapters in the dataset to enable Hierarchical Update scenarios
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerDesigner, Microsoft.VSDesigner"& _
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapterManager")>  _
    Partial Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component
        
        Private _updateOrder As UpdateOrderOption
        
        Private _tblCalendarTableAdapter As TblCalendarTableAdapter
        
        Private _tblDepartementsTableAdapter As TblDepartementsTableAdapter
        
        Private _tblDevicesTableAdapter As TblDevicesTableAdapter
        
        Private _tblFeriesTableAdapter As TblFeriesTableAdapter
        
        Private _tblLogoTableAdapter As TblLogoTableAdapter
        
        Private _tblMotifsTableAdapter As TblMotifsTableAdapter
        
        Private _tblPersonnelTableAdapter As TblPersonnelTableAdapter
        
        Private _tblPointBrutTableAdapter As TblPointBrutTableAdapter
        
        Private _tblPointagesTableAdapter As TblPointagesTableAdapter
        
        Private _tblPrivilegesTableAdapter As TblPrivilegesTableAdapter
        
        Private _tblServicesTableAdapter As TblServicesTableAdapter
        
        Private _tblShiftTableAdapter As TblShiftTableAdapter
        
        Private _tblSocieteTableAdapter As TblSocieteTableAdapter
        
        Private _tblUserTableAdapter As TblUserTableAdapter
        
        Private _backupDataSetBeforeUpdate As Boolean
        
        Private _connection As Global.System.Data.IDbConnection
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UpdateOrder() As UpdateOrderOption
            Get
                Return Me._updateOrder
            End Get
            Set
                Me._updateOrder = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblCalendarTableAdapter() As TblCalendarTableAdapter
            Get
                Return Me._tblCalendarTableAdapter
            End Get
            Set
                Me._tblCalendarTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblDepartementsTableAdapter() As TblDepartementsTableAdapter
            Get
                Return Me._tblDepartementsTableAdapter
            End Get
            Set
                Me._tblDepartementsTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblDevicesTableAdapter() As TblDevicesTableAdapter
            Get
                Return Me._tblDevicesTableAdapter
            End Get
            Set
                Me._tblDevicesTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblFeriesTableAdapter() As TblFeriesTableAdapter
            Get
                Return Me._tblFeriesTableAdapter
            End Get
            Set
                Me._tblFeriesTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblLogoTableAdapter() As TblLogoTableAdapter
            Get
                Return Me._tblLogoTableAdapter
            End Get
            Set
                Me._tblLogoTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblMotifsTableAdapter() As TblMotifsTableAdapter
            Get
                Return Me._tblMotifsTableAdapter
            End Get
            Set
                Me._tblMotifsTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblPersonnelTableAdapter() As TblPersonnelTableAdapter
            Get
                Return Me._tblPersonnelTableAdapter
            End Get
            Set
                Me._tblPersonnelTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblPointBrutTableAdapter() As TblPointBrutTableAdapter
            Get
                Return Me._tblPointBrutTableAdapter
            End Get
            Set
                Me._tblPointBrutTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblPointagesTableAdapter() As TblPointagesTableAdapter
            Get
                Return Me._tblPointagesTableAdapter
            End Get
            Set
                Me._tblPointagesTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblPrivilegesTableAdapter() As TblPrivilegesTableAdapter
            Get
                Return Me._tblPrivilegesTableAdapter
            End Get
            Set
                Me._tblPrivilegesTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblServicesTableAdapter() As TblServicesTableAdapter
            Get
                Return Me._tblServicesTableAdapter
            End Get
            Set
                Me._tblServicesTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblShiftTableAdapter() As TblShiftTableAdapter
            Get
                Return Me._tblShiftTableAdapter
            End Get
            Set
                Me._tblShiftTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblSocieteTableAdapter() As TblSocieteTableAdapter
            Get
                Return Me._tblSocieteTableAdapter
            End Get
            Set
                Me._tblSocieteTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TblUserTableAdapter() As TblUserTableAdapter
            Get
                Return Me._tblUserTableAdapter
            End Get
            Set
                Me._tblUserTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BackupDataSetBeforeUpdate() As Boolean
            Get
                Return Me._backupDataSetBeforeUpdate
            End Get
            Set
                Me._backupDataSetBeforeUpdate = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public Property Connection() As Global.System.Data.IDbConnection
            Get
                Return Me._connection
            End Get
            Set
                Me._connection = value
            End Set
        End Property
        
        '''<summary>
        '''Update Order Option
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Enum UpdateOrderOption
            
            InsertUpdateDelete = 0
            
            UpdateInsertDelete = 1
        End Enum
    End Class
End Namespace
