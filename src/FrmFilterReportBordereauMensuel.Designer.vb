<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFilterReportBordereauMensuel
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
        Me.components = New System.ComponentModel.Container()
        Dim Label5 As System.Windows.Forms.Label
        Me.TblDepartementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CmbDepartement = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbSortType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TblDepartementsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter()
        Me.BtnService = New System.Windows.Forms.Button()
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbSort = New System.Windows.Forms.ComboBox()
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnValider = New System.Windows.Forms.Button()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TblPersonnelTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter()
        Me.CmbPersonnel = New System.Windows.Forms.ComboBox()
        Me.TblPersonnelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTP2 = New System.Windows.Forms.DateTimePicker()
        Me.LblCodSoc = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.Black
        Label5.Location = New System.Drawing.Point(9, 297)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(79, 21)
        Label5.TabIndex = 713
        Label5.Text = "&Tri"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TblDepartementsBindingSource
        '
        Me.TblDepartementsBindingSource.DataMember = "TblDepartements"
        Me.TblDepartementsBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(293, 138)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox2.TabIndex = 721
        Me.CheckBox2.Text = "Totalité"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CmbDepartement
        '
        Me.CmbDepartement.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbDepartement.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblDepartementsBindingSource, "cod_dep", True))
        Me.CmbDepartement.DataSource = Me.TblDepartementsBindingSource
        Me.CmbDepartement.DisplayMember = "lib_dep"
        Me.CmbDepartement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDepartement.Enabled = False
        Me.CmbDepartement.FormattingEnabled = True
        Me.CmbDepartement.Location = New System.Drawing.Point(94, 109)
        Me.CmbDepartement.Name = "CmbDepartement"
        Me.CmbDepartement.Size = New System.Drawing.Size(190, 21)
        Me.CmbDepartement.TabIndex = 716
        Me.CmbDepartement.ValueMember = "lib_dep"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 21)
        Me.Label1.TabIndex = 717
        Me.Label1.Text = "&Département"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSortType
        '
        Me.CmbSortType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSortType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSortType.FormattingEnabled = True
        Me.CmbSortType.Items.AddRange(New Object() {"Ascendant", "Descendant"})
        Me.CmbSortType.Location = New System.Drawing.Point(280, 297)
        Me.CmbSortType.Name = "CmbSortType"
        Me.CmbSortType.Size = New System.Drawing.Size(75, 21)
        Me.CmbSortType.TabIndex = 710
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 21)
        Me.Label2.TabIndex = 720
        Me.Label2.Text = "&Service"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TblDepartementsTableAdapter
        '
        Me.TblDepartementsTableAdapter.ClearBeforeFill = True
        '
        'BtnService
        '
        Me.BtnService.Enabled = False
        Me.BtnService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BtnService.ForeColor = System.Drawing.Color.Black
        Me.BtnService.Location = New System.Drawing.Point(94, 136)
        Me.BtnService.Name = "BtnService"
        Me.BtnService.Size = New System.Drawing.Size(190, 21)
        Me.BtnService.TabIndex = 719
        Me.BtnService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnService.UseVisualStyleBackColor = True
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(293, 111)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox1.TabIndex = 718
        Me.CheckBox1.Text = "Totalité"
        Me.CheckBox1.UseVisualStyleBackColor = True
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
        Me.Label4.Text = "BORDEREAU MENSUEL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSort
        '
        Me.CmbSort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSort.FormattingEnabled = True
        Me.CmbSort.Items.AddRange(New Object() {"Matricule Personnel", "Nom Personnel", "Département", "Service", "Date"})
        Me.CmbSort.Location = New System.Drawing.Point(94, 297)
        Me.CmbSort.Name = "CmbSort"
        Me.CmbSort.Size = New System.Drawing.Size(180, 21)
        Me.CmbSort.TabIndex = 709
        '
        'TblSocieteBindingSource
        '
        Me.TblSocieteBindingSource.DataMember = "TblSociete"
        Me.TblSocieteBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = Global.StaffManager.My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(241, 246)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(114, 45)
        Me.BtnExit.TabIndex = 712
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnValider
        '
        Me.BtnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValider.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnValider.Image = Global.StaffManager.My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.Location = New System.Drawing.Point(9, 246)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(226, 45)
        Me.BtnValider.TabIndex = 711
        Me.BtnValider.Text = "&Valider"
        Me.BtnValider.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(293, 165)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox3.TabIndex = 759
        Me.CheckBox3.Text = "Totalité"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'TblPersonnelTableAdapter
        '
        Me.TblPersonnelTableAdapter.ClearBeforeFill = True
        '
        'CmbPersonnel
        '
        Me.CmbPersonnel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbPersonnel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPersonnel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbPersonnel.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblPersonnelBindingSource, "mat_pers", True))
        Me.CmbPersonnel.DataSource = Me.TblPersonnelBindingSource
        Me.CmbPersonnel.DisplayMember = "nom_pers"
        Me.CmbPersonnel.Enabled = False
        Me.CmbPersonnel.FormattingEnabled = True
        Me.CmbPersonnel.Location = New System.Drawing.Point(94, 163)
        Me.CmbPersonnel.Name = "CmbPersonnel"
        Me.CmbPersonnel.Size = New System.Drawing.Size(190, 21)
        Me.CmbPersonnel.TabIndex = 760
        Me.CmbPersonnel.ValueMember = "mat_pers"
        '
        'TblPersonnelBindingSource
        '
        Me.TblPersonnelBindingSource.DataMember = "TblPersonnel"
        Me.TblPersonnelBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 21)
        Me.Label7.TabIndex = 761
        Me.Label7.Text = "&Personnel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP1
        '
        Me.DTP1.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "Deb_Pnt", True))
        Me.DTP1.Location = New System.Drawing.Point(94, 191)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(261, 20)
        Me.DTP1.TabIndex = 764
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 190)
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
        Me.CmbCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(94, 81)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(261, 21)
        Me.CmbCompany.TabIndex = 708
        Me.CmbCompany.ValueMember = "Lib_Soc"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.TabIndex = 769
        Me.Label8.Text = "&Date Fin"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP2
        '
        Me.DTP2.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "Fin_Pnt", True))
        Me.DTP2.Location = New System.Drawing.Point(94, 218)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(261, 20)
        Me.DTP2.TabIndex = 765
        '
        'LblCodSoc
        '
        Me.LblCodSoc.AutoSize = True
        Me.LblCodSoc.BackColor = System.Drawing.Color.LightGray
        Me.LblCodSoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.LblCodSoc.ForeColor = System.Drawing.Color.LightGray
        Me.LblCodSoc.Location = New System.Drawing.Point(21, 47)
        Me.LblCodSoc.Name = "LblCodSoc"
        Me.LblCodSoc.Size = New System.Drawing.Size(58, 13)
        Me.LblCodSoc.TabIndex = 776
        Me.LblCodSoc.Text = "LblCosSoc"
        '
        'FrmFilterReportBordereauMensuel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(363, 328)
        Me.Controls.Add(Me.CmbPersonnel)
        Me.Controls.Add(Me.LblCodSoc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTP2)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CmbDepartement)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbSortType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnService)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbSort)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnValider)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ShowIcon = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFilterReportBordereauMensuel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BORDEREAU MENSUEL"
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblPersonnelBindingSource.Sort = "nom_pers asc"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TblDepartementsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbSortType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TblDepartementsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TblPersonnelTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter
    Friend WithEvents CmbPersonnel As System.Windows.Forms.ComboBox
    Friend WithEvents TblPersonnelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCodSoc As System.Windows.Forms.Label
End Class
