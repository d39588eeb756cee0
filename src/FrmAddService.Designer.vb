<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddService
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddService))
        Me.TblServicesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.TblServicesDataGridView = New System.Windows.Forms.DataGridView
        Me.CodsrvDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LibsrvDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TblServicesTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblServicesTableAdapter
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.TblServicesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblServicesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TblServicesBindingSource
        '
        Me.TblServicesBindingSource.DataMember = "TblServices"
        Me.TblServicesBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblServicesDataGridView
        '
        Me.TblServicesDataGridView.AllowUserToAddRows = False
        Me.TblServicesDataGridView.AllowUserToDeleteRows = False
        Me.TblServicesDataGridView.AutoGenerateColumns = False
        Me.TblServicesDataGridView.BackgroundColor = System.Drawing.Color.White
        Me.TblServicesDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TblServicesDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.TblServicesDataGridView.ColumnHeadersHeight = 25
        Me.TblServicesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodsrvDataGridViewTextBoxColumn, Me.LibsrvDataGridViewTextBoxColumn})
        Me.TblServicesDataGridView.DataSource = Me.TblServicesBindingSource
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TblServicesDataGridView.DefaultCellStyle = DataGridViewCellStyle4
        Me.TblServicesDataGridView.Location = New System.Drawing.Point(12, 12)
        Me.TblServicesDataGridView.MultiSelect = False
        Me.TblServicesDataGridView.Name = "TblServicesDataGridView"
        Me.TblServicesDataGridView.ReadOnly = True
        Me.TblServicesDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.TblServicesDataGridView.RowHeadersWidth = 25
        Me.TblServicesDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TblServicesDataGridView.Size = New System.Drawing.Size(296, 225)
        Me.TblServicesDataGridView.TabIndex = 2
        '
        'CodsrvDataGridViewTextBoxColumn
        '
        Me.CodsrvDataGridViewTextBoxColumn.DataPropertyName = "cod_srv"
        Me.CodsrvDataGridViewTextBoxColumn.HeaderText = "Code"
        Me.CodsrvDataGridViewTextBoxColumn.Name = "CodsrvDataGridViewTextBoxColumn"
        Me.CodsrvDataGridViewTextBoxColumn.ReadOnly = True
        Me.CodsrvDataGridViewTextBoxColumn.ToolTipText = "Code"
        Me.CodsrvDataGridViewTextBoxColumn.Width = 55
        '
        'LibsrvDataGridViewTextBoxColumn
        '
        Me.LibsrvDataGridViewTextBoxColumn.DataPropertyName = "lib_srv"
        Me.LibsrvDataGridViewTextBoxColumn.HeaderText = "Libellé"
        Me.LibsrvDataGridViewTextBoxColumn.Name = "LibsrvDataGridViewTextBoxColumn"
        Me.LibsrvDataGridViewTextBoxColumn.ReadOnly = True
        Me.LibsrvDataGridViewTextBoxColumn.ToolTipText = "Libellé"
        Me.LibsrvDataGridViewTextBoxColumn.Width = 195
        '
        'TblServicesTableAdapter
        '
        Me.TblServicesTableAdapter.ClearBeforeFill = True
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.Resources.exit16
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(213, 243)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 25)
        Me.BtnExit.TabIndex = 35
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmAddService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 274)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.TblServicesDataGridView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAddService"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Service"
        CType(Me.TblServicesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblServicesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblServicesBindingSource.Sort = "cod_srv"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TblServicesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblServicesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents IdagcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LibagcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdragcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoddeviseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RibDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TblServicesTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblServicesTableAdapter
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents CodsrvDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LibsrvDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
