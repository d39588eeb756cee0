<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddServiceOracle
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAddServiceOracle))
        Me.TblServicesDataGridView = New System.Windows.Forms.DataGridView()
        Me.CODSRVDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LIBSRVDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SERVICEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VelnovoDataSet = New StaffManager.VelnovoDataSet()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.SERVICETableAdapter = New StaffManager.VelnovoDataSetTableAdapters.SERVICETableAdapter()
        CType(Me.TblServicesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SERVICEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VelnovoDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.TblServicesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODSRVDataGridViewTextBoxColumn, Me.LIBSRVDataGridViewTextBoxColumn})
        Me.TblServicesDataGridView.DataSource = Me.SERVICEBindingSource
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
        'CODSRVDataGridViewTextBoxColumn
        '
        Me.CODSRVDataGridViewTextBoxColumn.DataPropertyName = "COD_SRV"
        Me.CODSRVDataGridViewTextBoxColumn.HeaderText = "Code"
        Me.CODSRVDataGridViewTextBoxColumn.Name = "CODSRVDataGridViewTextBoxColumn"
        Me.CODSRVDataGridViewTextBoxColumn.ReadOnly = True
        Me.CODSRVDataGridViewTextBoxColumn.ToolTipText = "Code"
        Me.CODSRVDataGridViewTextBoxColumn.Width = 55
        '
        'LIBSRVDataGridViewTextBoxColumn
        '
        Me.LIBSRVDataGridViewTextBoxColumn.DataPropertyName = "LIB_SRV"
        Me.LIBSRVDataGridViewTextBoxColumn.HeaderText = "Libellé"
        Me.LIBSRVDataGridViewTextBoxColumn.Name = "LIBSRVDataGridViewTextBoxColumn"
        Me.LIBSRVDataGridViewTextBoxColumn.ReadOnly = True
        Me.LIBSRVDataGridViewTextBoxColumn.ToolTipText = "Libellé"
        Me.LIBSRVDataGridViewTextBoxColumn.Width = 195
        '
        'SERVICEBindingSource
        '
        Me.SERVICEBindingSource.DataMember = "SERVICE"
        Me.SERVICEBindingSource.DataSource = Me.VelnovoDataSet
        '
        'VelnovoDataSet
        '
        Me.VelnovoDataSet.DataSetName = "VelnovoDataSet"
        Me.VelnovoDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'SERVICETableAdapter
        '
        Me.SERVICETableAdapter.ClearBeforeFill = True
        '
        'FrmAddServiceOracle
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
        Me.Name = "FrmAddServiceOracle"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Service"
        CType(Me.TblServicesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SERVICEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VelnovoDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SERVICEBindingSource.Sort = "COD_SRV"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TblServicesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents IdagcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LibagcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdragcDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoddeviseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RibDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents VelnovoDataSet As VelnovoDataSet
    Friend WithEvents SERVICEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SERVICETableAdapter As VelnovoDataSetTableAdapters.SERVICETableAdapter
    Friend WithEvents CODSRVDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LIBSRVDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
