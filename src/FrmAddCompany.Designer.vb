<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddCompany
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddCompany))
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.TblSocieteDataGridView = New System.Windows.Forms.DataGridView
        Me.CodsocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LibSocDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.TableAdapterManager = New StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TblSocieteBindingSource
        '
        Me.TblSocieteBindingSource.DataMember = "TblSociete"
        Me.TblSocieteBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblSocieteDataGridView
        '
        Me.TblSocieteDataGridView.AllowUserToAddRows = False
        Me.TblSocieteDataGridView.AllowUserToDeleteRows = False
        Me.TblSocieteDataGridView.AutoGenerateColumns = False
        Me.TblSocieteDataGridView.BackgroundColor = System.Drawing.Color.White
        Me.TblSocieteDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TblSocieteDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TblSocieteDataGridView.ColumnHeadersHeight = 25
        Me.TblSocieteDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodsocDataGridViewTextBoxColumn, Me.LibSocDataGridViewTextBoxColumn})
        Me.TblSocieteDataGridView.DataSource = Me.TblSocieteBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TblSocieteDataGridView.DefaultCellStyle = DataGridViewCellStyle2
        Me.TblSocieteDataGridView.Location = New System.Drawing.Point(12, 12)
        Me.TblSocieteDataGridView.MultiSelect = False
        Me.TblSocieteDataGridView.Name = "TblSocieteDataGridView"
        Me.TblSocieteDataGridView.ReadOnly = True
        Me.TblSocieteDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.TblSocieteDataGridView.RowHeadersWidth = 25
        Me.TblSocieteDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TblSocieteDataGridView.Size = New System.Drawing.Size(296, 225)
        Me.TblSocieteDataGridView.TabIndex = 2
        '
        'CodsocDataGridViewTextBoxColumn
        '
        Me.CodsocDataGridViewTextBoxColumn.DataPropertyName = "cod_soc"
        Me.CodsocDataGridViewTextBoxColumn.HeaderText = "Code"
        Me.CodsocDataGridViewTextBoxColumn.Name = "CodsocDataGridViewTextBoxColumn"
        Me.CodsocDataGridViewTextBoxColumn.ReadOnly = True
        Me.CodsocDataGridViewTextBoxColumn.ToolTipText = "Code"
        Me.CodsocDataGridViewTextBoxColumn.Width = 55
        '
        'LibSocDataGridViewTextBoxColumn
        '
        Me.LibSocDataGridViewTextBoxColumn.DataPropertyName = "Lib_Soc"
        Me.LibSocDataGridViewTextBoxColumn.HeaderText = "Libellé"
        Me.LibSocDataGridViewTextBoxColumn.Name = "LibSocDataGridViewTextBoxColumn"
        Me.LibSocDataGridViewTextBoxColumn.ReadOnly = True
        Me.LibSocDataGridViewTextBoxColumn.ToolTipText = "Libellé"
        Me.LibSocDataGridViewTextBoxColumn.Width = 195
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.Connection = Nothing
        Me.TableAdapterManager.TblCalendarTableAdapter = Nothing
        Me.TableAdapterManager.TblDepartementsTableAdapter = Nothing
        Me.TableAdapterManager.TblDevicesTableAdapter = Nothing
        Me.TableAdapterManager.TblFeriesTableAdapter = Nothing
        Me.TableAdapterManager.TblLogoTableAdapter = Nothing
        Me.TableAdapterManager.TblMotifsTableAdapter = Nothing
        Me.TableAdapterManager.TblPersonnelTableAdapter = Nothing
        Me.TableAdapterManager.TblPointagesTableAdapter = Nothing
        Me.TableAdapterManager.TblPointBrutTableAdapter = Nothing
        Me.TableAdapterManager.TblPrivilegesTableAdapter = Nothing
        Me.TableAdapterManager.TblServicesTableAdapter = Nothing
        Me.TableAdapterManager.TblShiftTableAdapter = Nothing
        Me.TableAdapterManager.TblSocieteTableAdapter = Nothing
        Me.TableAdapterManager.TblUserTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = Global.StaffManager.My.Resources.Resources.exit16
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(213, 243)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 25)
        Me.BtnExit.TabIndex = 35
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmAddCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 274)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TblSocieteDataGridView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddCompany"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Société"
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblSocieteBindingSource.Sort = "cod_soc"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents IdagcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LibagcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdragcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoddeviseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RibDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents TableAdapterManager As StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents CodsrvDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LibsrvDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodsocDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LibSocDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
