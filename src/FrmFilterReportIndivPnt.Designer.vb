<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFilterReportIndivPnt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFilterReportIndivPnt))
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnValider = New System.Windows.Forms.Button
        Me.CmbPersonnel = New System.Windows.Forms.ComboBox
        Me.TblPersonnelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.Label7 = New System.Windows.Forms.Label
        Me.DTP1 = New System.Windows.Forms.DateTimePicker
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbCompany = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.DTP2 = New System.Windows.Forms.DateTimePicker
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.TblPersonnelTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter
        Me.TotalityRDB = New System.Windows.Forms.RadioButton
        Me.PgtsRDB = New System.Windows.Forms.RadioButton
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TxtMatPers = New System.Windows.Forms.TextBox
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(346, 63)
        Me.Label4.TabIndex = 715
        Me.Label4.Text = "FICHE INDIVIDUELLE DE POINTAGE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(241, 220)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(114, 45)
        Me.BtnExit.TabIndex = 9
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnValider
        '
        Me.BtnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValider.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnValider.Image = My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.Location = New System.Drawing.Point(9, 220)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(226, 45)
        Me.BtnValider.TabIndex = 8
        Me.BtnValider.Text = "&Valider (F7)"
        Me.BtnValider.UseVisualStyleBackColor = True
        '
        'CmbPersonnel
        '
        Me.CmbPersonnel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbPersonnel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPersonnel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbPersonnel.DataSource = Me.TblPersonnelBindingSource
        Me.CmbPersonnel.DisplayMember = "nom_pers"
        Me.CmbPersonnel.FormattingEnabled = True
        Me.CmbPersonnel.Location = New System.Drawing.Point(167, 108)
        Me.CmbPersonnel.Name = "CmbPersonnel"
        Me.CmbPersonnel.Size = New System.Drawing.Size(188, 21)
        Me.CmbPersonnel.TabIndex = 3
        Me.CmbPersonnel.ValueMember = "mat_pers"
        '
        'TblPersonnelBindingSource
        '
        Me.TblPersonnelBindingSource.DataMember = "TblPersonnel"
        Me.TblPersonnelBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 21)
        Me.Label7.TabIndex = 761
        Me.Label7.Text = "&Personnel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP1
        '
        Me.DTP1.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "Deb_Pnt", True))
        Me.DTP1.Location = New System.Drawing.Point(94, 136)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(261, 20)
        Me.DTP1.TabIndex = 4
        '
        'TblSocieteBindingSource
        '
        Me.TblSocieteBindingSource.DataMember = "TblSociete"
        Me.TblSocieteBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 21)
        Me.Label6.TabIndex = 768
        Me.Label6.Text = "&Date Début"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 21)
        Me.Label3.TabIndex = 714
        Me.Label3.Text = "&Société"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbCompany
        '
        Me.CmbCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(94, 81)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(261, 21)
        Me.CmbCompany.TabIndex = 1
        Me.CmbCompany.ValueMember = "cod_soc"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 162)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.TabIndex = 769
        Me.Label8.Text = "&Date Fin"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP2
        '
        Me.DTP2.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "Fin_Pnt", True))
        Me.DTP2.Location = New System.Drawing.Point(94, 163)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(261, 20)
        Me.DTP2.TabIndex = 5
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'TblPersonnelTableAdapter
        '
        Me.TblPersonnelTableAdapter.ClearBeforeFill = True
        '
        'TotalityRDB
        '
        Me.TotalityRDB.AutoSize = True
        Me.TotalityRDB.Checked = True
        Me.TotalityRDB.Location = New System.Drawing.Point(269, 193)
        Me.TotalityRDB.Name = "TotalityRDB"
        Me.TotalityRDB.Size = New System.Drawing.Size(60, 17)
        Me.TotalityRDB.TabIndex = 7
        Me.TotalityRDB.TabStop = True
        Me.TotalityRDB.Text = "Totalité"
        Me.TotalityRDB.UseVisualStyleBackColor = True
        '
        'PgtsRDB
        '
        Me.PgtsRDB.AutoSize = True
        Me.PgtsRDB.Location = New System.Drawing.Point(94, 193)
        Me.PgtsRDB.Name = "PgtsRDB"
        Me.PgtsRDB.Size = New System.Drawing.Size(150, 17)
        Me.PgtsRDB.TabIndex = 6
        Me.PgtsRDB.Text = "Avec pointages seulement"
        Me.PgtsRDB.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Green
        Me.CheckBox4.Location = New System.Drawing.Point(229, 270)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox4.TabIndex = 10
        Me.CheckBox4.Text = "Mode séance unique"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TxtMatPers
        '
        Me.TxtMatPers.Location = New System.Drawing.Point(94, 108)
        Me.TxtMatPers.Name = "TxtMatPers"
        Me.TxtMatPers.Size = New System.Drawing.Size(67, 20)
        Me.TxtMatPers.TabIndex = 2
        '
        'FrmFilterReportIndivPnt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(363, 294)
        Me.Controls.Add(Me.TxtMatPers)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.TotalityRDB)
        Me.Controls.Add(Me.PgtsRDB)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTP2)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmbPersonnel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnValider)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFilterReportIndivPnt"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FICHE INDIVIDUELLE DE POINTAGE"
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblPersonnelBindingSource.Sort = "nom_pers asc"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents CmbPersonnel As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents TblPersonnelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPersonnelTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter
    Friend WithEvents TotalityRDB As System.Windows.Forms.RadioButton
    Friend WithEvents PgtsRDB As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtMatPers As System.Windows.Forms.TextBox
End Class
