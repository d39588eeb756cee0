' Holds the declarations of a Windows form built around a data grid bound through a binding source
' to a typed data set and its table adapters. The form also carries selection controls: combo
' boxes, check boxes, radio buttons, two date pickers, a progress bar and a background worker. The
' constructor must call InitializeComponent before any of these fields are used. Dispose releases
' the designer's component container first and then always hands off to the base form. The
' remaining fields are plain working state that the form's own members share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPointagesBrutShift
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from the whole assembly and lets handlers
    ''' with a Handles clause follow the field when it is reassigned.
    ''' </summary>
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents V_PointBrutBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents V_PointBrutTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.V_PointBrutTableAdapter
    Friend WithEvents TableAdapterManager As StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
    Friend WithEvents V_PointBrutDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbSortType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbPersonnel As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PgtsRDB As System.Windows.Forms.RadioButton
    Friend WithEvents TotalityRDB As System.Windows.Forms.RadioButton
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents TblDepartementsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblDepartementsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
    Friend WithEvents TblPersonnelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPersonnelTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter
    Friend WithEvents Pnl1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ent1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents srt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ent2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents srt2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_MOTIF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_SHIFT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Being WithEvents, its events can be handled by methods using Handles clauses, which run
    ''' those handlers as soon as the field is assigned.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BtnTotalUpdateShift As System.Windows.Forms.Button
    Friend WithEvents BtnTotalUpdateMotif As System.Windows.Forms.Button

#Region " Declarations "
    ''' <summary>
    ''' Built by the field initializer, so it exists before InitializeComponent runs and lives as
    ''' long as the form instance.
    ''' </summary>
    Private ListViewPointages As New ListView

    ''' <summary>
    ''' Stays at DateTime.MinValue, the default, until some code assigns it.
    ''' </summary>
    Dim ShiftDate As DateTime
    ''' <summary>
    ''' The single As DateTime applies to all eight names, and each starts at DateTime.MinValue
    ''' until set.
    ''' </summary>
    Dim DebEnt1, FinEnt1, DebSrt1, FinSrt1, DebEnt2, FinEnt2, DebSrt2, FinSrt2 As DateTime
#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because until it does every designer field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components field is Nothing when the designer created no container, so the
            ' AndAlso check avoids a null call. When disposing is False the call comes from
            ' finalization, and managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
