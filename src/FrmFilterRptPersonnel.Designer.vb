<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFilterRptPersonnel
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
        Me.components = New System.ComponentModel.Container
        Dim Label5 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFilterRptPersonnel))
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnValider = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbCompany = New System.Windows.Forms.ComboBox
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New EnrollPntDataSet
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbSortType = New System.Windows.Forms.ComboBox
        Me.CmbSort = New System.Windows.Forms.ComboBox
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.CmbDepartement = New System.Windows.Forms.ComboBox
        Me.TblDepartementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.TblDepartementsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.BtnService = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.LblCosSoc = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CmbShift = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Rdb1 = New System.Windows.Forms.RadioButton
        Me.Rdb2 = New System.Windows.Forms.RadioButton
        Me.Rdb3 = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmbRepos = New System.Windows.Forms.ComboBox
        Me.TblShiftBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblShiftTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
        Label5 = New System.Windows.Forms.Label
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblShiftBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.LightSteelBlue
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.Black
        Label5.Location = New System.Drawing.Point(9, 293)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(79, 21)
        Label5.TabIndex = 30
        Label5.Text = "&Tri"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(241, 242)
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
        Me.BtnValider.Location = New System.Drawing.Point(9, 242)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(226, 45)
        Me.BtnValider.TabIndex = 8
        Me.BtnValider.Text = "&Valider"
        Me.BtnValider.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 21)
        Me.Label3.TabIndex = 699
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
        Me.CmbCompany.TabIndex = 2
        Me.CmbCompany.ValueMember = "Lib_Soc"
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
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(346, 63)
        Me.Label4.TabIndex = 701
        Me.Label4.Text = "LISTE DES PERSONNELS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbSortType
        '
        Me.CmbSortType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSortType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSortType.FormattingEnabled = True
        Me.CmbSortType.Items.AddRange(New Object() {"Ascendant", "Descendant"})
        Me.CmbSortType.Location = New System.Drawing.Point(280, 293)
        Me.CmbSortType.Name = "CmbSortType"
        Me.CmbSortType.Size = New System.Drawing.Size(75, 21)
        Me.CmbSortType.TabIndex = 7
        '
        'CmbSort
        '
        Me.CmbSort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSort.FormattingEnabled = True
        Me.CmbSort.Items.AddRange(New Object() {"Code Société", "Société", "Matricule Personnel", "ID Personnel", "Nom Personnel", "Sexe", "CIN", "N° Carte", "Code Département", "Département", "Code Service", "Service"})
        Me.CmbSort.Location = New System.Drawing.Point(94, 293)
        Me.CmbSort.Name = "CmbSort"
        Me.CmbSort.Size = New System.Drawing.Size(180, 21)
        Me.CmbSort.TabIndex = 6
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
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
        Me.CmbDepartement.TabIndex = 702
        Me.CmbDepartement.ValueMember = "lib_dep"
        '
        'TblDepartementsBindingSource
        '
        Me.TblDepartementsBindingSource.DataMember = "TblDepartements"
        Me.TblDepartementsBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 21)
        Me.Label1.TabIndex = 703
        Me.Label1.Text = "&Département"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TblDepartementsTableAdapter
        '
        Me.TblDepartementsTableAdapter.ClearBeforeFill = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(293, 111)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox1.TabIndex = 704
        Me.CheckBox1.Text = "Totalité"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'BtnService
        '
        Me.BtnService.Enabled = False
        Me.BtnService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BtnService.ForeColor = System.Drawing.Color.Black
        Me.BtnService.Location = New System.Drawing.Point(94, 136)
        Me.BtnService.Name = "BtnService"
        Me.BtnService.Size = New System.Drawing.Size(190, 21)
        Me.BtnService.TabIndex = 705
        Me.BtnService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnService.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 21)
        Me.Label2.TabIndex = 706
        Me.Label2.Text = "&Service"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.CheckBox2.TabIndex = 707
        Me.CheckBox2.Text = "Totalité"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'LblCosSoc
        '
        Me.LblCosSoc.AutoSize = True
        Me.LblCosSoc.BackColor = System.Drawing.Color.LightGray
        Me.LblCosSoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.LblCosSoc.ForeColor = System.Drawing.Color.LightGray
        Me.LblCosSoc.Location = New System.Drawing.Point(19, 53)
        Me.LblCosSoc.Name = "LblCosSoc"
        Me.LblCosSoc.Size = New System.Drawing.Size(58, 13)
        Me.LblCosSoc.TabIndex = 708
        Me.LblCosSoc.Text = "LblCosSoc"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(293, 192)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox4.TabIndex = 714
        Me.CheckBox4.Text = "Totalité"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 190)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 21)
        Me.Label6.TabIndex = 713
        Me.Label6.Text = "&Jour Repos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(293, 165)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox3.TabIndex = 711
        Me.CheckBox3.Text = "Totalité"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CmbShift
        '
        Me.CmbShift.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbShift.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblDepartementsBindingSource, "cod_dep", True))
        Me.CmbShift.DataSource = Me.TblShiftBindingSource
        Me.CmbShift.DisplayMember = "LIB_SHIFT"
        Me.CmbShift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbShift.Enabled = False
        Me.CmbShift.FormattingEnabled = True
        Me.CmbShift.Location = New System.Drawing.Point(94, 163)
        Me.CmbShift.Name = "CmbShift"
        Me.CmbShift.Size = New System.Drawing.Size(190, 21)
        Me.CmbShift.TabIndex = 709
        Me.CmbShift.ValueMember = "COD_SHIFT"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 21)
        Me.Label7.TabIndex = 710
        Me.Label7.Text = "&Shift"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rdb1
        '
        Me.Rdb1.AutoSize = True
        Me.Rdb1.Checked = True
        Me.Rdb1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Rdb1.Location = New System.Drawing.Point(94, 219)
        Me.Rdb1.Name = "Rdb1"
        Me.Rdb1.Size = New System.Drawing.Size(61, 17)
        Me.Rdb1.TabIndex = 715
        Me.Rdb1.TabStop = True
        Me.Rdb1.Text = "Totalité"
        Me.Rdb1.UseVisualStyleBackColor = True
        '
        'Rdb2
        '
        Me.Rdb2.AutoSize = True
        Me.Rdb2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Rdb2.Location = New System.Drawing.Point(172, 219)
        Me.Rdb2.Name = "Rdb2"
        Me.Rdb2.Size = New System.Drawing.Size(52, 17)
        Me.Rdb2.TabIndex = 716
        Me.Rdb2.Text = "Actifs"
        Me.Rdb2.UseVisualStyleBackColor = True
        '
        'Rdb3
        '
        Me.Rdb3.AutoSize = True
        Me.Rdb3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Rdb3.Location = New System.Drawing.Point(241, 219)
        Me.Rdb3.Name = "Rdb3"
        Me.Rdb3.Size = New System.Drawing.Size(73, 17)
        Me.Rdb3.TabIndex = 717
        Me.Rdb3.Text = "Non actifs"
        Me.Rdb3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.TabIndex = 718
        Me.Label8.Text = "&Personnels"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbRepos
        '
        Me.CmbRepos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbRepos.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblDepartementsBindingSource, "cod_dep", True))
        Me.CmbRepos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRepos.Enabled = False
        Me.CmbRepos.FormattingEnabled = True
        Me.CmbRepos.Items.AddRange(New Object() {"Dimanche", "Lundi", "Mardi", "Mercredi", "Jeudi", "Vendredi", "Samedi"})
        Me.CmbRepos.Location = New System.Drawing.Point(94, 190)
        Me.CmbRepos.Name = "CmbRepos"
        Me.CmbRepos.Size = New System.Drawing.Size(190, 21)
        Me.CmbRepos.TabIndex = 719
        '
        'TblShiftBindingSource
        '
        Me.TblShiftBindingSource.DataMember = "TblShift"
        Me.TblShiftBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'TblShiftTableAdapter
        '
        Me.TblShiftTableAdapter.ClearBeforeFill = True
        '
        'FrmFilterRptPersonnel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(364, 323)
        Me.Controls.Add(Me.CmbRepos)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Rdb3)
        Me.Controls.Add(Me.Rdb2)
        Me.Controls.Add(Me.Rdb1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CmbShift)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LblCosSoc)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnService)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CmbDepartement)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbSortType)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbSort)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnValider)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFilterRptPersonnel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LISTE DES PERSONNELS"
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblShiftBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbSortType As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents CmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TblDepartementsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblDepartementsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents LblCosSoc As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbShift As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Rdb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdb2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rdb3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbRepos As System.Windows.Forms.ComboBox
    Friend WithEvents TblShiftBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblShiftTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
End Class
