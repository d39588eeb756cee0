<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmShift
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmShift))
        Me.TblShiftBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.TblShiftBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.CmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.CmdEdit = New System.Windows.Forms.ToolStripButton()
        Me.CmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdUppercase = New System.Windows.Forms.ToolStripDropDownButton()
        Me.LePremierCaractèreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalitéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdRefresh = New System.Windows.Forms.ToolStripButton()
        Me.CmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExit = New System.Windows.Forms.ToolStripButton()
        Me.TblShiftDataGridView = New System.Windows.Forms.DataGridView()
        Me.GBoxRecherche = New System.Windows.Forms.GroupBox()
        Me.EndWithRadioButton = New System.Windows.Forms.RadioButton()
        Me.ContainsExactRadioButton = New System.Windows.Forms.RadioButton()
        Me.ContainsRadioButton = New System.Windows.Forms.RadioButton()
        Me.StartWithRadioButton = New System.Windows.Forms.RadioButton()
        Me.TxtSearch = New System.Windows.Forms.ComboBox()
        Me.LblSearchList = New System.Windows.Forms.Label()
        Me.LblSearchBy = New System.Windows.Forms.Label()
        Me.CmbSearchBy = New System.Windows.Forms.ComboBox()
        Me.PnlHead = New System.Windows.Forms.Panel()
        Me.EtiPendu = New System.Windows.Forms.PictureBox()
        Me.PicBank = New System.Windows.Forms.PictureBox()
        Me.TimerAffichage = New System.Windows.Forms.Timer(Me.components)
        Me.TblShiftTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter()
        Me.TableAdapterManager = New StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager()
        Me.CODSHIFTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LIBSHIFTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENT01DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SRT01DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENT02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SRT02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOLRETARDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOLPAUSEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOLSORTIEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEB_ENT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIN_ENT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEB_SRT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIN_SRT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEB_ENT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIN_ENT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEB_SRT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIN_SRT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBL_SEANCE = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NIGHT_SHIFT = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.TblShiftBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TblShiftBindingNavigator.SuspendLayout()
        CType(Me.TblShiftBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblShiftDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxRecherche.SuspendLayout()
        Me.PnlHead.SuspendLayout()
        CType(Me.EtiPendu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TblShiftBindingNavigator
        '
        Me.TblShiftBindingNavigator.AddNewItem = Nothing
        Me.TblShiftBindingNavigator.BindingSource = Me.TblShiftBindingSource
        Me.TblShiftBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.TblShiftBindingNavigator.CountItemFormat = "de {0}"
        Me.TblShiftBindingNavigator.DeleteItem = Nothing
        Me.TblShiftBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TblShiftBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdAdd, Me.CmdEdit, Me.CmdDelete, Me.ToolStripSeparator1, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.CmdUppercase, Me.ToolStripSeparator3, Me.CmdRefresh, Me.CmdPrint, Me.ToolStripSeparator2, Me.CmdExit})
        Me.TblShiftBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.TblShiftBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.TblShiftBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.TblShiftBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.TblShiftBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.TblShiftBindingNavigator.Name = "TblShiftBindingNavigator"
        Me.TblShiftBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.TblShiftBindingNavigator.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TblShiftBindingNavigator.Size = New System.Drawing.Size(976, 39)
        Me.TblShiftBindingNavigator.TabIndex = 0
        Me.TblShiftBindingNavigator.Text = "BindingNavigator1"
        '
        'TblShiftBindingSource
        '
        Me.TblShiftBindingSource.DataMember = "TblShift"
        Me.TblShiftBindingSource.DataSource = Me.EnrollPntDataSet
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
        Me.CmdAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdAdd.Image = Global.StaffManager.My.Resources.Resources.add32
        Me.CmdAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(36, 36)
        Me.CmdAdd.Text = "Ajouter nouveau"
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
        Me.CmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(36, 36)
        Me.CmdDelete.Text = "Supprimer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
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
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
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
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'CmdUppercase
        '
        Me.CmdUppercase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdUppercase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LePremierCaractèreToolStripMenuItem, Me.TotalitéToolStripMenuItem})
        Me.CmdUppercase.Image = Global.StaffManager.My.Resources.Resources.uppercase32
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
        Me.CmdRefresh.Image = Global.StaffManager.My.Resources.Resources.refresh32
        Me.CmdRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.Size = New System.Drawing.Size(36, 36)
        Me.CmdRefresh.Text = "Actualiser"
        '
        'CmdPrint
        '
        Me.CmdPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CmdPrint.Image = Global.StaffManager.My.Resources.Resources.print32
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
        Me.CmdExit.Image = Global.StaffManager.My.Resources.Resources.exit32
        Me.CmdExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(36, 36)
        Me.CmdExit.Text = "Quitter"
        '
        'TblShiftDataGridView
        '
        Me.TblShiftDataGridView.AllowUserToAddRows = False
        Me.TblShiftDataGridView.AllowUserToDeleteRows = False
        Me.TblShiftDataGridView.AutoGenerateColumns = False
        Me.TblShiftDataGridView.BackgroundColor = System.Drawing.Color.White
        Me.TblShiftDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TblShiftDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TblShiftDataGridView.ColumnHeadersHeight = 25
        Me.TblShiftDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODSHIFTDataGridViewTextBoxColumn, Me.LIBSHIFTDataGridViewTextBoxColumn, Me.ENT01DataGridViewTextBoxColumn, Me.SRT01DataGridViewTextBoxColumn, Me.ENT02, Me.SRT02, Me.TOLRETARDDataGridViewTextBoxColumn, Me.TOLPAUSEDataGridViewTextBoxColumn, Me.TOLSORTIEDataGridViewTextBoxColumn, Me.DEB_ENT, Me.FIN_ENT, Me.DEB_SRT, Me.FIN_SRT, Me.DEB_ENT2, Me.FIN_ENT2, Me.DEB_SRT2, Me.FIN_SRT2, Me.DBL_SEANCE, Me.NIGHT_SHIFT})
        Me.TblShiftDataGridView.DataSource = Me.TblShiftBindingSource
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TblShiftDataGridView.DefaultCellStyle = DataGridViewCellStyle27
        Me.TblShiftDataGridView.Location = New System.Drawing.Point(6, 160)
        Me.TblShiftDataGridView.MultiSelect = False
        Me.TblShiftDataGridView.Name = "TblShiftDataGridView"
        Me.TblShiftDataGridView.ReadOnly = True
        Me.TblShiftDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TblShiftDataGridView.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.TblShiftDataGridView.RowHeadersWidth = 25
        Me.TblShiftDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TblShiftDataGridView.Size = New System.Drawing.Size(964, 335)
        Me.TblShiftDataGridView.TabIndex = 1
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
        Me.GBoxRecherche.Location = New System.Drawing.Point(760, 40)
        Me.GBoxRecherche.Name = "GBoxRecherche"
        Me.GBoxRecherche.Size = New System.Drawing.Size(210, 115)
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
        Me.CmbSearchBy.Items.AddRange(New Object() {"Code Shift", "Shift de Travail", "Entrée 1", "Sortie 1", "Entrée 2", "Sortie 2", "Tolérance Retard", "Tolérance Pause", "Tolérance Sortie"})
        Me.CmbSearchBy.Location = New System.Drawing.Point(5, 36)
        Me.CmbSearchBy.Name = "CmbSearchBy"
        Me.CmbSearchBy.Size = New System.Drawing.Size(200, 22)
        Me.CmbSearchBy.TabIndex = 15
        '
        'PnlHead
        '
        Me.PnlHead.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PnlHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlHead.Controls.Add(Me.EtiPendu)
        Me.PnlHead.Controls.Add(Me.PicBank)
        Me.PnlHead.Location = New System.Drawing.Point(6, 48)
        Me.PnlHead.Name = "PnlHead"
        Me.PnlHead.Size = New System.Drawing.Size(752, 107)
        Me.PnlHead.TabIndex = 673
        '
        'EtiPendu
        '
        Me.EtiPendu.BackColor = System.Drawing.Color.Transparent
        Me.EtiPendu.Cursor = System.Windows.Forms.Cursors.Default
        Me.EtiPendu.Location = New System.Drawing.Point(201, 18)
        Me.EtiPendu.Name = "EtiPendu"
        Me.EtiPendu.Size = New System.Drawing.Size(341, 70)
        Me.EtiPendu.TabIndex = 650
        Me.EtiPendu.TabStop = False
        '
        'PicBank
        '
        Me.PicBank.BackColor = System.Drawing.Color.Transparent
        Me.PicBank.Image = Global.StaffManager.My.Resources.Resources.shift96
        Me.PicBank.Location = New System.Drawing.Point(648, 3)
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
        'TblShiftTableAdapter
        '
        Me.TblShiftTableAdapter.ClearBeforeFill = True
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
        'CODSHIFTDataGridViewTextBoxColumn
        '
        Me.CODSHIFTDataGridViewTextBoxColumn.DataPropertyName = "COD_SHIFT"
        Me.CODSHIFTDataGridViewTextBoxColumn.HeaderText = "Code Shift"
        Me.CODSHIFTDataGridViewTextBoxColumn.Name = "CODSHIFTDataGridViewTextBoxColumn"
        Me.CODSHIFTDataGridViewTextBoxColumn.ReadOnly = True
        Me.CODSHIFTDataGridViewTextBoxColumn.ToolTipText = "Code Shift"
        Me.CODSHIFTDataGridViewTextBoxColumn.Width = 70
        '
        'LIBSHIFTDataGridViewTextBoxColumn
        '
        Me.LIBSHIFTDataGridViewTextBoxColumn.DataPropertyName = "LIB_SHIFT"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIBSHIFTDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.LIBSHIFTDataGridViewTextBoxColumn.HeaderText = "Shift de Travail"
        Me.LIBSHIFTDataGridViewTextBoxColumn.Name = "LIBSHIFTDataGridViewTextBoxColumn"
        Me.LIBSHIFTDataGridViewTextBoxColumn.ReadOnly = True
        Me.LIBSHIFTDataGridViewTextBoxColumn.ToolTipText = "Shift de Travail"
        Me.LIBSHIFTDataGridViewTextBoxColumn.Width = 200
        '
        'ENT01DataGridViewTextBoxColumn
        '
        Me.ENT01DataGridViewTextBoxColumn.DataPropertyName = "ENT01"
        Me.ENT01DataGridViewTextBoxColumn.HeaderText = "Entrée 1"
        Me.ENT01DataGridViewTextBoxColumn.Name = "ENT01DataGridViewTextBoxColumn"
        Me.ENT01DataGridViewTextBoxColumn.ReadOnly = True
        Me.ENT01DataGridViewTextBoxColumn.ToolTipText = "Entrée 1"
        Me.ENT01DataGridViewTextBoxColumn.Width = 70
        '
        'SRT01DataGridViewTextBoxColumn
        '
        Me.SRT01DataGridViewTextBoxColumn.DataPropertyName = "SRT01"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SRT01DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.SRT01DataGridViewTextBoxColumn.HeaderText = "Sortie 1"
        Me.SRT01DataGridViewTextBoxColumn.Name = "SRT01DataGridViewTextBoxColumn"
        Me.SRT01DataGridViewTextBoxColumn.ReadOnly = True
        Me.SRT01DataGridViewTextBoxColumn.ToolTipText = "Sortie 1"
        Me.SRT01DataGridViewTextBoxColumn.Width = 70
        '
        'ENT02
        '
        Me.ENT02.DataPropertyName = "ENT02"
        Me.ENT02.HeaderText = "Entrée 2"
        Me.ENT02.Name = "ENT02"
        Me.ENT02.ReadOnly = True
        Me.ENT02.ToolTipText = "Entrée 2"
        Me.ENT02.Width = 70
        '
        'SRT02
        '
        Me.SRT02.DataPropertyName = "SRT02"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SRT02.DefaultCellStyle = DataGridViewCellStyle4
        Me.SRT02.HeaderText = "Sortie 2"
        Me.SRT02.Name = "SRT02"
        Me.SRT02.ReadOnly = True
        Me.SRT02.ToolTipText = "Sortie 2"
        Me.SRT02.Width = 70
        '
        'TOLRETARDDataGridViewTextBoxColumn
        '
        Me.TOLRETARDDataGridViewTextBoxColumn.DataPropertyName = "TOL_RETARD"
        Me.TOLRETARDDataGridViewTextBoxColumn.HeaderText = "Tol. Retard"
        Me.TOLRETARDDataGridViewTextBoxColumn.Name = "TOLRETARDDataGridViewTextBoxColumn"
        Me.TOLRETARDDataGridViewTextBoxColumn.ReadOnly = True
        Me.TOLRETARDDataGridViewTextBoxColumn.ToolTipText = "Tol. Retard"
        Me.TOLRETARDDataGridViewTextBoxColumn.Width = 70
        '
        'TOLPAUSEDataGridViewTextBoxColumn
        '
        Me.TOLPAUSEDataGridViewTextBoxColumn.DataPropertyName = "TOL_PAUSE"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOLPAUSEDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.TOLPAUSEDataGridViewTextBoxColumn.HeaderText = "Tol. Pause"
        Me.TOLPAUSEDataGridViewTextBoxColumn.Name = "TOLPAUSEDataGridViewTextBoxColumn"
        Me.TOLPAUSEDataGridViewTextBoxColumn.ReadOnly = True
        Me.TOLPAUSEDataGridViewTextBoxColumn.ToolTipText = "Tol. Pause"
        Me.TOLPAUSEDataGridViewTextBoxColumn.Width = 70
        '
        'TOLSORTIEDataGridViewTextBoxColumn
        '
        Me.TOLSORTIEDataGridViewTextBoxColumn.DataPropertyName = "TOL_SORTIE"
        Me.TOLSORTIEDataGridViewTextBoxColumn.HeaderText = "Tol. Sortie"
        Me.TOLSORTIEDataGridViewTextBoxColumn.Name = "TOLSORTIEDataGridViewTextBoxColumn"
        Me.TOLSORTIEDataGridViewTextBoxColumn.ReadOnly = True
        Me.TOLSORTIEDataGridViewTextBoxColumn.ToolTipText = "Tol. Sortie"
        Me.TOLSORTIEDataGridViewTextBoxColumn.Width = 70
        '
        'DEB_ENT
        '
        Me.DEB_ENT.DataPropertyName = "DEB_ENT"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DEB_ENT.DefaultCellStyle = DataGridViewCellStyle6
        Me.DEB_ENT.HeaderText = "Déb. Ent"
        Me.DEB_ENT.Name = "DEB_ENT"
        Me.DEB_ENT.ReadOnly = True
        Me.DEB_ENT.ToolTipText = "Déb. Ent"
        Me.DEB_ENT.Visible = False
        Me.DEB_ENT.Width = 70
        '
        'FIN_ENT
        '
        Me.FIN_ENT.DataPropertyName = "FIN_ENT"
        Me.FIN_ENT.HeaderText = "Fin. Ent"
        Me.FIN_ENT.Name = "FIN_ENT"
        Me.FIN_ENT.ReadOnly = True
        Me.FIN_ENT.ToolTipText = "Fin. Ent"
        Me.FIN_ENT.Visible = False
        Me.FIN_ENT.Width = 70
        '
        'DEB_SRT
        '
        Me.DEB_SRT.DataPropertyName = "DEB_SRT"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DEB_SRT.DefaultCellStyle = DataGridViewCellStyle7
        Me.DEB_SRT.HeaderText = "Déb. Srt"
        Me.DEB_SRT.Name = "DEB_SRT"
        Me.DEB_SRT.ReadOnly = True
        Me.DEB_SRT.ToolTipText = "Déb. Srt"
        Me.DEB_SRT.Visible = False
        Me.DEB_SRT.Width = 70
        '
        'FIN_SRT
        '
        Me.FIN_SRT.DataPropertyName = "FIN_SRT"
        Me.FIN_SRT.HeaderText = "Fin. Srt"
        Me.FIN_SRT.Name = "FIN_SRT"
        Me.FIN_SRT.ReadOnly = True
        Me.FIN_SRT.ToolTipText = "Fin. Srt"
        Me.FIN_SRT.Visible = False
        Me.FIN_SRT.Width = 70
        '
        'DEB_ENT2
        '
        Me.DEB_ENT2.DataPropertyName = "DEB_ENT2"
        Me.DEB_ENT2.HeaderText = "Déb. Ent 2"
        Me.DEB_ENT2.Name = "DEB_ENT2"
        Me.DEB_ENT2.ReadOnly = True
        Me.DEB_ENT2.ToolTipText = "Déb. Ent 2"
        Me.DEB_ENT2.Visible = False
        '
        'FIN_ENT2
        '
        Me.FIN_ENT2.DataPropertyName = "FIN_ENT2"
        Me.FIN_ENT2.HeaderText = "Fin. Ent 2"
        Me.FIN_ENT2.Name = "FIN_ENT2"
        Me.FIN_ENT2.ReadOnly = True
        Me.FIN_ENT2.ToolTipText = "Fin. Ent 2"
        Me.FIN_ENT2.Visible = False
        '
        'DEB_SRT2
        '
        Me.DEB_SRT2.DataPropertyName = "DEB_SRT2"
        Me.DEB_SRT2.HeaderText = "Déb. Srt 2"
        Me.DEB_SRT2.Name = "DEB_SRT2"
        Me.DEB_SRT2.ReadOnly = True
        Me.DEB_SRT2.ToolTipText = "Déb. Srt 2"
        Me.DEB_SRT2.Visible = False
        '
        'FIN_SRT2
        '
        Me.FIN_SRT2.DataPropertyName = "FIN_SRT2"
        Me.FIN_SRT2.HeaderText = "Fin. Srt 2"
        Me.FIN_SRT2.Name = "FIN_SRT2"
        Me.FIN_SRT2.ReadOnly = True
        Me.FIN_SRT2.ToolTipText = "Fin. Srt 2"
        Me.FIN_SRT2.Visible = False
        '
        'DBL_SEANCE
        '
        Me.DBL_SEANCE.DataPropertyName = "DBL_SEANCE"
        Me.DBL_SEANCE.HeaderText = "Dbl. Séance"
        Me.DBL_SEANCE.Name = "DBL_SEANCE"
        Me.DBL_SEANCE.ReadOnly = True
        Me.DBL_SEANCE.ToolTipText = "Dbl. Séance"
        Me.DBL_SEANCE.Width = 80
        '
        'NIGHT_SHIFT
        '
        Me.NIGHT_SHIFT.DataPropertyName = "NIGHT_SHIFT"
        Me.NIGHT_SHIFT.HeaderText = "Shift Nuit"
        Me.NIGHT_SHIFT.Name = "NIGHT_SHIFT"
        Me.NIGHT_SHIFT.ReadOnly = True
        Me.NIGHT_SHIFT.ToolTipText = "Shift Nuit"
        Me.NIGHT_SHIFT.Width = 80
        '
        'FrmShift
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 501)
        Me.Controls.Add(Me.GBoxRecherche)
        Me.Controls.Add(Me.PnlHead)
        Me.Controls.Add(Me.TblShiftDataGridView)
        Me.Controls.Add(Me.TblShiftBindingNavigator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmShift"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Shifts de Travail"
        CType(Me.TblShiftBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblShiftBindingNavigator.ResumeLayout(False)
        Me.TblShiftBindingNavigator.PerformLayout()
        CType(Me.TblShiftBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblShiftDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxRecherche.ResumeLayout(False)
        Me.GBoxRecherche.PerformLayout()
        Me.PnlHead.ResumeLayout(False)
        Me.PnlHead.PerformLayout()
        CType(Me.EtiPendu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblShiftBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblShiftTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
    Friend WithEvents TableAdapterManager As StaffManager.EnrollPntDataSetTableAdapters.TableAdapterManager
    Friend WithEvents TblShiftBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TblShiftDataGridView As System.Windows.Forms.DataGridView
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
    Friend WithEvents CODSHIFTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LIBSHIFTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ENT01DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SRT01DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ENT02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SRT02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOLRETARDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOLPAUSEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOLSORTIEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEB_ENT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIN_ENT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEB_SRT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIN_SRT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEB_ENT2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIN_ENT2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEB_SRT2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIN_SRT2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBL_SEANCE As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NIGHT_SHIFT As System.Windows.Forms.DataGridViewCheckBoxColumn

End Class
