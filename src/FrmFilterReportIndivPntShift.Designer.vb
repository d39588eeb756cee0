<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFilterReportIndivPntShift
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFilterReportIndivPntShift))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnValider = New System.Windows.Forms.Button()
        Me.CmbPersonnel = New System.Windows.Forms.ComboBox()
        Me.TblPersonnelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTP2 = New System.Windows.Forms.DateTimePicker()
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter()
        Me.TblPersonnelTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter()
        Me.TotalityRDB = New System.Windows.Forms.RadioButton()
        Me.PgtsRDB = New System.Windows.Forms.RadioButton()
        Me.TxtMatPers = New System.Windows.Forms.TextBox()
        Me.HourSuppCheckBox = New System.Windows.Forms.CheckBox()
        Me.RDBCalcStatic = New System.Windows.Forms.RadioButton()
        Me.RDBCalcDynamic = New System.Windows.Forms.RadioButton()
        Me.Pnl2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbMinutes = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CalcCheckBox = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Pnl1 = New System.Windows.Forms.Panel()
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl2.SuspendLayout()
        Me.Pnl1.SuspendLayout()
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
        Me.BtnExit.Location = New System.Drawing.Point(238, 144)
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
        Me.BtnValider.Location = New System.Drawing.Point(6, 144)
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
        Me.CmbPersonnel.Location = New System.Drawing.Point(164, 32)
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
        Me.Label7.Location = New System.Drawing.Point(6, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 21)
        Me.Label7.TabIndex = 761
        Me.Label7.Text = "&Personnel"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP1
        '
        Me.DTP1.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "Deb_Pnt", True))
        Me.DTP1.Location = New System.Drawing.Point(91, 60)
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
        Me.Label6.Location = New System.Drawing.Point(6, 59)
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
        Me.Label3.Location = New System.Drawing.Point(6, 5)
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
        Me.CmbCompany.Location = New System.Drawing.Point(91, 5)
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
        Me.Label8.Location = New System.Drawing.Point(6, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 21)
        Me.Label8.TabIndex = 769
        Me.Label8.Text = "&Date Fin"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP2
        '
        Me.DTP2.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "Fin_Pnt", True))
        Me.DTP2.Location = New System.Drawing.Point(91, 87)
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
        Me.TotalityRDB.Location = New System.Drawing.Point(266, 117)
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
        Me.PgtsRDB.Location = New System.Drawing.Point(91, 117)
        Me.PgtsRDB.Name = "PgtsRDB"
        Me.PgtsRDB.Size = New System.Drawing.Size(150, 17)
        Me.PgtsRDB.TabIndex = 6
        Me.PgtsRDB.Text = "Avec pointages seulement"
        Me.PgtsRDB.UseVisualStyleBackColor = True
        '
        'TxtMatPers
        '
        Me.TxtMatPers.Location = New System.Drawing.Point(91, 32)
        Me.TxtMatPers.Name = "TxtMatPers"
        Me.TxtMatPers.Size = New System.Drawing.Size(67, 20)
        Me.TxtMatPers.TabIndex = 2
        '
        'HourSuppCheckBox
        '
        Me.HourSuppCheckBox.AutoSize = True
        Me.HourSuppCheckBox.Location = New System.Drawing.Point(8, 92)
        Me.HourSuppCheckBox.Name = "HourSuppCheckBox"
        Me.HourSuppCheckBox.Size = New System.Drawing.Size(139, 17)
        Me.HourSuppCheckBox.TabIndex = 777
        Me.HourSuppCheckBox.Text = "Heures supplémentaires"
        Me.HourSuppCheckBox.UseVisualStyleBackColor = True
        '
        'RDBCalcStatic
        '
        Me.RDBCalcStatic.AutoSize = True
        Me.RDBCalcStatic.Location = New System.Drawing.Point(8, 36)
        Me.RDBCalcStatic.Name = "RDBCalcStatic"
        Me.RDBCalcStatic.Size = New System.Drawing.Size(94, 17)
        Me.RDBCalcStatic.TabIndex = 778
        Me.RDBCalcStatic.TabStop = True
        Me.RDBCalcStatic.Text = "Calcul statique"
        Me.RDBCalcStatic.UseVisualStyleBackColor = True
        '
        'RDBCalcDynamic
        '
        Me.RDBCalcDynamic.AutoSize = True
        Me.RDBCalcDynamic.Location = New System.Drawing.Point(8, 64)
        Me.RDBCalcDynamic.Name = "RDBCalcDynamic"
        Me.RDBCalcDynamic.Size = New System.Drawing.Size(108, 17)
        Me.RDBCalcDynamic.TabIndex = 779
        Me.RDBCalcDynamic.TabStop = True
        Me.RDBCalcDynamic.Text = "Calcul dynamique"
        Me.RDBCalcDynamic.UseVisualStyleBackColor = True
        '
        'Pnl2
        '
        Me.Pnl2.Controls.Add(Me.Label1)
        Me.Pnl2.Controls.Add(Me.CmbMinutes)
        Me.Pnl2.Controls.Add(Me.Label2)
        Me.Pnl2.Controls.Add(Me.CalcCheckBox)
        Me.Pnl2.Controls.Add(Me.RDBCalcDynamic)
        Me.Pnl2.Controls.Add(Me.RDBCalcStatic)
        Me.Pnl2.Controls.Add(Me.HourSuppCheckBox)
        Me.Pnl2.Location = New System.Drawing.Point(1, 269)
        Me.Pnl2.Name = "Pnl2"
        Me.Pnl2.Size = New System.Drawing.Size(354, 143)
        Me.Pnl2.TabIndex = 780
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 789
        Me.Label1.Text = "Minutes"
        '
        'CmbMinutes
        '
        Me.CmbMinutes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMinutes.FormattingEnabled = True
        Me.CmbMinutes.Items.AddRange(New Object() {"00", "30", "60"})
        Me.CmbMinutes.Location = New System.Drawing.Point(70, 117)
        Me.CmbMinutes.Name = "CmbMinutes"
        Me.CmbMinutes.Size = New System.Drawing.Size(44, 21)
        Me.CmbMinutes.TabIndex = 788
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 787
        Me.Label2.Text = "À partir de :"
        '
        'CalcCheckBox
        '
        Me.CalcCheckBox.AutoSize = True
        Me.CalcCheckBox.Location = New System.Drawing.Point(8, 8)
        Me.CalcCheckBox.Name = "CalcCheckBox"
        Me.CalcCheckBox.Size = New System.Drawing.Size(110, 17)
        Me.CalcCheckBox.TabIndex = 782
        Me.CalcCheckBox.Text = "Calcul des heures"
        Me.CalcCheckBox.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 415)
        Me.ProgressBar1.MarqueeAnimationSpeed = 25
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(346, 20)
        Me.ProgressBar1.TabIndex = 788
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Pnl1
        '
        Me.Pnl1.Controls.Add(Me.CmbPersonnel)
        Me.Pnl1.Controls.Add(Me.TxtMatPers)
        Me.Pnl1.Controls.Add(Me.TotalityRDB)
        Me.Pnl1.Controls.Add(Me.PgtsRDB)
        Me.Pnl1.Controls.Add(Me.Label8)
        Me.Pnl1.Controls.Add(Me.Label6)
        Me.Pnl1.Controls.Add(Me.DTP2)
        Me.Pnl1.Controls.Add(Me.DTP1)
        Me.Pnl1.Controls.Add(Me.Label7)
        Me.Pnl1.Controls.Add(Me.CmbCompany)
        Me.Pnl1.Controls.Add(Me.Label3)
        Me.Pnl1.Controls.Add(Me.BtnExit)
        Me.Pnl1.Controls.Add(Me.BtnValider)
        Me.Pnl1.Location = New System.Drawing.Point(3, 76)
        Me.Pnl1.Name = "Pnl1"
        Me.Pnl1.Size = New System.Drawing.Size(357, 191)
        Me.Pnl1.TabIndex = 789
        '
        'FrmFilterReportIndivPntShift
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(363, 438)
        Me.Controls.Add(Me.Pnl1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Pnl2)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFilterReportIndivPntShift"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FICHE INDIVIDUELLE DE POINTAGE"
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblPersonnelBindingSource.Sort = "nom_pers asc"
        Me.Pnl2.ResumeLayout(False)
        Me.Pnl2.PerformLayout()
        Me.Pnl1.ResumeLayout(False)
        Me.Pnl1.PerformLayout()
        Me.ResumeLayout(False)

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
    Friend WithEvents TxtMatPers As System.Windows.Forms.TextBox
    Friend WithEvents HourSuppCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RDBCalcStatic As System.Windows.Forms.RadioButton
    Friend WithEvents RDBCalcDynamic As System.Windows.Forms.RadioButton
    Friend WithEvents Pnl2 As System.Windows.Forms.Panel
    Friend WithEvents CalcCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Pnl1 As System.Windows.Forms.Panel
End Class
