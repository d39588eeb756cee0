<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompany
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
        Dim TinLabel As System.Windows.Forms.Label
        Dim Dataset As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Tel_SocLabel As System.Windows.Forms.Label
        Dim Fax_SocLabel As System.Windows.Forms.Label
        Dim Resp_SocLabel As System.Windows.Forms.Label
        Dim Mail_SocLabel As System.Windows.Forms.Label
        Dim Deb_PntLabel As System.Windows.Forms.Label
        Dim Fin_PntLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCompany))
        Me.TblSocieteBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.PnlHead = New System.Windows.Forms.Panel
        Me.TblSocieteDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Deb_Pnt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fin_Pnt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GBoxRecherche = New System.Windows.Forms.GroupBox
        Me.EndWithRadioButton = New System.Windows.Forms.RadioButton
        Me.ContainsExactRadioButton = New System.Windows.Forms.RadioButton
        Me.ContainsRadioButton = New System.Windows.Forms.RadioButton
        Me.StartWithRadioButton = New System.Windows.Forms.RadioButton
        Me.TxtSearch = New System.Windows.Forms.ComboBox
        Me.LblSearchList = New System.Windows.Forms.Label
        Me.LblSearchBy = New System.Windows.Forms.Label
        Me.CmbSearchBy = New System.Windows.Forms.ComboBox
        Me.TimerAffichage = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TblLogoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Fin_PntLabel1 = New System.Windows.Forms.Label
        Me.Deb_PntLabel1 = New System.Windows.Forms.Label
        Me.Resp_SocLabel1 = New System.Windows.Forms.Label
        Me.Mail_SocLabel1 = New System.Windows.Forms.Label
        Me.Fax_SocLabel1 = New System.Windows.Forms.Label
        Me.Tel_SocLabel1 = New System.Windows.Forms.Label
        Me.TinLabel1 = New System.Windows.Forms.Label
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.TableAdapterManager = New StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
        Me.TblLogoTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblLogoTableAdapter
        Me.LOGOPictureBox = New System.Windows.Forms.PictureBox
        Me.EtiPendu = New System.Windows.Forms.PictureBox
        Me.PicBank = New System.Windows.Forms.PictureBox
        Me.CmdAdd = New System.Windows.Forms.ToolStripButton
        Me.CmdLogo = New System.Windows.Forms.ToolStripButton
        Me.CmdEdit = New System.Windows.Forms.ToolStripButton
        Me.CmdDelete = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.CmdRefresh = New System.Windows.Forms.ToolStripButton
        Me.CmdExit = New System.Windows.Forms.ToolStripButton
        TinLabel = New System.Windows.Forms.Label
        Tel_SocLabel = New System.Windows.Forms.Label
        Fax_SocLabel = New System.Windows.Forms.Label
        Mail_SocLabel = New System.Windows.Forms.Label
        Resp_SocLabel = New System.Windows.Forms.Label
        Deb_PntLabel = New System.Windows.Forms.Label
        Fin_PntLabel = New System.Windows.Forms.Label
        CType(Me.TblSocieteBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TblSocieteBindingNavigator.SuspendLayout()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHead.SuspendLayout()
        CType(Me.TblSocieteDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxRecherche.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TblLogoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.LOGOPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EtiPendu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TinLabel
        '
        TinLabel.AutoSize = True
        TinLabel.BackColor = System.Drawing.Color.Transparent
        TinLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TinLabel.Location = New System.Drawing.Point(16, 30)
        TinLabel.Name = "TinLabel"
        TinLabel.Size = New System.Drawing.Size(32, 13)
        TinLabel.TabIndex = 0
        TinLabel.Text = "&M.F :"
        '
        'Tel_SocLabel
        '
        Tel_SocLabel.AutoSize = True
        Tel_SocLabel.BackColor = System.Drawing.Color.Transparent
        Tel_SocLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tel_SocLabel.Location = New System.Drawing.Point(16, 55)
        Tel_SocLabel.Name = "Tel_SocLabel"
        Tel_SocLabel.Size = New System.Drawing.Size(28, 13)
        Tel_SocLabel.TabIndex = 2
        Tel_SocLabel.Text = "&Tel :"
        '
        'Fax_SocLabel
        '
        Fax_SocLabel.AutoSize = True
        Fax_SocLabel.BackColor = System.Drawing.Color.Transparent
        Fax_SocLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Fax_SocLabel.Location = New System.Drawing.Point(16, 81)
        Fax_SocLabel.Name = "Fax_SocLabel"
        Fax_SocLabel.Size = New System.Drawing.Size(32, 13)
        Fax_SocLabel.TabIndex = 4
        Fax_SocLabel.Text = "&Fax :"
        '
        'Resp_SocLabel
        '
        Resp_SocLabel.AutoSize = True
        Resp_SocLabel.BackColor = System.Drawing.Color.Transparent
        Resp_SocLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Resp_SocLabel.Location = New System.Drawing.Point(16, 130)
        Resp_SocLabel.Name = "Resp_SocLabel"
        Resp_SocLabel.Size = New System.Drawing.Size(75, 13)
        Resp_SocLabel.TabIndex = 8
        Resp_SocLabel.Text = "&Responsable :"
        '
        'Mail_SocLabel
        '
        Mail_SocLabel.AutoSize = True
        Mail_SocLabel.BackColor = System.Drawing.Color.Transparent
        Mail_SocLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Mail_SocLabel.Location = New System.Drawing.Point(16, 105)
        Mail_SocLabel.Name = "Mail_SocLabel"
        Mail_SocLabel.Size = New System.Drawing.Size(42, 13)
        Mail_SocLabel.TabIndex = 6
        Mail_SocLabel.Text = "&E-mail :"
        '
        'Deb_PntLabel
        '
        Deb_PntLabel.AutoSize = True
        Deb_PntLabel.BackColor = System.Drawing.Color.Transparent
        Deb_PntLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Deb_PntLabel.Location = New System.Drawing.Point(16, 155)
        Deb_PntLabel.Name = "Deb_PntLabel"
        Deb_PntLabel.Size = New System.Drawing.Size(62, 13)
        Deb_PntLabel.TabIndex = 12
        Deb_PntLabel.Text = "&Début Pnt :"
        '
        'Fin_PntLabel
        '
        Fin_PntLabel.AutoSize = True
        Fin_PntLabel.BackColor = System.Drawing.Color.Transparent
        Fin_PntLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Fin_PntLabel.Location = New System.Drawing.Point(16, 180)
        Fin_PntLabel.Name = "Fin_PntLabel"
        Fin_PntLabel.Size = New System.Drawing.Size(47, 13)
        Fin_PntLabel.TabIndex = 14
        Fin_PntLabel.Text = "&Fin Pnt :"
        '
        'TblSocieteBindingNavigator
        '
        Me.TblSocieteBindingNavigator.AddNewItem = Nothing
        Me.TblSocieteBindingNavigator.BindingSource = Me.TblSocieteBindingSource
        Me.TblSocieteBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.TblSocieteBindingNavigator.CountItemFormat = "de {0}"
        Me.TblSocieteBindingNavigator.DeleteItem = Nothing
        Me.TblSocieteBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TblSocieteBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdAdd, Me.CmdLogo, Me.CmdEdit, Me.CmdDelete, Me.ToolStripSeparator1, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.CmdRefresh, Me.ToolStripSeparator2, Me.CmdExit})
        Me.TblSocieteBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.TblSocieteBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.TblSocieteBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.TblSocieteBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.TblSocieteBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.TblSocieteBindingNavigator.Name = "TblSocieteBindingNavigator"
        Me.TblSocieteBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.TblSocieteBindingNavigator.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TblSocieteBindingNavigator.Size = New System.Drawing.Size(778, 39)
        Me.TblSocieteBindingNavigator.TabIndex = 676
        Me.TblSocieteBindingNavigator.Text = "BindingNavigator1"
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
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 36)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total d'éléments"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Position actuelle"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'PnlHead
        '
        Me.PnlHead.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PnlHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlHead.Controls.Add(Me.EtiPendu)
        Me.PnlHead.Controls.Add(Me.PicBank)
        Me.PnlHead.Location = New System.Drawing.Point(6, 48)
        Me.PnlHead.Name = "PnlHead"
        Me.PnlHead.Size = New System.Drawing.Size(549, 107)
        Me.PnlHead.TabIndex = 677
        '
        'TblSocieteDataGridView
        '
        Me.TblSocieteDataGridView.AllowUserToAddRows = False
        Me.TblSocieteDataGridView.AllowUserToDeleteRows = False
        Me.TblSocieteDataGridView.AutoGenerateColumns = False
        Me.TblSocieteDataGridView.BackgroundColor = System.Drawing.Color.White
        Me.TblSocieteDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Dataset.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Dataset.BackColor = System.Drawing.SystemColors.Control
        Dataset.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Dataset.ForeColor = System.Drawing.SystemColors.WindowText
        Dataset.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Dataset.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Dataset.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TblSocieteDataGridView.ColumnHeadersDefaultCellStyle = Dataset
        Me.TblSocieteDataGridView.ColumnHeadersHeight = 25
        Me.TblSocieteDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.Deb_Pnt, Me.Fin_Pnt})
        Me.TblSocieteDataGridView.DataSource = Me.TblSocieteBindingSource
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TblSocieteDataGridView.DefaultCellStyle = DataGridViewCellStyle9
        Me.TblSocieteDataGridView.Location = New System.Drawing.Point(6, 160)
        Me.TblSocieteDataGridView.MultiSelect = False
        Me.TblSocieteDataGridView.Name = "TblSocieteDataGridView"
        Me.TblSocieteDataGridView.ReadOnly = True
        Me.TblSocieteDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.TblSocieteDataGridView.RowHeadersWidth = 25
        Me.TblSocieteDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TblSocieteDataGridView.Size = New System.Drawing.Size(765, 175)
        Me.TblSocieteDataGridView.TabIndex = 677
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "cod_soc"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Code"
        Me.DataGridViewTextBoxColumn1.Width = 110
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Lib_Soc"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn2.HeaderText = "Libellé"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Libellé"
        Me.DataGridViewTextBoxColumn2.Width = 270
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Adr_Soc"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn3.HeaderText = "Adresse"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.ToolTipText = "Adresse"
        Me.DataGridViewTextBoxColumn3.Width = 340
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Tin"
        Me.DataGridViewTextBoxColumn5.HeaderText = "M.F"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.ToolTipText = "M.F"
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Tel_Soc"
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn6.HeaderText = "Tel"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.ToolTipText = "Tel"
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Fax_Soc"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Fax"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.ToolTipText = "Fax"
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Mail_Soc"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn8.HeaderText = "E-mail"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.ToolTipText = "E-mail"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Resp_Soc"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Responsable"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.ToolTipText = "Responsable"
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 160
        '
        'Deb_Pnt
        '
        Me.Deb_Pnt.DataPropertyName = "Deb_Pnt"
        Me.Deb_Pnt.HeaderText = "Deb_Pnt"
        Me.Deb_Pnt.Name = "Deb_Pnt"
        Me.Deb_Pnt.ReadOnly = True
        Me.Deb_Pnt.Visible = False
        '
        'Fin_Pnt
        '
        Me.Fin_Pnt.DataPropertyName = "Fin_Pnt"
        Me.Fin_Pnt.HeaderText = "Fin_Pnt"
        Me.Fin_Pnt.Name = "Fin_Pnt"
        Me.Fin_Pnt.ReadOnly = True
        Me.Fin_Pnt.Visible = False
        '
        'GBoxRecherche
        '
        Me.GBoxRecherche.Controls.Add(Me.EndWithRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.ContainsExactRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.ContainsRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.StartWithRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.TxtSearch)
        Me.GBoxRecherche.Controls.Add(Me.LblSearchList)
        Me.GBoxRecherche.Controls.Add(Me.LblSearchBy)
        Me.GBoxRecherche.Controls.Add(Me.CmbSearchBy)
        Me.GBoxRecherche.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxRecherche.Location = New System.Drawing.Point(561, 40)
        Me.GBoxRecherche.Name = "GBoxRecherche"
        Me.GBoxRecherche.Size = New System.Drawing.Size(210, 115)
        Me.GBoxRecherche.TabIndex = 678
        Me.GBoxRecherche.TabStop = False
        Me.GBoxRecherche.Text = "Recherche"
        '
        'EndWithRadioButton
        '
        Me.EndWithRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.EndWithRadioButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.EndWithRadioButton.FlatAppearance.BorderSize = 0
        Me.EndWithRadioButton.ForeColor = System.Drawing.Color.White
        Me.EndWithRadioButton.Location = New System.Drawing.Point(182, 60)
        Me.EndWithRadioButton.Name = "EndWithRadioButton"
        Me.EndWithRadioButton.Size = New System.Drawing.Size(23, 23)
        Me.EndWithRadioButton.TabIndex = 703
        Me.EndWithRadioButton.Text = ">"
        Me.EndWithRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.EndWithRadioButton.UseVisualStyleBackColor = False
        '
        'ContainsExactRadioButton
        '
        Me.ContainsExactRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.ContainsExactRadioButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ContainsExactRadioButton.FlatAppearance.BorderSize = 0
        Me.ContainsExactRadioButton.ForeColor = System.Drawing.Color.White
        Me.ContainsExactRadioButton.Location = New System.Drawing.Point(158, 60)
        Me.ContainsExactRadioButton.Name = "ContainsExactRadioButton"
        Me.ContainsExactRadioButton.Size = New System.Drawing.Size(23, 23)
        Me.ContainsExactRadioButton.TabIndex = 702
        Me.ContainsExactRadioButton.Text = "="
        Me.ContainsExactRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ContainsExactRadioButton.UseVisualStyleBackColor = False
        '
        'ContainsRadioButton
        '
        Me.ContainsRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.ContainsRadioButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ContainsRadioButton.Checked = True
        Me.ContainsRadioButton.FlatAppearance.BorderSize = 0
        Me.ContainsRadioButton.ForeColor = System.Drawing.Color.White
        Me.ContainsRadioButton.Location = New System.Drawing.Point(134, 60)
        Me.ContainsRadioButton.Name = "ContainsRadioButton"
        Me.ContainsRadioButton.Size = New System.Drawing.Size(23, 23)
        Me.ContainsRadioButton.TabIndex = 701
        Me.ContainsRadioButton.TabStop = True
        Me.ContainsRadioButton.Text = "[]"
        Me.ContainsRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ContainsRadioButton.UseVisualStyleBackColor = False
        '
        'StartWithRadioButton
        '
        Me.StartWithRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.StartWithRadioButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.StartWithRadioButton.FlatAppearance.BorderSize = 0
        Me.StartWithRadioButton.ForeColor = System.Drawing.Color.White
        Me.StartWithRadioButton.Location = New System.Drawing.Point(110, 60)
        Me.StartWithRadioButton.Name = "StartWithRadioButton"
        Me.StartWithRadioButton.Size = New System.Drawing.Size(23, 23)
        Me.StartWithRadioButton.TabIndex = 700
        Me.StartWithRadioButton.Text = "<"
        Me.StartWithRadioButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StartWithRadioButton.UseVisualStyleBackColor = False
        '
        'TxtSearch
        '
        Me.TxtSearch.BackColor = System.Drawing.Color.White
        Me.TxtSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.TxtSearch.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtSearch.ForeColor = System.Drawing.Color.Black
        Me.TxtSearch.FormattingEnabled = True
        Me.TxtSearch.Location = New System.Drawing.Point(5, 86)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(200, 22)
        Me.TxtSearch.TabIndex = 696
        '
        'LblSearchList
        '
        Me.LblSearchList.AutoSize = True
        Me.LblSearchList.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LblSearchList.ForeColor = System.Drawing.Color.Black
        Me.LblSearchList.Location = New System.Drawing.Point(6, 67)
        Me.LblSearchList.Name = "LblSearchList"
        Me.LblSearchList.Size = New System.Drawing.Size(63, 14)
        Me.LblSearchList.TabIndex = 74
        Me.LblSearchList.Text = "&Recherche"
        '
        'LblSearchBy
        '
        Me.LblSearchBy.AutoSize = True
        Me.LblSearchBy.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LblSearchBy.ForeColor = System.Drawing.Color.Black
        Me.LblSearchBy.Location = New System.Drawing.Point(6, 17)
        Me.LblSearchBy.Name = "LblSearchBy"
        Me.LblSearchBy.Size = New System.Drawing.Size(84, 14)
        Me.LblSearchBy.TabIndex = 72
        Me.LblSearchBy.Text = "&Recherche par"
        '
        'CmbSearchBy
        '
        Me.CmbSearchBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSearchBy.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbSearchBy.FormattingEnabled = True
        Me.CmbSearchBy.Items.AddRange(New Object() {"Code", "Libellé", "Adresse", "M.F", "Tel", "Fax", "E-mail", "Responsable"})
        Me.CmbSearchBy.Location = New System.Drawing.Point(5, 36)
        Me.CmbSearchBy.MaxDropDownItems = 9
        Me.CmbSearchBy.Name = "CmbSearchBy"
        Me.CmbSearchBy.Size = New System.Drawing.Size(200, 22)
        Me.CmbSearchBy.TabIndex = 15
        '
        'TimerAffichage
        '
        Me.TimerAffichage.Enabled = True
        Me.TimerAffichage.Interval = 35
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LOGOPictureBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox2.Location = New System.Drawing.Point(390, 341)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(381, 259)
        Me.GroupBox2.TabIndex = 679
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Logo"
        '
        'TblLogoBindingSource
        '
        Me.TblLogoBindingSource.DataMember = "TblLogo"
        Me.TblLogoBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Fin_PntLabel)
        Me.GroupBox1.Controls.Add(Me.Fin_PntLabel1)
        Me.GroupBox1.Controls.Add(Deb_PntLabel)
        Me.GroupBox1.Controls.Add(Me.Deb_PntLabel1)
        Me.GroupBox1.Controls.Add(Resp_SocLabel)
        Me.GroupBox1.Controls.Add(Me.Resp_SocLabel1)
        Me.GroupBox1.Controls.Add(Mail_SocLabel)
        Me.GroupBox1.Controls.Add(Me.Mail_SocLabel1)
        Me.GroupBox1.Controls.Add(Fax_SocLabel)
        Me.GroupBox1.Controls.Add(Me.Fax_SocLabel1)
        Me.GroupBox1.Controls.Add(Tel_SocLabel)
        Me.GroupBox1.Controls.Add(Me.Tel_SocLabel1)
        Me.GroupBox1.Controls.Add(TinLabel)
        Me.GroupBox1.Controls.Add(Me.TinLabel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 341)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(378, 259)
        Me.GroupBox1.TabIndex = 680
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informations supplémentaires"
        '
        'Fin_PntLabel1
        '
        Me.Fin_PntLabel1.BackColor = System.Drawing.Color.Transparent
        Me.Fin_PntLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Fin_Pnt", True))
        Me.Fin_PntLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fin_PntLabel1.Location = New System.Drawing.Point(96, 180)
        Me.Fin_PntLabel1.Name = "Fin_PntLabel1"
        Me.Fin_PntLabel1.Size = New System.Drawing.Size(270, 17)
        Me.Fin_PntLabel1.TabIndex = 15
        '
        'Deb_PntLabel1
        '
        Me.Deb_PntLabel1.BackColor = System.Drawing.Color.Transparent
        Me.Deb_PntLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Deb_Pnt", True))
        Me.Deb_PntLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deb_PntLabel1.Location = New System.Drawing.Point(96, 155)
        Me.Deb_PntLabel1.Name = "Deb_PntLabel1"
        Me.Deb_PntLabel1.Size = New System.Drawing.Size(270, 17)
        Me.Deb_PntLabel1.TabIndex = 13
        '
        'Resp_SocLabel1
        '
        Me.Resp_SocLabel1.BackColor = System.Drawing.Color.Transparent
        Me.Resp_SocLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Resp_Soc", True))
        Me.Resp_SocLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Resp_SocLabel1.Location = New System.Drawing.Point(96, 130)
        Me.Resp_SocLabel1.Name = "Resp_SocLabel1"
        Me.Resp_SocLabel1.Size = New System.Drawing.Size(270, 17)
        Me.Resp_SocLabel1.TabIndex = 9
        '
        'Mail_SocLabel1
        '
        Me.Mail_SocLabel1.BackColor = System.Drawing.Color.Transparent
        Me.Mail_SocLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Mail_Soc", True))
        Me.Mail_SocLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mail_SocLabel1.Location = New System.Drawing.Point(96, 105)
        Me.Mail_SocLabel1.Name = "Mail_SocLabel1"
        Me.Mail_SocLabel1.Size = New System.Drawing.Size(270, 17)
        Me.Mail_SocLabel1.TabIndex = 7
        '
        'Fax_SocLabel1
        '
        Me.Fax_SocLabel1.BackColor = System.Drawing.Color.Transparent
        Me.Fax_SocLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Fax_Soc", True))
        Me.Fax_SocLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fax_SocLabel1.Location = New System.Drawing.Point(96, 81)
        Me.Fax_SocLabel1.Name = "Fax_SocLabel1"
        Me.Fax_SocLabel1.Size = New System.Drawing.Size(270, 17)
        Me.Fax_SocLabel1.TabIndex = 5
        '
        'Tel_SocLabel1
        '
        Me.Tel_SocLabel1.BackColor = System.Drawing.Color.Transparent
        Me.Tel_SocLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Tel_Soc", True))
        Me.Tel_SocLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tel_SocLabel1.Location = New System.Drawing.Point(96, 55)
        Me.Tel_SocLabel1.Name = "Tel_SocLabel1"
        Me.Tel_SocLabel1.Size = New System.Drawing.Size(270, 17)
        Me.Tel_SocLabel1.TabIndex = 3
        '
        'TinLabel1
        '
        Me.TinLabel1.BackColor = System.Drawing.Color.Transparent
        Me.TinLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Tin", True))
        Me.TinLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TinLabel1.Location = New System.Drawing.Point(96, 30)
        Me.TinLabel1.Name = "TinLabel1"
        Me.TinLabel1.Size = New System.Drawing.Size(270, 17)
        Me.TinLabel1.TabIndex = 1
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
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
        Me.TableAdapterManager.TblSocieteTableAdapter = Me.TblSocieteTableAdapter
        Me.TableAdapterManager.TblUserTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'TblLogoTableAdapter
        '
        Me.TblLogoTableAdapter.ClearBeforeFill = True
        '
        'LOGOPictureBox
        '
        Me.LOGOPictureBox.BackColor = System.Drawing.Color.White
        Me.LOGOPictureBox.DataBindings.Add(New System.Windows.Forms.Binding("Image", Me.TblLogoBindingSource, "Logo", True))
        Me.LOGOPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LOGOPictureBox.Location = New System.Drawing.Point(3, 17)
        Me.LOGOPictureBox.Name = "LOGOPictureBox"
        Me.LOGOPictureBox.Size = New System.Drawing.Size(375, 239)
        Me.LOGOPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LOGOPictureBox.TabIndex = 1
        Me.LOGOPictureBox.TabStop = False
        '
        'EtiPendu
        '
        Me.EtiPendu.BackColor = System.Drawing.Color.Transparent
        Me.EtiPendu.Cursor = System.Windows.Forms.Cursors.Default
        Me.EtiPendu.Location = New System.Drawing.Point(214, 18)
        Me.EtiPendu.Name = "EtiPendu"
        Me.EtiPendu.Size = New System.Drawing.Size(186, 70)
        Me.EtiPendu.TabIndex = 650
        Me.EtiPendu.TabStop = False
        '
        'PicBank
        '
        Me.PicBank.BackColor = System.Drawing.Color.Transparent
        Me.PicBank.Image = Global.StaffManager.My.Resources.Resources.company96
        Me.PicBank.Location = New System.Drawing.Point(444, 3)
        Me.PicBank.Name = "PicBank"
        Me.PicBank.Size = New System.Drawing.Size(96, 96)
        Me.PicBank.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicBank.TabIndex = 649
        Me.PicBank.TabStop = False
        '
        'CmdAdd
        '
        Me.CmdAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdAdd.Enabled = False
        Me.CmdAdd.Image = Global.StaffManager.My.Resources.Resources.add32
        Me.CmdAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.RightToLeftAutoMirrorImage = True
        Me.CmdAdd.Size = New System.Drawing.Size(36, 36)
        Me.CmdAdd.Text = "Ajouter nouveau"
        '
        'CmdLogo
        '
        Me.CmdLogo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdLogo.Image = Global.StaffManager.My.Resources.Resources.logo32
        Me.CmdLogo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdLogo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdLogo.Name = "CmdLogo"
        Me.CmdLogo.Size = New System.Drawing.Size(36, 36)
        Me.CmdLogo.Text = "Logo"
        '
        'CmdEdit
        '
        Me.CmdEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdEdit.Image = Global.StaffManager.My.Resources.Resources.edit32
        Me.CmdEdit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(36, 36)
        Me.CmdEdit.Text = "Modifier"
        '
        'CmdDelete
        '
        Me.CmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdDelete.Image = Global.StaffManager.My.Resources.Resources.remove32
        Me.CmdDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.RightToLeftAutoMirrorImage = True
        Me.CmdDelete.Size = New System.Drawing.Size(36, 36)
        Me.CmdDelete.Text = "Supprimer"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = Global.StaffManager.My.Resources.Resources.first32
        Me.BindingNavigatorMoveFirstItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMoveFirstItem.Text = "Placer en premier"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = Global.StaffManager.My.Resources.Resources.preview32
        Me.BindingNavigatorMovePreviousItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMovePreviousItem.Text = "Déplacer vers le haut"
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = Global.StaffManager.My.Resources.Resources.next32
        Me.BindingNavigatorMoveNextItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = Global.StaffManager.My.Resources.Resources.last32
        Me.BindingNavigatorMoveLastItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMoveLastItem.Text = "Placer en dernier"
        '
        'CmdRefresh
        '
        Me.CmdRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdRefresh.Image = Global.StaffManager.My.Resources.Resources.refresh32
        Me.CmdRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.Size = New System.Drawing.Size(36, 36)
        Me.CmdRefresh.Text = "Actualiser"
        '
        'CmdExit
        '
        Me.CmdExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdExit.Image = Global.StaffManager.My.Resources.Resources.exit32
        Me.CmdExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(36, 36)
        Me.CmdExit.Text = "Quitter"
        '
        'FrmCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 604)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GBoxRecherche)
        Me.Controls.Add(Me.TblSocieteDataGridView)
        Me.Controls.Add(Me.PnlHead)
        Me.Controls.Add(Me.TblSocieteBindingNavigator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCompany"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Société"
        CType(Me.TblSocieteBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblSocieteBindingNavigator.ResumeLayout(False)
        Me.TblSocieteBindingNavigator.PerformLayout()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHead.ResumeLayout(False)
        Me.PnlHead.PerformLayout()
        CType(Me.TblSocieteDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxRecherche.ResumeLayout(False)
        Me.GBoxRecherche.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TblLogoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.LOGOPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EtiPendu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TblSocieteBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PnlHead As System.Windows.Forms.Panel
    Friend WithEvents EtiPendu As System.Windows.Forms.PictureBox
    Friend WithEvents PicBank As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents TableAdapterManager As StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
    Friend WithEvents TblSocieteDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GBoxRecherche As System.Windows.Forms.GroupBox
    Friend WithEvents EndWithRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ContainsExactRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ContainsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StartWithRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSearch As System.Windows.Forms.ComboBox
    Friend WithEvents LblSearchList As System.Windows.Forms.Label
    Friend WithEvents LblSearchBy As System.Windows.Forms.Label
    Friend WithEvents CmbSearchBy As System.Windows.Forms.ComboBox
    Friend WithEvents TimerAffichage As System.Windows.Forms.Timer
    Friend WithEvents CmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdLogo As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LOGOPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TblLogoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblLogoTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblLogoTableAdapter
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Fin_PntLabel1 As System.Windows.Forms.Label
    Friend WithEvents Deb_PntLabel1 As System.Windows.Forms.Label
    Friend WithEvents Resp_SocLabel1 As System.Windows.Forms.Label
    Friend WithEvents Mail_SocLabel1 As System.Windows.Forms.Label
    Friend WithEvents Fax_SocLabel1 As System.Windows.Forms.Label
    Friend WithEvents Tel_SocLabel1 As System.Windows.Forms.Label
    Friend WithEvents TinLabel1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Deb_Pnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fin_Pnt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
