<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpdatePresence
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblDepartementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.V_CALENDARBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.TblDepartementsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
        Me.TblMotifsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblMotifsTableAdapter
        Me.TblShiftTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
        Me.V_CALENDARTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.V_CALENDARTableAdapter
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbCompany = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbDepartement = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnService = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTP1 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.DTP2 = New System.Windows.Forms.DateTimePicker
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.V_CALENDARDataGridView = New System.Windows.Forms.DataGridView
        Me.mat_pers = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nom_pers = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lib_srv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JOUR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cod_jour = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COD_MOTIF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LIB_MOTIF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MotifChanged = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cod_soc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COD_SHIFT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LIB_SHIFT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShiftChanged = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BtnMotif = New System.Windows.Forms.Button
        Me.BtnShift = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.LblCount = New System.Windows.Forms.Label
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V_CALENDARBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V_CALENDARDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Image = My.Resources.Resources.updatepresence32
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(884, 58)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "MISE À JOUR DES PRÉSENCES"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'TblDepartementsBindingSource
        '
        Me.TblDepartementsBindingSource.DataMember = "TblDepartements"
        Me.TblDepartementsBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'V_CALENDARBindingSource
        '
        Me.V_CALENDARBindingSource.DataMember = "V_CALENDAR"
        Me.V_CALENDARBindingSource.DataSource = Me.EnrollPntDataSet
        Me.V_CALENDARBindingSource.Filter = "mat_pers='-1'"
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'TblDepartementsTableAdapter
        '
        Me.TblDepartementsTableAdapter.ClearBeforeFill = True
        '
        'TblMotifsTableAdapter
        '
        Me.TblMotifsTableAdapter.ClearBeforeFill = True
        '
        'TblShiftTableAdapter
        '
        Me.TblShiftTableAdapter.ClearBeforeFill = True
        '
        'V_CALENDARTableAdapter
        '
        Me.V_CALENDARTableAdapter.ClearBeforeFill = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(11, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "&Société :"
        '
        'CmbCompany
        '
        Me.CmbCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(100, 69)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(261, 21)
        Me.CmbCompany.TabIndex = 2
        Me.CmbCompany.ValueMember = "cod_soc"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(11, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "&Département :"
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
        Me.CmbDepartement.Location = New System.Drawing.Point(100, 96)
        Me.CmbDepartement.Name = "CmbDepartement"
        Me.CmbDepartement.Size = New System.Drawing.Size(261, 21)
        Me.CmbDepartement.TabIndex = 4
        Me.CmbDepartement.ValueMember = "cod_dep"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(370, 98)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 17)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "Totalité"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(11, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Se&rvice :"
        '
        'BtnService
        '
        Me.BtnService.Enabled = False
        Me.BtnService.Location = New System.Drawing.Point(100, 122)
        Me.BtnService.Name = "BtnService"
        Me.BtnService.Size = New System.Drawing.Size(261, 23)
        Me.BtnService.TabIndex = 7
        Me.BtnService.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(370, 126)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(64, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Totalité"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(470, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "&Du :"
        '
        'DTP1
        '
        Me.DTP1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP1.Location = New System.Drawing.Point(510, 69)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(110, 21)
        Me.DTP1.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(470, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "&Au :"
        '
        'DTP2
        '
        Me.DTP2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP2.Location = New System.Drawing.Point(510, 96)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(110, 21)
        Me.DTP2.TabIndex = 12
        '
        'BtnSearch
        '
        Me.BtnSearch.Image = My.Resources.Resources.search32
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.Location = New System.Drawing.Point(650, 69)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(130, 48)
        Me.BtnSearch.TabIndex = 13
        Me.BtnSearch.Text = "&Rechercher (F5)"
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'V_CALENDARDataGridView
        '
        Me.V_CALENDARDataGridView.AllowUserToAddRows = False
        Me.V_CALENDARDataGridView.AllowUserToDeleteRows = False
        Me.V_CALENDARDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_CALENDARDataGridView.AutoGenerateColumns = False
        Me.V_CALENDARDataGridView.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.V_CALENDARDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.V_CALENDARDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mat_pers, Me.nom_pers, Me.lib_srv, Me.JOUR, Me.cod_jour, Me.COD_MOTIF, Me.LIB_MOTIF, Me.MotifChanged, Me.cod_soc, Me.COD_SHIFT, Me.LIB_SHIFT, Me.ShiftChanged})
        Me.V_CALENDARDataGridView.DataSource = Me.V_CALENDARBindingSource
        Me.V_CALENDARDataGridView.Location = New System.Drawing.Point(12, 156)
        Me.V_CALENDARDataGridView.Name = "V_CALENDARDataGridView"
        Me.V_CALENDARDataGridView.RowHeadersWidth = 24
        Me.V_CALENDARDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.V_CALENDARDataGridView.Size = New System.Drawing.Size(860, 340)
        Me.V_CALENDARDataGridView.TabIndex = 14
        '
        'mat_pers
        '
        Me.mat_pers.DataPropertyName = "mat_pers"
        Me.mat_pers.HeaderText = "Matricule"
        Me.mat_pers.Name = "mat_pers"
        Me.mat_pers.ReadOnly = True
        Me.mat_pers.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mat_pers.Width = 80
        '
        'nom_pers
        '
        Me.nom_pers.DataPropertyName = "nom_pers"
        Me.nom_pers.HeaderText = "Nom et prénom"
        Me.nom_pers.Name = "nom_pers"
        Me.nom_pers.ReadOnly = True
        Me.nom_pers.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.nom_pers.Width = 190
        '
        'lib_srv
        '
        Me.lib_srv.DataPropertyName = "lib_srv"
        Me.lib_srv.HeaderText = "Service"
        Me.lib_srv.Name = "lib_srv"
        Me.lib_srv.ReadOnly = True
        Me.lib_srv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.lib_srv.Width = 130
        '
        'JOUR
        '
        Me.JOUR.DataPropertyName = "JOUR"
        DataGridViewCellStyle2.Format = "dd/MM/yyyy"
        Me.JOUR.DefaultCellStyle = DataGridViewCellStyle2
        Me.JOUR.HeaderText = "Jour"
        Me.JOUR.Name = "JOUR"
        Me.JOUR.ReadOnly = True
        Me.JOUR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.JOUR.Width = 80
        '
        'cod_jour
        '
        Me.cod_jour.DataPropertyName = "cod_jour"
        Me.cod_jour.HeaderText = "cod_jour"
        Me.cod_jour.Name = "cod_jour"
        Me.cod_jour.ReadOnly = True
        Me.cod_jour.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cod_jour.Visible = False
        '
        'COD_MOTIF
        '
        Me.COD_MOTIF.DataPropertyName = "COD_MOTIF"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.COD_MOTIF.DefaultCellStyle = DataGridViewCellStyle3
        Me.COD_MOTIF.HeaderText = "Motif"
        Me.COD_MOTIF.Name = "COD_MOTIF"
        Me.COD_MOTIF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.COD_MOTIF.Width = 50
        '
        'LIB_MOTIF
        '
        Me.LIB_MOTIF.DataPropertyName = "LIB_MOTIF"
        Me.LIB_MOTIF.HeaderText = "Libellé motif"
        Me.LIB_MOTIF.Name = "LIB_MOTIF"
        Me.LIB_MOTIF.ReadOnly = True
        Me.LIB_MOTIF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LIB_MOTIF.Width = 120
        '
        'MotifChanged
        '
        Me.MotifChanged.HeaderText = "MotifChanged"
        Me.MotifChanged.Name = "MotifChanged"
        Me.MotifChanged.ReadOnly = True
        Me.MotifChanged.Visible = False
        '
        'cod_soc
        '
        Me.cod_soc.DataPropertyName = "cod_soc"
        Me.cod_soc.HeaderText = "cod_soc"
        Me.cod_soc.Name = "cod_soc"
        Me.cod_soc.ReadOnly = True
        Me.cod_soc.Visible = False
        '
        'COD_SHIFT
        '
        Me.COD_SHIFT.DataPropertyName = "COD_SHIFT"
        Me.COD_SHIFT.DefaultCellStyle = DataGridViewCellStyle3
        Me.COD_SHIFT.HeaderText = "Shift"
        Me.COD_SHIFT.Name = "COD_SHIFT"
        Me.COD_SHIFT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.COD_SHIFT.Width = 50
        '
        'LIB_SHIFT
        '
        Me.LIB_SHIFT.DataPropertyName = "LIB_SHIFT"
        Me.LIB_SHIFT.HeaderText = "Libellé shift"
        Me.LIB_SHIFT.Name = "LIB_SHIFT"
        Me.LIB_SHIFT.ReadOnly = True
        Me.LIB_SHIFT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LIB_SHIFT.Width = 120
        '
        'ShiftChanged
        '
        Me.ShiftChanged.HeaderText = "ShiftChanged"
        Me.ShiftChanged.Name = "ShiftChanged"
        Me.ShiftChanged.ReadOnly = True
        Me.ShiftChanged.Visible = False
        '
        'BtnMotif
        '
        Me.BtnMotif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnMotif.Enabled = False
        Me.BtnMotif.Image = My.Resources.Resources.motif32
        Me.BtnMotif.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMotif.Location = New System.Drawing.Point(12, 506)
        Me.BtnMotif.Name = "BtnMotif"
        Me.BtnMotif.Size = New System.Drawing.Size(150, 44)
        Me.BtnMotif.TabIndex = 15
        Me.BtnMotif.Text = "&Motif (tous)"
        Me.BtnMotif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnMotif.UseVisualStyleBackColor = True
        '
        'BtnShift
        '
        Me.BtnShift.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnShift.Enabled = False
        Me.BtnShift.Image = My.Resources.Resources.shift32
        Me.BtnShift.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnShift.Location = New System.Drawing.Point(170, 506)
        Me.BtnShift.Name = "BtnShift"
        Me.BtnShift.Size = New System.Drawing.Size(150, 44)
        Me.BtnShift.TabIndex = 16
        Me.BtnShift.Text = "S&hift (tous)"
        Me.BtnShift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnShift.UseVisualStyleBackColor = True
        '
        'LblCount
        '
        Me.LblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCount.AutoSize = True
        Me.LblCount.Location = New System.Drawing.Point(335, 522)
        Me.LblCount.Name = "LblCount"
        Me.LblCount.Size = New System.Drawing.Size(60, 13)
        Me.LblCount.TabIndex = 17
        Me.LblCount.Text = "0 ligne(s)"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Enabled = False
        Me.BtnSave.Image = My.Resources.Resources.ok32
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(606, 506)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(130, 44)
        Me.BtnSave.TabIndex = 18
        Me.BtnSave.Text = "&Enregistrer"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(742, 506)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(130, 44)
        Me.BtnExit.TabIndex = 19
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmUpdatePresence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.LblCount)
        Me.Controls.Add(Me.BtnShift)
        Me.Controls.Add(Me.BtnMotif)
        Me.Controls.Add(Me.V_CALENDARDataGridView)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.DTP2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTP1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.BtnService)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CmbDepartement)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 500)
        Me.Name = "FrmUpdatePresence"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mise à jour des présences"
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V_CALENDARBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V_CALENDARDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblDepartementsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents V_CALENDARBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents TblDepartementsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
    Friend WithEvents TblMotifsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblMotifsTableAdapter
    Friend WithEvents TblShiftTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
    Friend WithEvents V_CALENDARTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.V_CALENDARTableAdapter
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents V_CALENDARDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents mat_pers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nom_pers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lib_srv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOUR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_jour As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_MOTIF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LIB_MOTIF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotifChanged As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_soc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_SHIFT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LIB_SHIFT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShiftChanged As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnMotif As System.Windows.Forms.Button
    Friend WithEvents BtnShift As System.Windows.Forms.Button
    Friend WithEvents LblCount As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
