<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInitialCalendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInitialCalendar))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LVPers = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.NumericUpDown()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PnlLoading = New System.Windows.Forms.Panel()
        Me.PicLoading = New System.Windows.Forms.PictureBox()
        Me.ProgressInsert = New System.Windows.Forms.ProgressBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblPercentInsert = New System.Windows.Forms.Label()
        Me.LblPercentCalendar = New System.Windows.Forms.Label()
        Me.LblProgressInsert = New System.Windows.Forms.Label()
        Me.ProgressCalendar = New System.Windows.Forms.ProgressBar()
        Me.LblProgressCalendar = New System.Windows.Forms.Label()
        Me.LblProgressPers = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnInitial = New System.Windows.Forms.Button()
        Me.BtnCheck = New System.Windows.Forms.Button()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter()
        Me.LblCodSoc = New System.Windows.Forms.Label()
        Me.BtnDeleteCalender = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbMonth = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TxtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLoading.SuspendLayout()
        CType(Me.PicLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LVPers)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(656, 492)
        Me.GroupBox1.TabIndex = 720
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Liste des personnels sans calendrier"
        '
        'LVPers
        '
        Me.LVPers.BackColor = System.Drawing.Color.White
        Me.LVPers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVPers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LVPers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVPers.ForeColor = System.Drawing.Color.Black
        Me.LVPers.FullRowSelect = True
        Me.LVPers.GridLines = True
        Me.LVPers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVPers.Location = New System.Drawing.Point(3, 16)
        Me.LVPers.MultiSelect = False
        Me.LVPers.Name = "LVPers"
        Me.LVPers.Size = New System.Drawing.Size(650, 473)
        Me.LVPers.TabIndex = 12
        Me.LVPers.UseCompatibleStateImageBehavior = False
        Me.LVPers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mat Pers."
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nom Personnel"
        Me.ColumnHeader2.Width = 240
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Service"
        Me.ColumnHeader3.Width = 160
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Jour Repos"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Shift"
        Me.ColumnHeader5.Width = 70
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(164, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 723
        Me.Label22.Text = "&Année :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtYear
        '
        Me.TxtYear.BackColor = System.Drawing.Color.White
        Me.TxtYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtYear.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TxtYear.Location = New System.Drawing.Point(215, 6)
        Me.TxtYear.Maximum = New Decimal(New Integer() {2399, 0, 0, 0})
        Me.TxtYear.Minimum = New Decimal(New Integer() {1987, 0, 0, 0})
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.ReadOnly = True
        Me.TxtYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtYear.Size = New System.Drawing.Size(110, 22)
        Me.TxtYear.TabIndex = 722
        Me.TxtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtYear.Value = New Decimal(New Integer() {2012, 0, 0, 0})
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'PnlLoading
        '
        Me.PnlLoading.BackColor = System.Drawing.Color.White
        Me.PnlLoading.Controls.Add(Me.PicLoading)
        Me.PnlLoading.Controls.Add(Me.ProgressInsert)
        Me.PnlLoading.Controls.Add(Me.Label5)
        Me.PnlLoading.Controls.Add(Me.Label4)
        Me.PnlLoading.Controls.Add(Me.LblPercentInsert)
        Me.PnlLoading.Controls.Add(Me.LblPercentCalendar)
        Me.PnlLoading.Controls.Add(Me.LblProgressInsert)
        Me.PnlLoading.Controls.Add(Me.ProgressCalendar)
        Me.PnlLoading.Controls.Add(Me.LblProgressCalendar)
        Me.PnlLoading.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlLoading.Location = New System.Drawing.Point(0, 0)
        Me.PnlLoading.Name = "PnlLoading"
        Me.PnlLoading.Size = New System.Drawing.Size(680, 532)
        Me.PnlLoading.TabIndex = 725
        Me.PnlLoading.Tag = "680; 532"
        Me.PnlLoading.Visible = False
        '
        'PicLoading
        '
        Me.PicLoading.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicLoading.Location = New System.Drawing.Point(0, 140)
        Me.PicLoading.Name = "PicLoading"
        Me.PicLoading.Size = New System.Drawing.Size(680, 392)
        Me.PicLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLoading.TabIndex = 792
        Me.PicLoading.TabStop = False
        Me.PicLoading.Tag = "680; 392"
        '
        'ProgressInsert
        '
        Me.ProgressInsert.Location = New System.Drawing.Point(156, 92)
        Me.ProgressInsert.Name = "ProgressInsert"
        Me.ProgressInsert.Size = New System.Drawing.Size(467, 30)
        Me.ProgressInsert.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 30)
        Me.Label5.TabIndex = 794
        Me.Label5.Text = "Insertion des données :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(143, 30)
        Me.Label4.TabIndex = 793
        Me.Label4.Text = "Initialisation du calendrier :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPercentInsert
        '
        Me.LblPercentInsert.Location = New System.Drawing.Point(627, 101)
        Me.LblPercentInsert.Name = "LblPercentInsert"
        Me.LblPercentInsert.Size = New System.Drawing.Size(35, 13)
        Me.LblPercentInsert.TabIndex = 791
        Me.LblPercentInsert.Text = "0%"
        Me.LblPercentInsert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPercentCalendar
        '
        Me.LblPercentCalendar.Location = New System.Drawing.Point(627, 45)
        Me.LblPercentCalendar.Name = "LblPercentCalendar"
        Me.LblPercentCalendar.Size = New System.Drawing.Size(35, 13)
        Me.LblPercentCalendar.TabIndex = 790
        Me.LblPercentCalendar.Text = "0%"
        Me.LblPercentCalendar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblProgressInsert
        '
        Me.LblProgressInsert.AutoSize = True
        Me.LblProgressInsert.Location = New System.Drawing.Point(156, 74)
        Me.LblProgressInsert.Name = "LblProgressInsert"
        Me.LblProgressInsert.Size = New System.Drawing.Size(44, 13)
        Me.LblProgressInsert.TabIndex = 789
        Me.LblProgressInsert.Text = "Ligne(s)"
        '
        'ProgressCalendar
        '
        Me.ProgressCalendar.Location = New System.Drawing.Point(156, 37)
        Me.ProgressCalendar.Name = "ProgressCalendar"
        Me.ProgressCalendar.Size = New System.Drawing.Size(467, 30)
        Me.ProgressCalendar.TabIndex = 13
        '
        'LblProgressCalendar
        '
        Me.LblProgressCalendar.AutoSize = True
        Me.LblProgressCalendar.Location = New System.Drawing.Point(156, 19)
        Me.LblProgressCalendar.Name = "LblProgressCalendar"
        Me.LblProgressCalendar.Size = New System.Drawing.Size(65, 13)
        Me.LblProgressCalendar.TabIndex = 788
        Me.LblProgressCalendar.Text = "Personnel(s)"
        '
        'LblProgressPers
        '
        Me.LblProgressPers.AutoSize = True
        Me.LblProgressPers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProgressPers.ForeColor = System.Drawing.Color.Green
        Me.LblProgressPers.Location = New System.Drawing.Point(9, 547)
        Me.LblProgressPers.Name = "LblProgressPers"
        Me.LblProgressPers.Size = New System.Drawing.Size(85, 13)
        Me.LblProgressPers.TabIndex = 789
        Me.LblProgressPers.Text = "Progress Pers"
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.exit16
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(581, 539)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(87, 29)
        Me.BtnExit.TabIndex = 790
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnInitial
        '
        Me.BtnInitial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnInitial.Enabled = False
        Me.BtnInitial.Image = My.Resources.initialcalendar16
        Me.BtnInitial.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnInitial.Location = New System.Drawing.Point(475, 539)
        Me.BtnInitial.Name = "BtnInitial"
        Me.BtnInitial.Size = New System.Drawing.Size(100, 29)
        Me.BtnInitial.TabIndex = 724
        Me.BtnInitial.Text = "&Initialiser"
        Me.ToolTip1.SetToolTip(Me.BtnInitial, "Initialiser le calendrier.")
        Me.BtnInitial.UseVisualStyleBackColor = True
        '
        'BtnCheck
        '
        Me.BtnCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCheck.Image = My.Resources.ok16
        Me.BtnCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCheck.Location = New System.Drawing.Point(369, 539)
        Me.BtnCheck.Name = "BtnCheck"
        Me.BtnCheck.Size = New System.Drawing.Size(100, 29)
        Me.BtnCheck.TabIndex = 721
        Me.BtnCheck.Text = "&Vérifier"
        Me.ToolTip1.SetToolTip(Me.BtnCheck, "Vérifier la liste des personnels sans calendrier.")
        Me.BtnCheck.UseVisualStyleBackColor = True
        '
        'CmbCompany
        '
        Me.CmbCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(407, 6)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(261, 21)
        Me.CmbCompany.TabIndex = 791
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(352, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 792
        Me.Label1.Text = "&Société :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'LblCodSoc
        '
        Me.LblCodSoc.AutoSize = True
        Me.LblCodSoc.BackColor = System.Drawing.SystemColors.Control
        Me.LblCodSoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.LblCodSoc.ForeColor = System.Drawing.SystemColors.Control
        Me.LblCodSoc.Location = New System.Drawing.Point(305, 571)
        Me.LblCodSoc.Name = "LblCodSoc"
        Me.LblCodSoc.Size = New System.Drawing.Size(58, 13)
        Me.LblCodSoc.TabIndex = 795
        Me.LblCodSoc.Text = "LblCosSoc"
        '
        'BtnDeleteCalender
        '
        Me.BtnDeleteCalender.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDeleteCalender.Image = My.Resources.remove16
        Me.BtnDeleteCalender.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDeleteCalender.Location = New System.Drawing.Point(193, 539)
        Me.BtnDeleteCalender.Name = "BtnDeleteCalender"
        Me.BtnDeleteCalender.Size = New System.Drawing.Size(170, 29)
        Me.BtnDeleteCalender.TabIndex = 796
        Me.BtnDeleteCalender.Text = "&Supprimer le calendrier"
        Me.BtnDeleteCalender.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1000
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 797
        Me.Label2.Text = "&Mois :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbMonth
        '
        Me.CmbMonth.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbMonth.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMonth.FormattingEnabled = True
        Me.CmbMonth.Items.AddRange(New Object() {"Janvier", "Février", "Mars", "Avril", "Mai", "Juin", "Juillet", "Août", "Septembre", "Octobre", "Novembre", "Décembre"})
        Me.CmbMonth.Location = New System.Drawing.Point(50, 6)
        Me.CmbMonth.Name = "CmbMonth"
        Me.CmbMonth.Size = New System.Drawing.Size(108, 21)
        Me.CmbMonth.TabIndex = 798
        '
        'FrmInitialCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(680, 575)
        Me.Controls.Add(Me.BtnDeleteCalender)
        Me.Controls.Add(Me.LblCodSoc)
        Me.Controls.Add(Me.PnlLoading)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.LblProgressPers)
        Me.Controls.Add(Me.BtnInitial)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TxtYear)
        Me.Controls.Add(Me.BtnCheck)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmbMonth)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmInitialCalendar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Initialisation calendrier"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TxtYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLoading.ResumeLayout(False)
        Me.PnlLoading.PerformLayout()
        CType(Me.PicLoading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LVPers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnCheck As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnInitial As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PnlLoading As System.Windows.Forms.Panel
    Friend WithEvents ProgressInsert As System.Windows.Forms.ProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PicLoading As System.Windows.Forms.PictureBox
    Friend WithEvents LblPercentInsert As System.Windows.Forms.Label
    Friend WithEvents LblPercentCalendar As System.Windows.Forms.Label
    Friend WithEvents LblProgressInsert As System.Windows.Forms.Label
    Friend WithEvents ProgressCalendar As System.Windows.Forms.ProgressBar
    Friend WithEvents LblProgressCalendar As System.Windows.Forms.Label
    Friend WithEvents LblProgressPers As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents LblCodSoc As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnDeleteCalender As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbMonth As System.Windows.Forms.ComboBox
End Class
