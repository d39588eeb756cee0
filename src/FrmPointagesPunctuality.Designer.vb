<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPointagesPunctuality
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Label5 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPointagesPunctuality))
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.V_PointBrutBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.V_PointBrutTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.V_PointBrutTableAdapter
        Me.TableAdapterManager = New StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
        Me.V_PointBrutDataGridView = New System.Windows.Forms.DataGridView
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnService = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CmbDepartement = New System.Windows.Forms.ComboBox
        Me.TblDepartementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmbSortType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbSort = New System.Windows.Forms.ComboBox
        Me.CmbCompany = New System.Windows.Forms.ComboBox
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbPersonnel = New System.Windows.Forms.ComboBox
        Me.TblPersonnelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.DTP2 = New System.Windows.Forms.DateTimePicker
        Me.DTP1 = New System.Windows.Forms.DateTimePicker
        Me.PgtsRDB = New System.Windows.Forms.RadioButton
        Me.TotalityRDB = New System.Windows.Forms.RadioButton
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.TblDepartementsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
        Me.TblPersonnelTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter
        Me.Pnl1 = New System.Windows.Forms.Panel
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.LblCodSoc = New System.Windows.Forms.Label
        Me.COD_SHIFT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COD_MOTIF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.srt1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ent1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Label5 = New System.Windows.Forms.Label
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V_PointBrutBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V_PointBrutDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl1.SuspendLayout()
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
        Me.V_PointBrutDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.pnt, Me.ent1, Me.srt1, Me.COD_MOTIF, Me.COD_SHIFT})
        Me.V_PointBrutDataGridView.DataSource = Me.V_PointBrutBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.V_PointBrutDataGridView.DefaultCellStyle = DataGridViewCellStyle2
        Me.V_PointBrutDataGridView.Location = New System.Drawing.Point(6, 183)
        Me.V_PointBrutDataGridView.MultiSelect = False
        Me.V_PointBrutDataGridView.Name = "V_PointBrutDataGridView"
        Me.V_PointBrutDataGridView.ReadOnly = True
        Me.V_PointBrutDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.V_PointBrutDataGridView.RowHeadersWidth = 25
        Me.V_PointBrutDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.V_PointBrutDataGridView.Size = New System.Drawing.Size(964, 335)
        Me.V_PointBrutDataGridView.TabIndex = 1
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
        Me.Label4.Image = My.Resources.Resources.ponctuality48
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(976, 58)
        Me.Label4.TabIndex = 715
        Me.Label4.Text = "RAPPORT DÉTAILLÉ DE PONCTUALITÉ"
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
        Me.CmbCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.Enabled = False
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(91, 8)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(261, 21)
        Me.CmbCompany.TabIndex = 708
        Me.CmbCompany.ValueMember = "Lib_Soc"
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
        Me.BtnExit.Location = New System.Drawing.Point(848, 58)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(113, 54)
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
        Me.BtnSearch.Size = New System.Drawing.Size(268, 50)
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
        Me.CmbPersonnel.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblPersonnelBindingSource, "mat_pers", True))
        Me.CmbPersonnel.DataSource = Me.TblPersonnelBindingSource
        Me.CmbPersonnel.DisplayMember = "nom_pers"
        Me.CmbPersonnel.Enabled = False
        Me.CmbPersonnel.FormattingEnabled = True
        Me.CmbPersonnel.Location = New System.Drawing.Point(91, 90)
        Me.CmbPersonnel.Name = "CmbPersonnel"
        Me.CmbPersonnel.Size = New System.Drawing.Size(190, 21)
        Me.CmbPersonnel.TabIndex = 757
        Me.CmbPersonnel.ValueMember = "nom_pers"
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
        Me.CmdPrint.Size = New System.Drawing.Size(149, 54)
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
        Me.Pnl1.Size = New System.Drawing.Size(964, 116)
        Me.Pnl1.TabIndex = 773
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Green
        Me.CheckBox4.Location = New System.Drawing.Point(97, 23)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox4.TabIndex = 771
        Me.CheckBox4.Text = "Mode séance unique"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'LblCodSoc
        '
        Me.LblCodSoc.AutoSize = True
        Me.LblCodSoc.BackColor = System.Drawing.Color.LightGray
        Me.LblCodSoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.LblCodSoc.ForeColor = System.Drawing.Color.LightGray
        Me.LblCodSoc.Location = New System.Drawing.Point(15, 27)
        Me.LblCodSoc.Name = "LblCodSoc"
        Me.LblCodSoc.Size = New System.Drawing.Size(59, 13)
        Me.LblCodSoc.TabIndex = 774
        Me.LblCodSoc.Text = "LblCodSoc"
        '
        'COD_SHIFT
        '
        Me.COD_SHIFT.DataPropertyName = "COD_SHIFT"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.COD_SHIFT.DefaultCellStyle = DataGridViewCellStyle3
        Me.COD_SHIFT.HeaderText = "Shift"
        Me.COD_SHIFT.Name = "COD_SHIFT"
        Me.COD_SHIFT.ReadOnly = True
        Me.COD_SHIFT.ToolTipText = "Shift"
        Me.COD_SHIFT.Width = 40
        '
        'COD_MOTIF
        '
        Me.COD_MOTIF.DataPropertyName = "COD_MOTIF"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.COD_MOTIF.DefaultCellStyle = DataGridViewCellStyle4
        Me.COD_MOTIF.HeaderText = "Motif"
        Me.COD_MOTIF.Name = "COD_MOTIF"
        Me.COD_MOTIF.ReadOnly = True
        Me.COD_MOTIF.ToolTipText = "Motif"
        Me.COD_MOTIF.Width = 40
        '
        'srt1
        '
        Me.srt1.DataPropertyName = "srt1"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.srt1.DefaultCellStyle = DataGridViewCellStyle5
        Me.srt1.HeaderText = "Hrs OFF"
        Me.srt1.Name = "srt1"
        Me.srt1.ReadOnly = True
        Me.srt1.ToolTipText = "Hrs OFF"
        Me.srt1.Width = 55
        '
        'ent1
        '
        Me.ent1.DataPropertyName = "ent1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ent1.DefaultCellStyle = DataGridViewCellStyle6
        Me.ent1.HeaderText = "Hrs ON"
        Me.ent1.Name = "ent1"
        Me.ent1.ReadOnly = True
        Me.ent1.ToolTipText = "Hrs ON"
        Me.ent1.Width = 55
        '
        'pnt
        '
        Me.pnt.DataPropertyName = "point_brut"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnt.DefaultCellStyle = DataGridViewCellStyle7
        Me.pnt.HeaderText = "Pointages"
        Me.pnt.Name = "pnt"
        Me.pnt.ReadOnly = True
        Me.pnt.ToolTipText = "Pointages"
        Me.pnt.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "jour"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "ddd d/MM/yyy"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.ToolTipText = "Date"
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "lib_srv"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn4.HeaderText = "Service"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.ToolTipText = "Service"
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "lib_dep"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn3.HeaderText = "Département"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Département"
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nom_pers"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nom Per."
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Nom Personnel"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "mat_pers"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn1.HeaderText = "Mat Ps."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Matricule Personnel "
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'FrmPointagesPunctuality
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(976, 524)
        Me.Controls.Add(Me.LblCodSoc)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Pnl1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.V_PointBrutDataGridView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPointagesPunctuality"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rapport détaillé de ponctualité"
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V_PointBrutBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V_PointBrutDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblPersonnelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblPersonnelBindingSource.Sort = "nom_pers asc"
        Me.Pnl1.ResumeLayout(False)
        Me.Pnl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents V_PointBrutBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents V_PointBrutTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.V_PointBrutTableAdapter
    Friend WithEvents TableAdapterManager As StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
    Friend WithEvents V_PointBrutDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbSortType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbPersonnel As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PgtsRDB As System.Windows.Forms.RadioButton
    Friend WithEvents TotalityRDB As System.Windows.Forms.RadioButton
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents TblDepartementsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblDepartementsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
    Friend WithEvents TblPersonnelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPersonnelTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblPersonnelTableAdapter
    Friend WithEvents Pnl1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents LblCodSoc As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ent1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents srt1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_MOTIF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_SHIFT As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
