<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPersonnel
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPersonnel))
        Me.V_PERSBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.V_PERSBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.CmdAdd = New System.Windows.Forms.ToolStripButton
        Me.CmdEdit = New System.Windows.Forms.ToolStripButton
        Me.CmdDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CmdUppercase = New System.Windows.Forms.ToolStripDropDownButton
        Me.LePremierCaractèreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalitéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CmdRefresh = New System.Windows.Forms.ToolStripButton
        Me.CmdPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CmdExit = New System.Windows.Forms.ToolStripButton
        Me.V_PERSDEPDataGridView = New System.Windows.Forms.DataGridView
        Me.GBoxRecherche = New System.Windows.Forms.GroupBox
        Me.EndWithRadioButton = New System.Windows.Forms.RadioButton
        Me.ContainsExactRadioButton = New System.Windows.Forms.RadioButton
        Me.ContainsRadioButton = New System.Windows.Forms.RadioButton
        Me.StartWithRadioButton = New System.Windows.Forms.RadioButton
        Me.TxtSearch = New System.Windows.Forms.ComboBox
        Me.LblSearchList = New System.Windows.Forms.Label
        Me.LblSearchBy = New System.Windows.Forms.Label
        Me.CmbSearchBy = New System.Windows.Forms.ComboBox
        Me.PnlHead = New System.Windows.Forms.Panel
        Me.EtiPendu = New System.Windows.Forms.PictureBox
        Me.PicBank = New System.Windows.Forms.PictureBox
        Me.TimerAffichage = New System.Windows.Forms.Timer(Me.components)
        Me.GrpOptions = New System.Windows.Forms.GroupBox
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.CmdDepSrv = New System.Windows.Forms.ToolStripButton
        Me.CmdShift = New System.Windows.Forms.ToolStripButton
        Me.CmdRepos = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.BtnImage = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.V_PERSTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.V_PERSTableAdapter
        Me.TableAdapterManager = New StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mat_pers = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.enroll_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nom_pers = New System.Windows.Forms.DataGridViewButtonColumn
        Me.sexe = New System.Windows.Forms.DataGridViewButtonColumn
        Me.cin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.num_carte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cod_dep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lib_dep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cod_srv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lib_srv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COD_SHIFT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LIB_SHIFT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DAYOFF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cod_prv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lib_prv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pass_prv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.activ_prv = New System.Windows.Forms.DataGridViewButtonColumn
        Me.select_ = New System.Windows.Forms.DataGridViewCheckBoxColumn
        CType(Me.V_PERSBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.V_PERSBindingNavigator.SuspendLayout()
        CType(Me.V_PERSBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V_PERSDEPDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxRecherche.SuspendLayout()
        Me.PnlHead.SuspendLayout()
        CType(Me.EtiPendu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'V_PERSBindingNavigator
        '
        Me.V_PERSBindingNavigator.AddNewItem = Nothing
        Me.V_PERSBindingNavigator.BindingSource = Me.V_PERSBindingSource
        Me.V_PERSBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.V_PERSBindingNavigator.CountItemFormat = "de {0}"
        Me.V_PERSBindingNavigator.DeleteItem = Nothing
        Me.V_PERSBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.V_PERSBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdAdd, Me.CmdEdit, Me.CmdDelete, Me.ToolStripSeparator1, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.CmdUppercase, Me.ToolStripSeparator3, Me.CmdRefresh, Me.CmdPrint, Me.ToolStripSeparator2, Me.CmdExit})
        Me.V_PERSBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.V_PERSBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.V_PERSBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.V_PERSBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.V_PERSBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.V_PERSBindingNavigator.Name = "V_PERSBindingNavigator"
        Me.V_PERSBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.V_PERSBindingNavigator.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.V_PERSBindingNavigator.Size = New System.Drawing.Size(1013, 39)
        Me.V_PERSBindingNavigator.TabIndex = 0
        Me.V_PERSBindingNavigator.Text = "BindingNavigator1"
        '
        'V_PERSBindingSource
        '
        Me.V_PERSBindingSource.DataMember = "V_PERS"
        Me.V_PERSBindingSource.DataSource = Me.EnrollPntDataSet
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
        'CmdAdd
        '
        Me.CmdAdd.Image = My.Resources.Resources.add32
        Me.CmdAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(131, 36)
        Me.CmdAdd.Text = "Ajouter nouveau"
        Me.CmdAdd.ToolTipText = "Ajouter nouveau (Ctrl+A)"
        '
        'CmdEdit
        '
        Me.CmdEdit.Image = My.Resources.Resources.edit32
        Me.CmdEdit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(88, 36)
        Me.CmdEdit.Text = "Modifier"
        Me.CmdEdit.ToolTipText = "Modifier (Ctrl+E)"
        '
        'CmdDelete
        '
        Me.CmdDelete.Image = My.Resources.Resources.remove32
        Me.CmdDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(98, 36)
        Me.CmdDelete.Text = "Supprimer"
        Me.CmdDelete.ToolTipText = "Supprimer (Suppr)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = My.Resources.Resources.first32
        Me.BindingNavigatorMoveFirstItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMoveFirstItem.Text = "Placer en premier"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = My.Resources.Resources.preview32
        Me.BindingNavigatorMovePreviousItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMovePreviousItem.Text = "Déplacer vers le haut"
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
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = My.Resources.Resources.next32
        Me.BindingNavigatorMoveNextItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = My.Resources.Resources.last32
        Me.BindingNavigatorMoveLastItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(36, 36)
        Me.BindingNavigatorMoveLastItem.Text = "Placer en dernier"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'CmdUppercase
        '
        Me.CmdUppercase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdUppercase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LePremierCaractèreToolStripMenuItem, Me.TotalitéToolStripMenuItem})
        Me.CmdUppercase.Image = My.Resources.Resources.uppercase32
        Me.CmdUppercase.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdUppercase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdUppercase.Name = "CmdUppercase"
        Me.CmdUppercase.Size = New System.Drawing.Size(45, 36)
        Me.CmdUppercase.Text = "Majuscule"
        '
        'LePremierCaractèreToolStripMenuItem
        '
        Me.LePremierCaractèreToolStripMenuItem.Name = "LePremierCaractèreToolStripMenuItem"
        Me.LePremierCaractèreToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.LePremierCaractèreToolStripMenuItem.Text = "&Le premier caractère"
        '
        'TotalitéToolStripMenuItem
        '
        Me.TotalitéToolStripMenuItem.Name = "TotalitéToolStripMenuItem"
        Me.TotalitéToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.TotalitéToolStripMenuItem.Text = "&Totalité"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'CmdRefresh
        '
        Me.CmdRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdRefresh.Image = My.Resources.Resources.refresh32
        Me.CmdRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.Size = New System.Drawing.Size(36, 36)
        Me.CmdRefresh.Text = "Actualiser"
        '
        'CmdPrint
        '
        Me.CmdPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdPrint.Image = My.Resources.Resources.print32
        Me.CmdPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(36, 36)
        Me.CmdPrint.Text = "Imprimer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'CmdExit
        '
        Me.CmdExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdExit.Image = My.Resources.Resources.exit32
        Me.CmdExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(36, 36)
        Me.CmdExit.Text = "Quitter"
        '
        'V_PERSDEPDataGridView
        '
        Me.V_PERSDEPDataGridView.AllowUserToAddRows = False
        Me.V_PERSDEPDataGridView.AllowUserToDeleteRows = False
        Me.V_PERSDEPDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_PERSDEPDataGridView.AutoGenerateColumns = False
        Me.V_PERSDEPDataGridView.BackgroundColor = System.Drawing.Color.White
        Me.V_PERSDEPDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.V_PERSDEPDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.V_PERSDEPDataGridView.ColumnHeadersHeight = 25
        Me.V_PERSDEPDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.mat_pers, Me.enroll_id, Me.nom_pers, Me.sexe, Me.cin, Me.num_carte, Me.cod_dep, Me.lib_dep, Me.cod_srv, Me.lib_srv, Me.COD_SHIFT, Me.LIB_SHIFT, Me.DAYOFF, Me.cod_prv, Me.lib_prv, Me.pass_prv, Me.activ_prv, Me.select_})
        Me.V_PERSDEPDataGridView.DataSource = Me.V_PERSBindingSource
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.V_PERSDEPDataGridView.DefaultCellStyle = DataGridViewCellStyle3
        Me.V_PERSDEPDataGridView.Location = New System.Drawing.Point(6, 160)
        Me.V_PERSDEPDataGridView.MultiSelect = False
        Me.V_PERSDEPDataGridView.Name = "V_PERSDEPDataGridView"
        Me.V_PERSDEPDataGridView.ReadOnly = True
        Me.V_PERSDEPDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.V_PERSDEPDataGridView.RowHeadersWidth = 25
        Me.V_PERSDEPDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.V_PERSDEPDataGridView.Size = New System.Drawing.Size(1001, 511)
        Me.V_PERSDEPDataGridView.TabIndex = 1
        '
        'GBoxRecherche
        '
        Me.GBoxRecherche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxRecherche.Controls.Add(Me.EndWithRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.ContainsExactRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.ContainsRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.StartWithRadioButton)
        Me.GBoxRecherche.Controls.Add(Me.TxtSearch)
        Me.GBoxRecherche.Controls.Add(Me.LblSearchList)
        Me.GBoxRecherche.Controls.Add(Me.LblSearchBy)
        Me.GBoxRecherche.Controls.Add(Me.CmbSearchBy)
        Me.GBoxRecherche.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBoxRecherche.Location = New System.Drawing.Point(817, 40)
        Me.GBoxRecherche.Name = "GBoxRecherche"
        Me.GBoxRecherche.Size = New System.Drawing.Size(190, 115)
        Me.GBoxRecherche.TabIndex = 674
        Me.GBoxRecherche.TabStop = False
        Me.GBoxRecherche.Text = "Recherche"
        '
        'EndWithRadioButton
        '
        Me.EndWithRadioButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.EndWithRadioButton.BackColor = System.Drawing.SystemColors.HotTrack
        Me.EndWithRadioButton.FlatAppearance.BorderSize = 0
        Me.EndWithRadioButton.ForeColor = System.Drawing.Color.White
        Me.EndWithRadioButton.Location = New System.Drawing.Point(162, 60)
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
        Me.ContainsExactRadioButton.Location = New System.Drawing.Point(138, 60)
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
        Me.ContainsRadioButton.Location = New System.Drawing.Point(114, 60)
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
        Me.StartWithRadioButton.Location = New System.Drawing.Point(90, 60)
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
        Me.TxtSearch.Size = New System.Drawing.Size(180, 22)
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
        Me.CmbSearchBy.Items.AddRange(New Object() {"Code Société", "Société", "Matricule Personnel", "ID Personnel", "Nom Personnel", "Sexe", "CIN", "N° Carte", "Code Département", "Département", "Code Service", "Service", "Code Shift", "Shift de Travail", "Jour de Repos", "Code Privilège", "Privilège", "Activation"})
        Me.CmbSearchBy.Location = New System.Drawing.Point(5, 36)
        Me.CmbSearchBy.MaxDropDownItems = 17
        Me.CmbSearchBy.Name = "CmbSearchBy"
        Me.CmbSearchBy.Size = New System.Drawing.Size(180, 22)
        Me.CmbSearchBy.TabIndex = 15
        '
        'PnlHead
        '
        Me.PnlHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlHead.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PnlHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlHead.Controls.Add(Me.EtiPendu)
        Me.PnlHead.Controls.Add(Me.PicBank)
        Me.PnlHead.Location = New System.Drawing.Point(6, 48)
        Me.PnlHead.Name = "PnlHead"
        Me.PnlHead.Size = New System.Drawing.Size(362, 107)
        Me.PnlHead.TabIndex = 673
        '
        'EtiPendu
        '
        Me.EtiPendu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EtiPendu.BackColor = System.Drawing.Color.Transparent
        Me.EtiPendu.Cursor = System.Windows.Forms.Cursors.Default
        Me.EtiPendu.Location = New System.Drawing.Point(5, 18)
        Me.EtiPendu.Name = "EtiPendu"
        Me.EtiPendu.Size = New System.Drawing.Size(245, 70)
        Me.EtiPendu.TabIndex = 650
        Me.EtiPendu.TabStop = False
        '
        'PicBank
        '
        Me.PicBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicBank.BackColor = System.Drawing.Color.Transparent
        Me.PicBank.Image = My.Resources.Resources.staff96
        Me.PicBank.Location = New System.Drawing.Point(257, 3)
        Me.PicBank.Name = "PicBank"
        Me.PicBank.Size = New System.Drawing.Size(96, 96)
        Me.PicBank.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicBank.TabIndex = 649
        Me.PicBank.TabStop = False
        '
        'TimerAffichage
        '
        Me.TimerAffichage.Enabled = True
        Me.TimerAffichage.Interval = 35
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpOptions.Controls.Add(Me.BindingNavigator1)
        Me.GrpOptions.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpOptions.Location = New System.Drawing.Point(642, 40)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(170, 115)
        Me.GrpOptions.TabIndex = 704
        Me.GrpOptions.TabStop = False
        Me.GrpOptions.Text = "Options"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BackColor = System.Drawing.Color.Transparent
        Me.BindingNavigator1.CountItem = Nothing
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdDepSrv, Me.CmdShift, Me.CmdRepos})
        Me.BindingNavigator1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.BindingNavigator1.Location = New System.Drawing.Point(3, 18)
        Me.BindingNavigator1.MoveFirstItem = Nothing
        Me.BindingNavigator1.MoveLastItem = Nothing
        Me.BindingNavigator1.MoveNextItem = Nothing
        Me.BindingNavigator1.MovePreviousItem = Nothing
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Nothing
        Me.BindingNavigator1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.BindingNavigator1.Size = New System.Drawing.Size(164, 94)
        Me.BindingNavigator1.TabIndex = 1
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'CmdDepSrv
        '
        Me.CmdDepSrv.AutoToolTip = False
        Me.CmdDepSrv.ForeColor = System.Drawing.Color.Black
        Me.CmdDepSrv.Image = My.Resources.Resources.multiedit16
        Me.CmdDepSrv.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdDepSrv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdDepSrv.Name = "CmdDepSrv"
        Me.CmdDepSrv.Size = New System.Drawing.Size(149, 20)
        Me.CmdDepSrv.Text = "&Département et Service"
        '
        'CmdShift
        '
        Me.CmdShift.AutoToolTip = False
        Me.CmdShift.ForeColor = System.Drawing.Color.Black
        Me.CmdShift.Image = My.Resources.Resources.multiedit16
        Me.CmdShift.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdShift.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdShift.Name = "CmdShift"
        Me.CmdShift.Size = New System.Drawing.Size(103, 20)
        Me.CmdShift.Text = "&Shift de Travail"
        '
        'CmdRepos
        '
        Me.CmdRepos.AutoToolTip = False
        Me.CmdRepos.ForeColor = System.Drawing.Color.Black
        Me.CmdRepos.Image = My.Resources.Resources.multiedit16
        Me.CmdRepos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdRepos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdRepos.Name = "CmdRepos"
        Me.CmdRepos.Size = New System.Drawing.Size(100, 20)
        Me.CmdRepos.Text = "&Jour de Repos"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(492, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(145, 115)
        Me.GroupBox1.TabIndex = 705
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Aide ?"
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 94)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Ctrl+A : Ajouter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+E : Modifier" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Suppr : Supprimer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F1 : Sélectionner" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2 : Recherche par ID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F3 : Recherche par Nom"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnImage
        '
        Me.BtnImage.BackColor = System.Drawing.SystemColors.Control
        Me.BtnImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnImage.DataBindings.Add(New System.Windows.Forms.Binding("BackgroundImage", Me.V_PERSBindingSource, "IMG", True, System.Windows.Forms.DataSourceUpdateMode.Never, Global.StaffManager.My.Resources.anonymous96))
        Me.BtnImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImage.Location = New System.Drawing.Point(3, 18)
        Me.BtnImage.Name = "BtnImage"
        Me.BtnImage.Size = New System.Drawing.Size(109, 94)
        Me.BtnImage.TabIndex = 706
        Me.BtnImage.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.BtnImage)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(372, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(115, 115)
        Me.GroupBox2.TabIndex = 706
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Image"
        '
        'V_PERSTableAdapter
        '
        Me.V_PERSTableAdapter.ClearBeforeFill = True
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
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "cod_soc"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cod S."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Code Société"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Lib_Soc"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.HeaderText = "Société"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Société"
        '
        'mat_pers
        '
        Me.mat_pers.DataPropertyName = "mat_pers"
        Me.mat_pers.HeaderText = "Mat P."
        Me.mat_pers.Name = "mat_pers"
        Me.mat_pers.ReadOnly = True
        Me.mat_pers.ToolTipText = "Matricule Personnel"
        Me.mat_pers.Width = 50
        '
        'enroll_id
        '
        Me.enroll_id.DataPropertyName = "enroll_id"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.enroll_id.DefaultCellStyle = DataGridViewCellStyle5
        Me.enroll_id.HeaderText = "ID P."
        Me.enroll_id.Name = "enroll_id"
        Me.enroll_id.ReadOnly = True
        Me.enroll_id.ToolTipText = "ID Personnel"
        Me.enroll_id.Width = 40
        '
        'nom_pers
        '
        Me.nom_pers.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nom_pers.DataPropertyName = "nom_pers"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.nom_pers.DefaultCellStyle = DataGridViewCellStyle6
        Me.nom_pers.FillWeight = 180.0!
        Me.nom_pers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nom_pers.HeaderText = "Nom Personnel"
        Me.nom_pers.Name = "nom_pers"
        Me.nom_pers.ReadOnly = True
        Me.nom_pers.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nom_pers.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.nom_pers.ToolTipText = "Nom Personnel"
        '
        'sexe
        '
        Me.sexe.DataPropertyName = "sexe"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.sexe.DefaultCellStyle = DataGridViewCellStyle7
        Me.sexe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.sexe.HeaderText = "Sexe"
        Me.sexe.Name = "sexe"
        Me.sexe.ReadOnly = True
        Me.sexe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sexe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.sexe.ToolTipText = "Sexe"
        Me.sexe.Width = 50
        '
        'cin
        '
        Me.cin.DataPropertyName = "cin"
        Me.cin.HeaderText = "Cin"
        Me.cin.Name = "cin"
        Me.cin.ReadOnly = True
        Me.cin.ToolTipText = "Cin"
        Me.cin.Width = 60
        '
        'num_carte
        '
        Me.num_carte.DataPropertyName = "num_carte"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.num_carte.DefaultCellStyle = DataGridViewCellStyle8
        Me.num_carte.HeaderText = "N° Carte"
        Me.num_carte.Name = "num_carte"
        Me.num_carte.ReadOnly = True
        Me.num_carte.ToolTipText = "N° Carte"
        Me.num_carte.Visible = False
        Me.num_carte.Width = 70
        '
        'cod_dep
        '
        Me.cod_dep.DataPropertyName = "cod_dep"
        Me.cod_dep.HeaderText = "Code Départ."
        Me.cod_dep.Name = "cod_dep"
        Me.cod_dep.ReadOnly = True
        Me.cod_dep.ToolTipText = "Code Département"
        Me.cod_dep.Visible = False
        '
        'lib_dep
        '
        Me.lib_dep.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.lib_dep.DataPropertyName = "lib_dep"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lib_dep.DefaultCellStyle = DataGridViewCellStyle9
        Me.lib_dep.HeaderText = "Département"
        Me.lib_dep.Name = "lib_dep"
        Me.lib_dep.ReadOnly = True
        Me.lib_dep.ToolTipText = "Département"
        '
        'cod_srv
        '
        Me.cod_srv.DataPropertyName = "cod_srv"
        Me.cod_srv.HeaderText = "Code Service"
        Me.cod_srv.Name = "cod_srv"
        Me.cod_srv.ReadOnly = True
        Me.cod_srv.ToolTipText = "Code Service"
        Me.cod_srv.Visible = False
        '
        'lib_srv
        '
        Me.lib_srv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.lib_srv.DataPropertyName = "lib_srv"
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lib_srv.DefaultCellStyle = DataGridViewCellStyle10
        Me.lib_srv.HeaderText = "Service"
        Me.lib_srv.Name = "lib_srv"
        Me.lib_srv.ReadOnly = True
        Me.lib_srv.ToolTipText = "Service"
        '
        'COD_SHIFT
        '
        Me.COD_SHIFT.DataPropertyName = "COD_SHIFT"
        Me.COD_SHIFT.HeaderText = "Code Shift"
        Me.COD_SHIFT.Name = "COD_SHIFT"
        Me.COD_SHIFT.ReadOnly = True
        Me.COD_SHIFT.ToolTipText = "Code Shift"
        Me.COD_SHIFT.Visible = False
        '
        'LIB_SHIFT
        '
        Me.LIB_SHIFT.DataPropertyName = "LIB_SHIFT"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LIB_SHIFT.DefaultCellStyle = DataGridViewCellStyle11
        Me.LIB_SHIFT.HeaderText = "Shift"
        Me.LIB_SHIFT.Name = "LIB_SHIFT"
        Me.LIB_SHIFT.ReadOnly = True
        Me.LIB_SHIFT.ToolTipText = "Shift"
        Me.LIB_SHIFT.Width = 70
        '
        'DAYOFF
        '
        Me.DAYOFF.DataPropertyName = "DAYOFF"
        Me.DAYOFF.HeaderText = "Jour Repos"
        Me.DAYOFF.Name = "DAYOFF"
        Me.DAYOFF.ReadOnly = True
        Me.DAYOFF.ToolTipText = "Jour de Repos"
        Me.DAYOFF.Width = 70
        '
        'cod_prv
        '
        Me.cod_prv.DataPropertyName = "cod_prv"
        Me.cod_prv.HeaderText = "Code Privilège"
        Me.cod_prv.Name = "cod_prv"
        Me.cod_prv.ReadOnly = True
        Me.cod_prv.ToolTipText = "Code Privilège"
        Me.cod_prv.Visible = False
        '
        'lib_prv
        '
        Me.lib_prv.DataPropertyName = "lib_prv"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lib_prv.DefaultCellStyle = DataGridViewCellStyle2
        Me.lib_prv.HeaderText = "Privilège"
        Me.lib_prv.Name = "lib_prv"
        Me.lib_prv.ReadOnly = True
        Me.lib_prv.ToolTipText = "Privilège"
        Me.lib_prv.Visible = False
        Me.lib_prv.Width = 60
        '
        'pass_prv
        '
        Me.pass_prv.DataPropertyName = "pass_prv"
        Me.pass_prv.HeaderText = "M.P"
        Me.pass_prv.Name = "pass_prv"
        Me.pass_prv.ReadOnly = True
        Me.pass_prv.ToolTipText = "Mot de Passe"
        Me.pass_prv.Visible = False
        Me.pass_prv.Width = 40
        '
        'activ_prv
        '
        Me.activ_prv.DataPropertyName = "activ_prv"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.activ_prv.DefaultCellStyle = DataGridViewCellStyle12
        Me.activ_prv.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.activ_prv.HeaderText = "Act."
        Me.activ_prv.Name = "activ_prv"
        Me.activ_prv.ReadOnly = True
        Me.activ_prv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.activ_prv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.activ_prv.ToolTipText = "Activation"
        Me.activ_prv.Width = 35
        '
        'select_
        '
        Me.select_.HeaderText = "Sél."
        Me.select_.Name = "select_"
        Me.select_.ReadOnly = True
        Me.select_.ToolTipText = "Sélectionner"
        Me.select_.Width = 30
        '
        'FrmPersonnel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 678)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrpOptions)
        Me.Controls.Add(Me.GBoxRecherche)
        Me.Controls.Add(Me.PnlHead)
        Me.Controls.Add(Me.V_PERSBindingNavigator)
        Me.Controls.Add(Me.V_PERSDEPDataGridView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1029, 717)
        Me.Name = "FrmPersonnel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Personnels"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.V_PERSBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.V_PERSBindingNavigator.ResumeLayout(False)
        Me.V_PERSBindingNavigator.PerformLayout()
        CType(Me.V_PERSBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V_PERSDEPDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxRecherche.ResumeLayout(False)
        Me.GBoxRecherche.PerformLayout()
        Me.PnlHead.ResumeLayout(False)
        Me.PnlHead.PerformLayout()
        CType(Me.EtiPendu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        Me.GrpOptions.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.V_PERSBindingSource.Sort = "mat_pers"
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents V_PERSBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents V_PERSTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.V_PERSTableAdapter
    Friend WithEvents TableAdapterManager As StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
    Friend WithEvents V_PERSBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents V_PERSDEPDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents CmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CmdExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GBoxRecherche As System.Windows.Forms.GroupBox
    Friend WithEvents EndWithRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ContainsExactRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ContainsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StartWithRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSearch As System.Windows.Forms.ComboBox
    Friend WithEvents LblSearchList As System.Windows.Forms.Label
    Friend WithEvents LblSearchBy As System.Windows.Forms.Label
    Friend WithEvents CmbSearchBy As System.Windows.Forms.ComboBox
    Friend WithEvents PnlHead As System.Windows.Forms.Panel
    Friend WithEvents EtiPendu As System.Windows.Forms.PictureBox
    Friend WithEvents PicBank As System.Windows.Forms.PictureBox
    Friend WithEvents TimerAffichage As System.Windows.Forms.Timer
    Friend WithEvents CmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdUppercase As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents LePremierCaractèreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalitéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents CmdDepSrv As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdShift As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdRepos As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnImage As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mat_pers As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents enroll_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nom_pers As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents sexe As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_carte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_dep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lib_dep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_srv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lib_srv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COD_SHIFT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LIB_SHIFT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAYOFF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cod_prv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lib_prv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pass_prv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents activ_prv As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents select_ As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
