<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportPointagesBrutToDB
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
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbCompany = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTP1 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.DTP2 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtFilename = New System.Windows.Forms.TextBox
        Me.BtnFile = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LblProgress = New System.Windows.Forms.Label
        Me.BtnValider = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblSocieteBindingSource
        '
        Me.TblSocieteBindingSource.DataMember = "TblSociete"
        Me.TblSocieteBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Image = My.Resources.Resources.transfertodb32
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Size = New System.Drawing.Size(546, 58)
        Me.Label4.Text = "TRANSFERT DES POINTAGES"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 75)
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.Text = "&Société :"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 1
        '
        'CmbCompany
        '
        Me.CmbCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(130, 72)
        Me.CmbCompany.Size = New System.Drawing.Size(290, 21)
        Me.CmbCompany.ValueMember = "cod_soc"
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 102)
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.Text = "&Du :"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 3
        '
        'DTP1
        '
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP1.Location = New System.Drawing.Point(130, 99)
        Me.DTP1.Size = New System.Drawing.Size(110, 21)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(260, 102)
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.Text = "&Au :"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 5
        '
        'DTP2
        '
        Me.DTP2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP2.Location = New System.Drawing.Point(310, 99)
        Me.DTP2.Size = New System.Drawing.Size(110, 21)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 129)
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.Text = "&Base de données :"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 7
        '
        'TxtFilename
        '
        Me.TxtFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFilename.Location = New System.Drawing.Point(130, 126)
        Me.TxtFilename.Size = New System.Drawing.Size(360, 21)
        Me.TxtFilename.Name = "TxtFilename"
        Me.TxtFilename.TabIndex = 8
        '
        'BtnFile
        '
        Me.BtnFile.Location = New System.Drawing.Point(496, 125)
        Me.BtnFile.Size = New System.Drawing.Size(36, 23)
        Me.BtnFile.Text = "..."
        Me.BtnFile.UseVisualStyleBackColor = True
        Me.BtnFile.Name = "BtnFile"
        Me.BtnFile.TabIndex = 9
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 165)
        Me.ProgressBar1.Size = New System.Drawing.Size(518, 18)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.TabIndex = 10
        '
        'LblProgress
        '
        Me.LblProgress.AutoSize = True
        Me.LblProgress.Location = New System.Drawing.Point(11, 189)
        Me.LblProgress.Size = New System.Drawing.Size(60, 13)
        Me.LblProgress.Text = "0/0 ligne(s)"
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.TabIndex = 11
        '
        'BtnValider
        '
        Me.BtnValider.Image = My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnValider.Location = New System.Drawing.Point(266, 235)
        Me.BtnValider.Size = New System.Drawing.Size(130, 44)
        Me.BtnValider.Text = "&Transférer"
        Me.BtnValider.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.UseVisualStyleBackColor = True
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.TabIndex = 12
        '
        'BtnExit
        '
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(402, 235)
        Me.BtnExit.Size = New System.Drawing.Size(130, 44)
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.TabIndex = 13
        '
        'FrmExportPointagesBrutToDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(546, 300)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnValider)
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.BtnFile)
        Me.Controls.Add(Me.TxtFilename)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTP2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExportPointagesBrutToDB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfert des pointages vers base de données"
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFilename As System.Windows.Forms.TextBox
    Friend WithEvents BtnFile As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LblProgress As System.Windows.Forms.Label
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
