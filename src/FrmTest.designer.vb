Partial Class FrmTest
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de codes.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim Label5 As System.Windows.Forms.Label
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTest))
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
		DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle()
		DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle()
		DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle()
		Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
		Me.V_PointBrutBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.V_PointBrutTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.V_PointBrutTableAdapter()
		Me.TableAdapterManager = New StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager()
		Me.V_PointBrutDataGridView = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ent1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.srt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ent2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.srt2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.COD_MOTIF = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.COD_SHIFT = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.CheckBox2 = New System.Windows.Forms.CheckBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.BtnService = New System.Windows.Forms.Button()
		Me.CheckBox1 = New System.Windows.Forms.CheckBox()
		Me.CmbDepartement = New System.Windows.Forms.ComboBox()
		Me.TblDepartementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.Label1 = New System.Windows.Forms.Label()
		Me.CmbSortType = New System.Windows.Forms.ComboBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.CmbSort = New System.Windows.Forms.ComboBox()
		Me.CmbCompany = New System.Windows.Forms.ComboBox()
		Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.Label3 = New System.Windows.Forms.Label()
		Me.BtnExit = New System.Windows.Forms.Button()
		Me.BtnSearch = New System.Windows.Forms.Button()
		Me.CheckBox3 = New System.Windows.Forms.CheckBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.CmbPersonnel = New System.Windows.Forms.ComboBox()
		Me.TblPersonnelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.Label21 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.DTP2 = New System.Windows.Forms.DateTimePicker()
		Me.DTP1 = New System.Windows.Forms.DateTimePicker()
		Me.PgtsRDB = New System.Windows.Forms.RadioButton()
		Me.TotalityRDB = New System.Windows.Forms.RadioButton()
		Me.CmdPrint = New System.Windows.Forms.Button()
		Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter()
		Me.TblDepartementsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter()
		Me.TblPersonnelTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter()
		Me.Pnl1 = New System.Windows.Forms.Panel()
		Me.CheckBox4 = New System.Windows.Forms.CheckBox()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
		Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
		Me.ListViewPointages = New System.Windows.Forms.ListView()
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.CmbMinutes = New System.Windows.Forms.ComboBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.CalcCheckBox = New System.Windows.Forms.CheckBox()
		Me.RDBCalcDynamic = New System.Windows.Forms.RadioButton()
		Me.RDBCalcStatic = New System.Windows.Forms.RadioButton()
		Me.HourSuppCheckBox = New System.Windows.Forms.CheckBox()
		Label5 = New System.Windows.Forms.Label()
		CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.V_PointBrutBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.V_PointBrutDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Pnl1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label5
		'
		Label5.AutoSize = True
		Label5.BackColor = System.Drawing.Color.Transparent
		Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label5.ForeColor = System.Drawing.Color.Black
		Label5.Location = New System.Drawing.Point(362, 65)
		Label5.Name = "Label5"
		Label5.Size = New System.Drawing.Size(26, 13)
		Label5.TabIndex = 713
		Label5.Text = "&Tri :"
		Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'EnrollPntDataSet
		'
		Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
		Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'V_PointBrutBindingSource
		'
		Me.V_PointBrutBindingSource.DataMember = "V_PointBrut"
		Me.V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet
		'
		'V_PointBrutTableAdapter
		'
		Me.V_PointBrutTableAdapter.ClearBeforeFill = True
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
		'V_PointBrutDataGridView
		'
		Me.V_PointBrutDataGridView.AllowDrop = True
		Me.V_PointBrutDataGridView.AllowUserToAddRows = False
		Me.V_PointBrutDataGridView.AllowUserToDeleteRows = False
		Me.V_PointBrutDataGridView.AutoGenerateColumns = False
		Me.V_PointBrutDataGridView.BackgroundColor = System.Drawing.Color.White
		Me.V_PointBrutDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.V_PointBrutDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.V_PointBrutDataGridView.ColumnHeadersHeight = 25
		Me.V_PointBrutDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.ent1, Me.srt1, Me.ent2, Me.srt2, Me.COD_MOTIF, Me.COD_SHIFT})
		Me.V_PointBrutDataGridView.DataSource = Me.V_PointBrutBindingSource
		DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
		DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.V_PointBrutDataGridView.DefaultCellStyle = DataGridViewCellStyle10
		Me.V_PointBrutDataGridView.Location = New System.Drawing.Point(6, 183)
		Me.V_PointBrutDataGridView.MultiSelect = False
		Me.V_PointBrutDataGridView.Name = "V_PointBrutDataGridView"
		Me.V_PointBrutDataGridView.ReadOnly = True
		Me.V_PointBrutDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		Me.V_PointBrutDataGridView.RowHeadersWidth = 25
		Me.V_PointBrutDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.V_PointBrutDataGridView.Size = New System.Drawing.Size(904, 335)
		Me.V_PointBrutDataGridView.TabIndex = 1
		'
		'DataGridViewTextBoxColumn1
		'
		Me.DataGridViewTextBoxColumn1.DataPropertyName = "mat_pers"
		DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle11
		Me.DataGridViewTextBoxColumn1.HeaderText = "Mat Pers."
		Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
		Me.DataGridViewTextBoxColumn1.ReadOnly = True
		Me.DataGridViewTextBoxColumn1.ToolTipText = "Matricule Personnel "
		Me.DataGridViewTextBoxColumn1.Width = 60
		'
		'DataGridViewTextBoxColumn2
		'
		Me.DataGridViewTextBoxColumn2.DataPropertyName = "nom_pers"
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
		Me.DataGridViewTextBoxColumn2.HeaderText = "Nom Per."
		Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
		Me.DataGridViewTextBoxColumn2.ReadOnly = True
		Me.DataGridViewTextBoxColumn2.ToolTipText = "Nom Personnel"
		Me.DataGridViewTextBoxColumn2.Width = 150
		'
		'DataGridViewTextBoxColumn3
		'
		Me.DataGridViewTextBoxColumn3.DataPropertyName = "lib_dep"
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
		Me.DataGridViewTextBoxColumn3.HeaderText = "Département"
		Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
		Me.DataGridViewTextBoxColumn3.ReadOnly = True
		Me.DataGridViewTextBoxColumn3.ToolTipText = "Département"
		Me.DataGridViewTextBoxColumn3.Width = 120
		'
		'DataGridViewTextBoxColumn4
		'
		Me.DataGridViewTextBoxColumn4.DataPropertyName = "lib_srv"
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
		Me.DataGridViewTextBoxColumn4.HeaderText = "Service"
		Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
		Me.DataGridViewTextBoxColumn4.ReadOnly = True
		Me.DataGridViewTextBoxColumn4.ToolTipText = "Service"
		Me.DataGridViewTextBoxColumn4.Width = 130
		'
		'DataGridViewTextBoxColumn5
		'
		Me.DataGridViewTextBoxColumn5.DataPropertyName = "jour"
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle5.Format = "ddd d/MM/yyy"
		Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle5
		Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
		Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
		Me.DataGridViewTextBoxColumn5.ReadOnly = True
		Me.DataGridViewTextBoxColumn5.ToolTipText = "Date"
		'
		'ent1
		'
		Me.ent1.DataPropertyName = "ent1"
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.ent1.DefaultCellStyle = DataGridViewCellStyle6
		Me.ent1.HeaderText = "Entrée 1"
		Me.ent1.Name = "ent1"
		Me.ent1.ReadOnly = True
		Me.ent1.ToolTipText = "Entrée 1"
		Me.ent1.Width = 55
		'
		'srt1
		'
		Me.srt1.DataPropertyName = "srt1"
		DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.srt1.DefaultCellStyle = DataGridViewCellStyle7
		Me.srt1.HeaderText = "Sortie 1"
		Me.srt1.Name = "srt1"
		Me.srt1.ReadOnly = True
		Me.srt1.ToolTipText = "Sortie 1"
		Me.srt1.Width = 55
		'
		'ent2
		'
		Me.ent2.DataPropertyName = "ent2"
		DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.ent2.DefaultCellStyle = DataGridViewCellStyle8
		Me.ent2.HeaderText = "Entrée 2"
		Me.ent2.Name = "ent2"
		Me.ent2.ReadOnly = True
		Me.ent2.ToolTipText = "Entrée 2"
		Me.ent2.Width = 55
		'
		'srt2
		'
		Me.srt2.DataPropertyName = "srt2"
		DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.srt2.DefaultCellStyle = DataGridViewCellStyle12
		Me.srt2.HeaderText = "Sortie 2"
		Me.srt2.Name = "srt2"
		Me.srt2.ReadOnly = True
		Me.srt2.ToolTipText = "Sortie 2"
		Me.srt2.Width = 55
		'
		'COD_MOTIF
		'
		Me.COD_MOTIF.DataPropertyName = "COD_MOTIF"
		DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.COD_MOTIF.DefaultCellStyle = DataGridViewCellStyle9
		Me.COD_MOTIF.HeaderText = "Motif"
		Me.COD_MOTIF.Name = "COD_MOTIF"
		Me.COD_MOTIF.ReadOnly = True
		Me.COD_MOTIF.ToolTipText = "Motif"
		Me.COD_MOTIF.Width = 40
		'
		'COD_SHIFT
		'
		Me.COD_SHIFT.DataPropertyName = "COD_SHIFT"
		DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.COD_SHIFT.DefaultCellStyle = DataGridViewCellStyle13
		Me.COD_SHIFT.HeaderText = "Shift"
		Me.COD_SHIFT.Name = "COD_SHIFT"
		Me.COD_SHIFT.ReadOnly = True
		Me.COD_SHIFT.ToolTipText = "Shift"
		Me.COD_SHIFT.Width = 40
		'
		'CheckBox2
		'
		Me.CheckBox2.AutoSize = True
		Me.CheckBox2.Checked = True
		Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBox2.Enabled = False
		Me.CheckBox2.Location = New System.Drawing.Point(290, 65)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.Size = New System.Drawing.Size(61, 17)
		Me.CheckBox2.TabIndex = 721
		Me.CheckBox2.Text = "Totalité"
		Me.CheckBox2.UseVisualStyleBackColor = True
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(6, 65)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(49, 13)
		Me.Label2.TabIndex = 720
		Me.Label2.Text = "&Service :"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'BtnService
		'
		Me.BtnService.Enabled = False
		Me.BtnService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.BtnService.ForeColor = System.Drawing.Color.Black
		Me.BtnService.Location = New System.Drawing.Point(91, 63)
		Me.BtnService.Name = "BtnService"
		Me.BtnService.Size = New System.Drawing.Size(190, 21)
		Me.BtnService.TabIndex = 719
		Me.BtnService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnService.UseVisualStyleBackColor = True
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.Checked = True
		Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBox1.Location = New System.Drawing.Point(290, 38)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
		Me.CheckBox1.TabIndex = 718
		Me.CheckBox1.Text = "Totalité"
		Me.CheckBox1.UseVisualStyleBackColor = True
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
		Me.CmbDepartement.Location = New System.Drawing.Point(91, 36)
		Me.CmbDepartement.Name = "CmbDepartement"
		Me.CmbDepartement.Size = New System.Drawing.Size(190, 21)
		Me.CmbDepartement.TabIndex = 716
		Me.CmbDepartement.ValueMember = "lib_dep"
		'
		'TblDepartementsBindingSource
		'
		Me.TblDepartementsBindingSource.DataMember = "TblDepartements"
		Me.TblDepartementsBindingSource.DataSource = Me.EnrollPntDataSet
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(6, 39)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(77, 13)
		Me.Label1.TabIndex = 717
		Me.Label1.Text = "&Département :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CmbSortType
		'
		Me.CmbSortType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.CmbSortType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbSortType.FormattingEnabled = True
		Me.CmbSortType.Items.AddRange(New Object() {"Ascendant", "Descendant"})
		Me.CmbSortType.Location = New System.Drawing.Point(612, 62)
		Me.CmbSortType.Name = "CmbSortType"
		Me.CmbSortType.Size = New System.Drawing.Size(75, 21)
		Me.CmbSortType.TabIndex = 710
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.LightGray
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.Black
		Me.Label4.Image = My.Resources.Resources.pointages48
		Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label4.Location = New System.Drawing.Point(0, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(1516, 58)
		Me.Label4.TabIndex = 715
		Me.Label4.Text = "RAPPORT DÉTAILLÉ DE POINTAGE"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CmbSort
		'
		Me.CmbSort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.CmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbSort.FormattingEnabled = True
		Me.CmbSort.Items.AddRange(New Object() {"Matricule Personnel", "Nom Personnel", "Département", "Service", "Date"})
		Me.CmbSort.Location = New System.Drawing.Point(447, 62)
		Me.CmbSort.Name = "CmbSort"
		Me.CmbSort.Size = New System.Drawing.Size(159, 21)
		Me.CmbSort.TabIndex = 709
		'
		'CmbCompany
		'
		Me.CmbCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
		Me.CmbCompany.DisplayMember = "Lib_Soc"
		Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbCompany.Enabled = False
		Me.CmbCompany.FormattingEnabled = True
		Me.CmbCompany.Location = New System.Drawing.Point(91, 8)
		Me.CmbCompany.Name = "CmbCompany"
		Me.CmbCompany.Size = New System.Drawing.Size(261, 21)
		Me.CmbCompany.TabIndex = 708
		Me.CmbCompany.ValueMember = "cod_soc"
		'
		'TblSocieteBindingSource
		'
		Me.TblSocieteBindingSource.DataMember = "TblSociete"
		Me.TblSocieteBindingSource.DataSource = Me.EnrollPntDataSet
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(6, 11)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(49, 13)
		Me.Label3.TabIndex = 714
		Me.Label3.Text = "&Société :"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'BtnExit
		'
		Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
		Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.BtnExit.Image = My.Resources.Resources.exit32
		Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BtnExit.Location = New System.Drawing.Point(818, 58)
		Me.BtnExit.Name = "BtnExit"
		Me.BtnExit.Size = New System.Drawing.Size(83, 54)
		Me.BtnExit.TabIndex = 712
		Me.BtnExit.Text = "&Quitter"
		Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BtnExit.UseVisualStyleBackColor = True
		'
		'BtnSearch
		'
		Me.BtnSearch.Cursor = System.Windows.Forms.Cursors.Hand
		Me.BtnSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnSearch.Image = My.Resources.Resources.search32
		Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BtnSearch.Location = New System.Drawing.Point(693, 3)
		Me.BtnSearch.Name = "BtnSearch"
		Me.BtnSearch.Size = New System.Drawing.Size(208, 50)
		Me.BtnSearch.TabIndex = 711
		Me.BtnSearch.Text = "&Recherche"
		Me.BtnSearch.UseVisualStyleBackColor = True
		'
		'CheckBox3
		'
		Me.CheckBox3.AutoSize = True
		Me.CheckBox3.Checked = True
		Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
		Me.CheckBox3.Location = New System.Drawing.Point(290, 92)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.Size = New System.Drawing.Size(61, 17)
		Me.CheckBox3.TabIndex = 756
		Me.CheckBox3.Text = "Totalité"
		Me.CheckBox3.UseVisualStyleBackColor = True
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(6, 93)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(61, 13)
		Me.Label6.TabIndex = 755
		Me.Label6.Text = "&Personnel :"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CmbPersonnel
		'
		Me.CmbPersonnel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.CmbPersonnel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.CmbPersonnel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.CmbPersonnel.DataSource = Me.TblPersonnelBindingSource
		Me.CmbPersonnel.DisplayMember = "nom_pers"
		Me.CmbPersonnel.Enabled = False
		Me.CmbPersonnel.FormattingEnabled = True
		Me.CmbPersonnel.Location = New System.Drawing.Point(91, 90)
		Me.CmbPersonnel.Name = "CmbPersonnel"
		Me.CmbPersonnel.Size = New System.Drawing.Size(190, 21)
		Me.CmbPersonnel.TabIndex = 757
		Me.CmbPersonnel.ValueMember = "mat_pers"
		'
		'TblPersonnelBindingSource
		'
		Me.TblPersonnelBindingSource.DataMember = "TblPersonnel"
		Me.TblPersonnelBindingSource.DataSource = Me.EnrollPntDataSet
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Label21.ForeColor = System.Drawing.Color.Black
		Me.Label21.Location = New System.Drawing.Point(362, 40)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(54, 13)
		Me.Label21.TabIndex = 763
		Me.Label21.Text = "&Date Fin :"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Label9.ForeColor = System.Drawing.Color.Black
		Me.Label9.Location = New System.Drawing.Point(362, 15)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(69, 13)
		Me.Label9.TabIndex = 762
		Me.Label9.Text = "&Date Début :"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'DTP2
		'
		Me.DTP2.Location = New System.Drawing.Point(447, 34)
		Me.DTP2.Name = "DTP2"
		Me.DTP2.Size = New System.Drawing.Size(240, 20)
		Me.DTP2.TabIndex = 759
		'
		'DTP1
		'
		Me.DTP1.Location = New System.Drawing.Point(447, 9)
		Me.DTP1.Name = "DTP1"
		Me.DTP1.Size = New System.Drawing.Size(240, 20)
		Me.DTP1.TabIndex = 758
		'
		'PgtsRDB
		'
		Me.PgtsRDB.AutoSize = True
		Me.PgtsRDB.Location = New System.Drawing.Point(447, 91)
		Me.PgtsRDB.Name = "PgtsRDB"
		Me.PgtsRDB.Size = New System.Drawing.Size(150, 17)
		Me.PgtsRDB.TabIndex = 768
		Me.PgtsRDB.Text = "Avec pointages seulement"
		Me.PgtsRDB.UseVisualStyleBackColor = True
		'
		'TotalityRDB
		'
		Me.TotalityRDB.AutoSize = True
		Me.TotalityRDB.Checked = True
		Me.TotalityRDB.Location = New System.Drawing.Point(622, 91)
		Me.TotalityRDB.Name = "TotalityRDB"
		Me.TotalityRDB.Size = New System.Drawing.Size(60, 17)
		Me.TotalityRDB.TabIndex = 769
		Me.TotalityRDB.TabStop = True
		Me.TotalityRDB.Text = "Totalité"
		Me.TotalityRDB.UseVisualStyleBackColor = True
		'
		'CmdPrint
		'
		Me.CmdPrint.Cursor = System.Windows.Forms.Cursors.Hand
		Me.CmdPrint.Enabled = False
		Me.CmdPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdPrint.Image = My.Resources.Resources.print32
		Me.CmdPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.CmdPrint.Location = New System.Drawing.Point(693, 58)
		Me.CmdPrint.Name = "CmdPrint"
		Me.CmdPrint.Size = New System.Drawing.Size(119, 54)
		Me.CmdPrint.TabIndex = 770
		Me.CmdPrint.Text = "&Imprimer"
		Me.CmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.CmdPrint.UseVisualStyleBackColor = True
		'
		'TblSocieteTableAdapter
		'
		Me.TblSocieteTableAdapter.ClearBeforeFill = True
		'
		'TblDepartementsTableAdapter
		'
		Me.TblDepartementsTableAdapter.ClearBeforeFill = True
		'
		'TblPersonnelTableAdapter
		'
		Me.TblPersonnelTableAdapter.ClearBeforeFill = True
		'
		'Pnl1
		'
		Me.Pnl1.Controls.Add(Me.CmbPersonnel)
		Me.Pnl1.Controls.Add(Me.TotalityRDB)
		Me.Pnl1.Controls.Add(Me.BtnExit)
		Me.Pnl1.Controls.Add(Me.BtnSearch)
		Me.Pnl1.Controls.Add(Me.CmdPrint)
		Me.Pnl1.Controls.Add(Me.PgtsRDB)
		Me.Pnl1.Controls.Add(Me.Label3)
		Me.Pnl1.Controls.Add(Me.Label21)
		Me.Pnl1.Controls.Add(Me.CmbCompany)
		Me.Pnl1.Controls.Add(Me.Label9)
		Me.Pnl1.Controls.Add(Me.CmbSort)
		Me.Pnl1.Controls.Add(Me.DTP2)
		Me.Pnl1.Controls.Add(Label5)
		Me.Pnl1.Controls.Add(Me.DTP1)
		Me.Pnl1.Controls.Add(Me.CmbSortType)
		Me.Pnl1.Controls.Add(Me.CheckBox3)
		Me.Pnl1.Controls.Add(Me.Label1)
		Me.Pnl1.Controls.Add(Me.Label6)
		Me.Pnl1.Controls.Add(Me.CmbDepartement)
		Me.Pnl1.Controls.Add(Me.CheckBox2)
		Me.Pnl1.Controls.Add(Me.CheckBox1)
		Me.Pnl1.Controls.Add(Me.Label2)
		Me.Pnl1.Controls.Add(Me.BtnService)
		Me.Pnl1.Location = New System.Drawing.Point(6, 61)
		Me.Pnl1.Name = "Pnl1"
		Me.Pnl1.Size = New System.Drawing.Size(904, 116)
		Me.Pnl1.TabIndex = 773
		'
		'CheckBox4
		'
		Me.CheckBox4.AutoSize = True
		Me.CheckBox4.Enabled = False
		Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox4.ForeColor = System.Drawing.Color.Green
		Me.CheckBox4.Location = New System.Drawing.Point(784, 523)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.Size = New System.Drawing.Size(126, 17)
		Me.CheckBox4.TabIndex = 771
		Me.CheckBox4.Text = "Mode séance unique"
		Me.CheckBox4.UseVisualStyleBackColor = True
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(910, 12)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 775
		Me.Button1.Text = "Button1"
		Me.Button1.UseVisualStyleBackColor = True
		Me.Button1.Visible = False
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(6, 521)
		Me.ProgressBar1.MarqueeAnimationSpeed = 25
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(772, 20)
		Me.ProgressBar1.TabIndex = 776
		'
		'BackgroundWorker1
		'
		Me.BackgroundWorker1.WorkerSupportsCancellation = True
		'
		'ListViewPointages
		'
		Me.ListViewPointages.BackColor = System.Drawing.Color.White
		Me.ListViewPointages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.ListViewPointages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
		Me.ListViewPointages.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.ListViewPointages.ForeColor = System.Drawing.Color.Black
		Me.ListViewPointages.FullRowSelect = True
		Me.ListViewPointages.GridLines = True
		Me.ListViewPointages.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.ListViewPointages.Location = New System.Drawing.Point(0, 183)
		Me.ListViewPointages.MultiSelect = False
		Me.ListViewPointages.Name = "ListViewPointages"
		Me.ListViewPointages.Size = New System.Drawing.Size(1516, 562)
		Me.ListViewPointages.TabIndex = 777
		Me.ListViewPointages.UseCompatibleStateImageBehavior = False
		Me.ListViewPointages.View = System.Windows.Forms.View.Details
		Me.ListViewPointages.Visible = False
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Mat Pers."
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Nom Personnel"
		Me.ColumnHeader2.Width = 140
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Département"
		Me.ColumnHeader3.Width = 20
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "Service"
		Me.ColumnHeader4.Width = 20
		'
		'ColumnHeader5
		'
		Me.ColumnHeader5.Text = "Date"
		Me.ColumnHeader5.Width = 70
		'
		'ColumnHeader6
		'
		Me.ColumnHeader6.Text = "Ent1"
		'
		'ColumnHeader7
		'
		Me.ColumnHeader7.Text = "Srt1"
		'
		'ColumnHeader8
		'
		Me.ColumnHeader8.Text = "Ent2"
		'
		'ColumnHeader9
		'
		Me.ColumnHeader9.Text = "Srt2"
		'
		'ColumnHeader10
		'
		Me.ColumnHeader10.Text = "Deb Ent"
		'
		'ColumnHeader11
		'
		Me.ColumnHeader11.Text = "Fin Ent"
		'
		'ColumnHeader12
		'
		Me.ColumnHeader12.Text = "Deb Srt"
		'
		'ColumnHeader13
		'
		Me.ColumnHeader13.Text = "Fin Srt"
		'
		'ColumnHeader14
		'
		Me.ColumnHeader14.Text = "Deb Ent 2"
		'
		'ColumnHeader15
		'
		Me.ColumnHeader15.Text = "Fin Ent 2"
		'
		'ColumnHeader16
		'
		Me.ColumnHeader16.Text = "Deb Srt 2"
		'
		'ColumnHeader17
		'
		Me.ColumnHeader17.Text = "Fin Srt 2"
		'
		'ColumnHeader18
		'
		Me.ColumnHeader18.Text = "Dbl.S"
		'
		'ColumnHeader19
		'
		Me.ColumnHeader19.Text = "N.Shift"
		'
		'ColumnHeader20
		'
		Me.ColumnHeader20.Text = "Cod Jour"
		'
		'ColumnHeader21
		'
		Me.ColumnHeader21.Text = "Shift"
		'
		'ColumnHeader22
		'
		Me.ColumnHeader22.Text = "Hours"
		'
		'ColumnHeader23
		'
		Me.ColumnHeader23.Text = "Retard"
		'
		'ColumnHeader24
		'
		Me.ColumnHeader24.Text = "Hrs Supp"
		'
		'ColumnHeader25
		'
		Me.ColumnHeader25.Text = "Tol Rtd"
		'
		'ColumnHeader26
		'
		Me.ColumnHeader26.Text = "ENT1 REAL"
		'
		'ColumnHeader27
		'
		Me.ColumnHeader27.Text = "SRT1 REAL"
		'
		'ColumnHeader28
		'
		Me.ColumnHeader28.Text = "ENT2 REAL"
		'
		'ColumnHeader29
		'
		Me.ColumnHeader29.Text = "SRT2 REAL"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Label8)
		Me.Panel1.Controls.Add(Me.CmbMinutes)
		Me.Panel1.Controls.Add(Me.Label7)
		Me.Panel1.Controls.Add(Me.CalcCheckBox)
		Me.Panel1.Controls.Add(Me.RDBCalcDynamic)
		Me.Panel1.Controls.Add(Me.RDBCalcStatic)
		Me.Panel1.Controls.Add(Me.HourSuppCheckBox)
		Me.Panel1.Location = New System.Drawing.Point(1007, 32)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(209, 145)
		Me.Panel1.TabIndex = 781
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(118, 120)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(44, 13)
		Me.Label8.TabIndex = 783
		Me.Label8.Text = "Minutes"
		'
		'CmbMinutes
		'
		Me.CmbMinutes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbMinutes.FormattingEnabled = True
		Me.CmbMinutes.Items.AddRange(New Object() {"00", "30", "60"})
		Me.CmbMinutes.Location = New System.Drawing.Point(70, 117)
		Me.CmbMinutes.Name = "CmbMinutes"
		Me.CmbMinutes.Size = New System.Drawing.Size(44, 21)
		Me.CmbMinutes.TabIndex = 782
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(5, 120)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(61, 13)
		Me.Label7.TabIndex = 781
		Me.Label7.Text = "À partir de :"
		'
		'CalcCheckBox
		'
		Me.CalcCheckBox.AutoSize = True
		Me.CalcCheckBox.Location = New System.Drawing.Point(8, 8)
		Me.CalcCheckBox.Name = "CalcCheckBox"
		Me.CalcCheckBox.Size = New System.Drawing.Size(110, 17)
		Me.CalcCheckBox.TabIndex = 780
		Me.CalcCheckBox.Text = "Calcul des heures"
		Me.CalcCheckBox.UseVisualStyleBackColor = True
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
		'FrmTest
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.BtnExit
		Me.ClientSize = New System.Drawing.Size(1516, 745)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.ListViewPointages)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.V_PointBrutDataGridView)
		Me.Controls.Add(Me.CheckBox4)
		Me.Controls.Add(Me.Pnl1)
		Me.Controls.Add(Me.Label4)
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmTest"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Rapport détaillé de pointage"
		CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.V_PointBrutBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.V_PointBrutDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TblPersonnelBindingSource.Sort = "nom_pers asc"
		Me.Pnl1.ResumeLayout(False)
		Me.Pnl1.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
