Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.PanelEnroll = New System.Windows.Forms.Panel()
        Me.lvLogs = New System.Windows.Forms.ListView()
        Me.cmp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.matpers = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.idpers = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.namepers = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.service = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.date_ = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.time_ = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.device = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.db = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlVirtualDevice = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnTest = New System.Windows.Forms.Button()
        Me.TxtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlCheck = New System.Windows.Forms.Panel()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.CmdConfig = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DépartementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShiftsDeTravailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PersonnelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdControl = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExporterPointagesBrutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TransfertDesEmpreintesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdTransferToDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AvertissementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdReport = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CmdPointages = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdPointagesBrut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.FicheIndividuelleDePointageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichecollectivedepointageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BordereauMensuelDePrésenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.RapportDétailléDePonctualitéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdSettings = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SociétésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdministrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÀProposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMDTools = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MicrosoftOfficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftOfficeWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftOfficeExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftOfficeAccessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftOfficePowerPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftOfficeOutLookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlocnoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviteDeCommandeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CPUInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdScreesaver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rtTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TmrScreensaver = New System.Windows.Forms.Timer(Me.components)
        Me.lbRTShow = New System.Windows.Forms.ListBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblPlatform = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LblDevice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtTitle = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtCopyright = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PnlTitle = New System.Windows.Forms.Panel()
        Me.PicPanelTitle = New System.Windows.Forms.PictureBox()
        Me.LinkActivate = New System.Windows.Forms.LinkLabel()
        Me.PicBetaActivation = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.LblCompany = New System.Windows.Forms.Label()
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
        Me.LblDateTime = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PnlExit = New System.Windows.Forms.Panel()
        Me.CmdExitGraphLogo = New System.Windows.Forms.PictureBox()
        Me.CmdExitGraph = New System.Windows.Forms.Label()
        Me.CmdTop5Logo = New System.Windows.Forms.PictureBox()
        Me.CmdTop5 = New System.Windows.Forms.Label()
        Me.CmdPrivateExitLogo = New System.Windows.Forms.PictureBox()
        Me.CmdPrivateExit = New System.Windows.Forms.Label()
        Me.CmdAddFacLivLogo = New System.Windows.Forms.PictureBox()
        Me.CmdClientLogo = New System.Windows.Forms.PictureBox()
        Me.CmdAddFacLiv = New System.Windows.Forms.Label()
        Me.CmdExitLogo = New System.Windows.Forms.PictureBox()
        Me.CmdClient = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TmrMenu = New System.Windows.Forms.Timer(Me.components)
        Me.PnlLoading = New System.Windows.Forms.Panel()
        Me.PicLoadingGif = New System.Windows.Forms.PictureBox()
        Me.PnlRead = New System.Windows.Forms.Panel()
        Me.PnlStat = New System.Windows.Forms.Panel()
        Me.LblOffPnt = New System.Windows.Forms.Label()
        Me.LblOnPnt = New System.Windows.Forms.Label()
        Me.PicOffPnt = New System.Windows.Forms.PictureBox()
        Me.PicOnPnt = New System.Windows.Forms.PictureBox()
        Me.LinkCancelAsync = New System.Windows.Forms.LinkLabel()
        Me.LblWriteCount = New System.Windows.Forms.Label()
        Me.LblReadCount = New System.Windows.Forms.Label()
        Me.Pic2B = New System.Windows.Forms.PictureBox()
        Me.Pic1A = New System.Windows.Forms.PictureBox()
        Me.Pic2Loading = New System.Windows.Forms.PictureBox()
        Me.Pic1Loading = New System.Windows.Forms.PictureBox()
        Me.LblReg = New System.Windows.Forms.Label()
        Me.LblTick = New System.Windows.Forms.Label()
        Me.PicLoading = New System.Windows.Forms.PictureBox()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker10 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker6 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker7 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker8 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker9 = New System.ComponentModel.BackgroundWorker()
        Me.TmrMenu2 = New System.Windows.Forms.Timer(Me.components)
        Me.TmrHideMenu = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListDevicesConnection = New System.Windows.Forms.ListView()
        Me.lib_pnt = New System.Windows.Forms.ColumnHeader()
        Me.state = New System.Windows.Forms.ColumnHeader()
        Me.id = New System.Windows.Forms.ColumnHeader()
        Me.type = New System.Windows.Forms.ColumnHeader()
        Me.ip = New System.Windows.Forms.ColumnHeader()
        Me.port = New System.Windows.Forms.ColumnHeader()
        Me.colorHeader = New System.Windows.Forms.ColumnHeader()
        Me.id_cmp = New System.Windows.Forms.ColumnHeader()
        Me.num_count = New System.Windows.Forms.ColumnHeader()
        Me.autocnx = New System.Windows.Forms.ColumnHeader()
        Me.autolog = New System.Windows.Forms.ColumnHeader()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SplitCMSConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMSGeneralLogData = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSGeneralLogDataDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSRecordCount = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSClearGLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMSPersInfos = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSUploadPersInfos = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSGeneralLogDataFromUSB = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSGeneralLogDataFromMdb = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMSClearAdminsPrivileges = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSSynchronizeTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmsDeviceInfos = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorker11 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker12 = New System.ComponentModel.BackgroundWorker()
        Me.ImportUSBBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.ImportFromFileBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter()
        Me.BackgroundWorker13 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker14 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker15 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker16 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker17 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker18 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker19 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker20 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorkerImportMdb = New System.ComponentModel.BackgroundWorker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PicBeta = New System.Windows.Forms.PictureBox()
        Me.PnlRealTime = New System.Windows.Forms.Panel()
        Me.TxtLbl = New System.Windows.Forms.Label()
        Me.PicPers = New System.Windows.Forms.PictureBox()
        Me.BtnHSPnlEnter = New System.Windows.Forms.Button()
        Me.BtnHSPnlStock = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelEnroll.SuspendLayout()
        Me.PnlVirtualDevice.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PnlTitle.SuspendLayout()
        CType(Me.PicPanelTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBetaActivation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlExit.SuspendLayout()
        CType(Me.CmdExitGraphLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdTop5Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdPrivateExitLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdAddFacLivLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdClientLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdExitLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLoading.SuspendLayout()
        CType(Me.PicLoadingGif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlRead.SuspendLayout()
        Me.PnlStat.SuspendLayout()
        CType(Me.PicOffPnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOnPnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2Loading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic1Loading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        CType(Me.PicBeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlRealTime.SuspendLayout()
        CType(Me.PicPers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEnroll
        '
        Me.PanelEnroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelEnroll.BackColor = System.Drawing.Color.White
        Me.PanelEnroll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelEnroll.Controls.Add(Me.lvLogs)
        Me.PanelEnroll.Location = New System.Drawing.Point(257, 189)
        Me.PanelEnroll.Name = "PanelEnroll"
        Me.PanelEnroll.Size = New System.Drawing.Size(783, 346)
        Me.PanelEnroll.TabIndex = 836
        '
        'lvLogs
        '
        Me.lvLogs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvLogs.BackColor = System.Drawing.Color.White
        Me.lvLogs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvLogs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cmp, Me.matpers, Me.idpers, Me.namepers, Me.service, Me.date_, Me.time_, Me.device, Me.db})
        Me.lvLogs.ForeColor = System.Drawing.Color.Black
        Me.lvLogs.FullRowSelect = True
        Me.lvLogs.GridLines = True
        Me.lvLogs.Location = New System.Drawing.Point(0, 0)
        Me.lvLogs.MultiSelect = False
        Me.lvLogs.Name = "lvLogs"
        Me.lvLogs.Size = New System.Drawing.Size(781, 344)
        Me.lvLogs.SmallImageList = Me.ImageList1
        Me.lvLogs.TabIndex = 11
        Me.lvLogs.UseCompatibleStateImageBehavior = False
        Me.lvLogs.View = System.Windows.Forms.View.Details
        '
        'cmp
        '
        Me.cmp.Text = "Société"
        '
        'matpers
        '
        Me.matpers.Text = "Mat Pers."
        Me.matpers.Width = 72
        '
        'idpers
        '
        Me.idpers.Text = "ID Pers."
        Me.idpers.Width = 65
        '
        'namepers
        '
        Me.namepers.Text = "Nom Personnel"
        Me.namepers.Width = 165
        '
        'service
        '
        Me.service.Text = "Service"
        Me.service.Width = 145
        '
        'date_
        '
        Me.date_.Text = "Date"
        Me.date_.Width = 77
        '
        'time_
        '
        Me.time_.Text = "Heure"
        Me.time_.Width = 50
        '
        'device
        '
        Me.device.Text = "Machine"
        Me.device.Width = 67
        '
        'db
        '
        Me.db.Text = "BD"
        Me.db.Width = 33
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "male32.png")
        Me.ImageList1.Images.SetKeyName(1, "female32.png")
        Me.ImageList1.Images.SetKeyName(2, "anonymos32.png")
        '
        'PnlVirtualDevice
        '
        Me.PnlVirtualDevice.Controls.Add(Me.LinkLabel1)
        Me.PnlVirtualDevice.Controls.Add(Me.Button1)
        Me.PnlVirtualDevice.Controls.Add(Me.BtnTest)
        Me.PnlVirtualDevice.Controls.Add(Me.TxtID)
        Me.PnlVirtualDevice.Controls.Add(Me.Label1)
        Me.PnlVirtualDevice.Controls.Add(Me.PnlCheck)
        Me.PnlVirtualDevice.Location = New System.Drawing.Point(806, 312)
        Me.PnlVirtualDevice.Name = "PnlVirtualDevice"
        Me.PnlVirtualDevice.Size = New System.Drawing.Size(237, 136)
        Me.PnlVirtualDevice.TabIndex = 846
        Me.PnlVirtualDevice.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Enabled = False
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 26)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(149, 17)
        Me.LinkLabel1.TabIndex = 845
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Alimentation virtuelle BD"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 23)
        Me.Button1.TabIndex = 846
        Me.Button1.Text = "BackgroundWorker"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'BtnTest
        '
        Me.BtnTest.Enabled = False
        Me.BtnTest.Location = New System.Drawing.Point(164, 2)
        Me.BtnTest.Name = "BtnTest"
        Me.BtnTest.Size = New System.Drawing.Size(64, 41)
        Me.BtnTest.TabIndex = 273
        Me.BtnTest.Text = "&Machine Virtuelle"
        Me.BtnTest.UseVisualStyleBackColor = True
        '
        'TxtID
        '
        Me.TxtID.BackColor = System.Drawing.SystemColors.Info
        Me.TxtID.Location = New System.Drawing.Point(83, 2)
        Me.TxtID.Name = "TxtID"
        Me.TxtID.Size = New System.Drawing.Size(41, 20)
        Me.TxtID.TabIndex = 274
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 275
        Me.Label1.Text = "ID Pers."
        '
        'PnlCheck
        '
        Me.PnlCheck.Location = New System.Drawing.Point(130, 2)
        Me.PnlCheck.Name = "PnlCheck"
        Me.PnlCheck.Size = New System.Drawing.Size(20, 20)
        Me.PnlCheck.TabIndex = 276
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "N° Carte"
        Me.ColumnHeader6.Width = 70
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdConfig, Me.ToolStripSeparator2, Me.CmdControl, Me.CmdReport, Me.ToolStripSeparator15, Me.CmdSettings, Me.CmdOptions, Me.CMDTools, Me.ToolStripSeparator14, Me.CmdScreesaver, Me.ToolStripSeparator3, Me.CmdExit})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(1046, 55)
        Me.ToolStrip2.TabIndex = 839
        '
        'CmdConfig
        '
        Me.CmdConfig.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DépartementsToolStripMenuItem, Me.ServicesToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripSeparator17, Me.ShiftsDeTravailToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem9, Me.ToolStripSeparator4, Me.PersonnelsToolStripMenuItem})
        Me.CmdConfig.Image = My.Resources.Resources.config48
        Me.CmdConfig.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdConfig.Name = "CmdConfig"
        Me.CmdConfig.Size = New System.Drawing.Size(147, 52)
        Me.CmdConfig.Text = "Configurations"
        '
        'DépartementsToolStripMenuItem
        '
        Me.DépartementsToolStripMenuItem.Image = My.Resources.Resources.dep32
        Me.DépartementsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DépartementsToolStripMenuItem.Name = "DépartementsToolStripMenuItem"
        Me.DépartementsToolStripMenuItem.Size = New System.Drawing.Size(185, 38)
        Me.DépartementsToolStripMenuItem.Text = "&Départements"
        '
        'ServicesToolStripMenuItem
        '
        Me.ServicesToolStripMenuItem.Image = My.Resources.Resources.services32
        Me.ServicesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ServicesToolStripMenuItem.Name = "ServicesToolStripMenuItem"
        Me.ServicesToolStripMenuItem.Size = New System.Drawing.Size(185, 38)
        Me.ServicesToolStripMenuItem.Text = "&Services"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.privilege32
        Me.ToolStripMenuItem6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(185, 38)
        Me.ToolStripMenuItem6.Text = "&Privilèges"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(182, 6)
        '
        'ShiftsDeTravailToolStripMenuItem
        '
        Me.ShiftsDeTravailToolStripMenuItem.Image = My.Resources.Resources.shift32
        Me.ShiftsDeTravailToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShiftsDeTravailToolStripMenuItem.Name = "ShiftsDeTravailToolStripMenuItem"
        Me.ShiftsDeTravailToolStripMenuItem.Size = New System.Drawing.Size(185, 38)
        Me.ShiftsDeTravailToolStripMenuItem.Text = "&Shifts de Travail"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.motif32
        Me.ToolStripMenuItem7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(185, 38)
        Me.ToolStripMenuItem7.Text = "&Motifs d'absences"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.ferie32
        Me.ToolStripMenuItem9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(185, 38)
        Me.ToolStripMenuItem9.Text = "&Jours Fériés"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'PersonnelsToolStripMenuItem
        '
        Me.PersonnelsToolStripMenuItem.Image = My.Resources.Resources.staff32
        Me.PersonnelsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PersonnelsToolStripMenuItem.Name = "PersonnelsToolStripMenuItem"
        Me.PersonnelsToolStripMenuItem.Size = New System.Drawing.Size(185, 38)
        Me.PersonnelsToolStripMenuItem.Text = "&Personnels"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 55)
        '
        'CmdControl
        '
        Me.CmdControl.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem21, Me.ToolStripMenuItem2, Me.ToolStripMenuItem22, Me.ToolStripSeparator9, Me.ToolStripMenuItem23, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripMenuItem3, Me.TransfertDesEmpreintesToolStripMenuItem, Me.CmdTransferToDB, Me.ToolStripMenuItem10, Me.AvertissementToolStripMenuItem})
        Me.CmdControl.Image = My.Resources.Resources.control48
        Me.CmdControl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdControl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdControl.Name = "CmdControl"
        Me.CmdControl.Size = New System.Drawing.Size(114, 52)
        Me.CmdControl.Text = "Contrôle"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Image = My.Resources.Resources.alimentationdb32
        Me.ToolStripMenuItem21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(369, 38)
        Me.ToolStripMenuItem21.Text = "&Alimentation de la base de données"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Enabled = False
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.initialcalendar32
        Me.ToolStripMenuItem2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(369, 38)
        Me.ToolStripMenuItem2.Text = "&Initialisation calendrier"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Enabled = False
        Me.ToolStripMenuItem22.Image = My.Resources.Resources.updatepresence32
        Me.ToolStripMenuItem22.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(369, 38)
        Me.ToolStripMenuItem22.Text = "&Mise à jour des présences"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(366, 6)
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Enabled = False
        Me.ToolStripMenuItem23.Image = My.Resources.Resources.manualpnt32
        Me.ToolStripMenuItem23.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(369, 38)
        Me.ToolStripMenuItem23.Text = "&Pointage Manuel"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Enabled = False
        Me.ToolStripMenuItem24.Image = My.Resources.Resources.validatepnt32
        Me.ToolStripMenuItem24.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(369, 38)
        Me.ToolStripMenuItem24.Text = "&Validation Pointage"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImporterToolStripMenuItem, Me.ExporterToolStripMenuItem, Me.ToolStripMenuItem12, Me.ExporterPointagesBrutToolStripMenuItem})
        Me.ToolStripMenuItem25.Image = My.Resources.Resources.transfer32
        Me.ToolStripMenuItem25.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(369, 38)
        Me.ToolStripMenuItem25.Text = "&Importer/Exporter les pointages"
        '
        'ImporterToolStripMenuItem
        '
        Me.ImporterToolStripMenuItem.Image = My.Resources.Resources.import32
        Me.ImporterToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImporterToolStripMenuItem.Name = "ImporterToolStripMenuItem"
        Me.ImporterToolStripMenuItem.Size = New System.Drawing.Size(315, 38)
        Me.ImporterToolStripMenuItem.Text = "&Importer"
        '
        'ExporterToolStripMenuItem
        '
        Me.ExporterToolStripMenuItem.Image = My.Resources.Resources.export32
        Me.ExporterToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExporterToolStripMenuItem.Name = "ExporterToolStripMenuItem"
        Me.ExporterToolStripMenuItem.Size = New System.Drawing.Size(315, 38)
        Me.ExporterToolStripMenuItem.Text = "&Exporter"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(312, 6)
        '
        'ExporterPointagesBrutToolStripMenuItem
        '
        Me.ExporterPointagesBrutToolStripMenuItem.Image = My.Resources.Resources.exportdb32
        Me.ExporterPointagesBrutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExporterPointagesBrutToolStripMenuItem.Name = "ExporterPointagesBrutToolStripMenuItem"
        Me.ExporterPointagesBrutToolStripMenuItem.Size = New System.Drawing.Size(315, 38)
        Me.ExporterPointagesBrutToolStripMenuItem.Text = "&Exporter les pointages via base de données"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(366, 6)
        '
        'TransfertDesEmpreintesToolStripMenuItem
        '
        Me.TransfertDesEmpreintesToolStripMenuItem.Image = My.Resources.Resources.transferfb32
        Me.TransfertDesEmpreintesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TransfertDesEmpreintesToolStripMenuItem.Name = "TransfertDesEmpreintesToolStripMenuItem"
        Me.TransfertDesEmpreintesToolStripMenuItem.Size = New System.Drawing.Size(369, 38)
        Me.TransfertDesEmpreintesToolStripMenuItem.Text = "&Transfert des empreintes"
        '
        'CmdTransferToDB
        '
        Me.CmdTransferToDB.Enabled = False
        Me.CmdTransferToDB.Image = My.Resources.Resources.transfertodb32
        Me.CmdTransferToDB.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdTransferToDB.Name = "CmdTransferToDB"
        Me.CmdTransferToDB.ShortcutKeyDisplayString = "Ctrl +T"
        Me.CmdTransferToDB.Size = New System.Drawing.Size(369, 38)
        Me.CmdTransferToDB.Text = "&Transfert des pointages vers base de données"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(366, 6)
        '
        'AvertissementToolStripMenuItem
        '
        Me.AvertissementToolStripMenuItem.Enabled = False
        Me.AvertissementToolStripMenuItem.Image = My.Resources.Resources.warning32
        Me.AvertissementToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AvertissementToolStripMenuItem.Name = "AvertissementToolStripMenuItem"
        Me.AvertissementToolStripMenuItem.Size = New System.Drawing.Size(369, 38)
        Me.AvertissementToolStripMenuItem.Text = "&Avertissement"
        '
        'CmdReport
        '
        Me.CmdReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdPointages, Me.CmdPointagesBrut, Me.ToolStripSeparator7, Me.FicheIndividuelleDePointageToolStripMenuItem, Me.FichecollectivedepointageToolStripMenuItem, Me.BordereauMensuelDePrésenceToolStripMenuItem, Me.RécapitulatifMensuelDePrésenceToolStripMenuItem, Me.ToolStripMenuItem14, Me.RapportDétailléDePonctualitéToolStripMenuItem})
        Me.CmdReport.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmdReport.Image = My.Resources.Resources.reports48
        Me.CmdReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(115, 52)
        Me.CmdReport.Text = "Rapports"
        '
        'CmdPointages
        '
        Me.CmdPointages.Image = My.Resources.Resources.pointages32
        Me.CmdPointages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdPointages.Name = "CmdPointages"
        Me.CmdPointages.Size = New System.Drawing.Size(270, 38)
        Me.CmdPointages.Text = "&Rapport détaillé de pointage"
        '
        'CmdPointagesBrut
        '
        Me.CmdPointagesBrut.Enabled = False
        Me.CmdPointagesBrut.Image = My.Resources.Resources.pointagesbrut32
        Me.CmdPointagesBrut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdPointagesBrut.Name = "CmdPointagesBrut"
        Me.CmdPointagesBrut.Size = New System.Drawing.Size(270, 38)
        Me.CmdPointagesBrut.Text = "&Rapport de pointage brut"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(267, 6)
        '
        'FicheIndividuelleDePointageToolStripMenuItem
        '
        Me.FicheIndividuelleDePointageToolStripMenuItem.Enabled = False
        Me.FicheIndividuelleDePointageToolStripMenuItem.Image = My.Resources.Resources.fiche32
        Me.FicheIndividuelleDePointageToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FicheIndividuelleDePointageToolStripMenuItem.Name = "FicheIndividuelleDePointageToolStripMenuItem"
        Me.FicheIndividuelleDePointageToolStripMenuItem.Size = New System.Drawing.Size(270, 38)
        Me.FicheIndividuelleDePointageToolStripMenuItem.Text = "&Fiche individuelle de pointage"
        '
        'FichecollectivedepointageToolStripMenuItem
        '
        Me.FichecollectivedepointageToolStripMenuItem.Enabled = False
        Me.FichecollectivedepointageToolStripMenuItem.Image = My.Resources.Resources.retard32
        Me.FichecollectivedepointageToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FichecollectivedepointageToolStripMenuItem.Name = "FichecollectivedepointageToolStripMenuItem"
        Me.FichecollectivedepointageToolStripMenuItem.Size = New System.Drawing.Size(270, 38)
        Me.FichecollectivedepointageToolStripMenuItem.Text = "&Fiche collective de pointage"
        '
        'BordereauMensuelDePrésenceToolStripMenuItem
        '
        Me.BordereauMensuelDePrésenceToolStripMenuItem.Enabled = False
        Me.BordereauMensuelDePrésenceToolStripMenuItem.Image = My.Resources.Resources.checklist32
        Me.BordereauMensuelDePrésenceToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BordereauMensuelDePrésenceToolStripMenuItem.Name = "BordereauMensuelDePrésenceToolStripMenuItem"
        Me.BordereauMensuelDePrésenceToolStripMenuItem.Size = New System.Drawing.Size(270, 38)
        Me.BordereauMensuelDePrésenceToolStripMenuItem.Text = "&Bordereau mensuel de présence"
        '
        'RécapitulatifMensuelDePrésenceToolStripMenuItem
        '
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem.Enabled = False
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem.Image = My.Resources.Resources.recap32
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem.Name = "RécapitulatifMensuelDePrésenceToolStripMenuItem"
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem.Size = New System.Drawing.Size(270, 38)
        Me.RécapitulatifMensuelDePrésenceToolStripMenuItem.Text = "&Récapitulatif mensuel de présence"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(267, 6)
        '
        'RapportDétailléDePonctualitéToolStripMenuItem
        '
        Me.RapportDétailléDePonctualitéToolStripMenuItem.Enabled = False
        Me.RapportDétailléDePonctualitéToolStripMenuItem.Image = My.Resources.Resources.ponctuality32
        Me.RapportDétailléDePonctualitéToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RapportDétailléDePonctualitéToolStripMenuItem.Name = "RapportDétailléDePonctualitéToolStripMenuItem"
        Me.RapportDétailléDePonctualitéToolStripMenuItem.Size = New System.Drawing.Size(270, 38)
        Me.RapportDétailléDePonctualitéToolStripMenuItem.Text = "Rapport détaillé de ponctualité"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 55)
        '
        'CmdSettings
        '
        Me.CmdSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SociétésToolStripMenuItem, Me.DevicesToolStripMenuItem, Me.UsersToolStripMenuItem, Me.ToolStripMenuItem8, Me.ToolStripSeparator1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem11, Me.ToolStripSeparator6, Me.AdministrationToolStripMenuItem})
        Me.CmdSettings.Image = My.Resources.Resources.settings481
        Me.CmdSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdSettings.Name = "CmdSettings"
        Me.CmdSettings.Size = New System.Drawing.Size(127, 52)
        Me.CmdSettings.Text = "Paramètres"
        '
        'SociétésToolStripMenuItem
        '
        Me.SociétésToolStripMenuItem.Image = My.Resources.Resources.company32
        Me.SociétésToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SociétésToolStripMenuItem.Name = "SociétésToolStripMenuItem"
        Me.SociétésToolStripMenuItem.Size = New System.Drawing.Size(208, 38)
        Me.SociétésToolStripMenuItem.Text = "&Société"
        '
        'DevicesToolStripMenuItem
        '
        Me.DevicesToolStripMenuItem.Image = My.Resources.Resources.device32
        Me.DevicesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DevicesToolStripMenuItem.Name = "DevicesToolStripMenuItem"
        Me.DevicesToolStripMenuItem.Size = New System.Drawing.Size(208, 38)
        Me.DevicesToolStripMenuItem.Text = "&Machines"
        '
        'UsersToolStripMenuItem
        '
        Me.UsersToolStripMenuItem.Image = My.Resources.Resources.users32
        Me.UsersToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.UsersToolStripMenuItem.Name = "UsersToolStripMenuItem"
        Me.UsersToolStripMenuItem.Size = New System.Drawing.Size(208, 38)
        Me.UsersToolStripMenuItem.Text = "&Gestion d'utilisateurs"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = My.Resources.Resources.changepass321
        Me.ToolStripMenuItem8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(208, 38)
        Me.ToolStripMenuItem8.Text = "&Changer mot de passe"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.setting32
        Me.ToolStripMenuItem4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(208, 38)
        Me.ToolStripMenuItem4.Text = "&Paramètres Généraux"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Image = My.Resources.Resources.ora32
        Me.ToolStripMenuItem11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(208, 38)
        Me.ToolStripMenuItem11.Text = "&Base de données"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(205, 6)
        '
        'AdministrationToolStripMenuItem
        '
        Me.AdministrationToolStripMenuItem.Image = My.Resources.Resources.admin32
        Me.AdministrationToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AdministrationToolStripMenuItem.Name = "AdministrationToolStripMenuItem"
        Me.AdministrationToolStripMenuItem.Size = New System.Drawing.Size(208, 38)
        Me.AdministrationToolStripMenuItem.Text = "&Administration"
        '
        'CmdOptions
        '
        Me.CmdOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem41, Me.ToolStripSeparator18, Me.ToolStripMenuItem50, Me.ToolStripMenuItem51, Me.ToolStripSeparator11, Me.ToolStripMenuItem15, Me.ToolStripMenuItem5, Me.ÀProposToolStripMenuItem})
        Me.CmdOptions.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmdOptions.Image = My.Resources.Resources.options48
        Me.CmdOptions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdOptions.Name = "CmdOptions"
        Me.CmdOptions.Size = New System.Drawing.Size(110, 52)
        Me.CmdOptions.Text = "Options"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem42, Me.ToolStripMenuItem43})
        Me.ToolStripMenuItem41.Image = My.Resources.Resources.print32
        Me.ToolStripMenuItem41.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(168, 38)
        Me.ToolStripMenuItem41.Text = "&Imprimantes"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Image = My.Resources.Resources.addprinter32
        Me.ToolStripMenuItem42.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(194, 38)
        Me.ToolStripMenuItem42.Text = "&Ajouter imprimante"
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Image = My.Resources.Resources.printersettings32
        Me.ToolStripMenuItem43.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(194, 38)
        Me.ToolStripMenuItem43.Text = "&Paramètres"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(165, 6)
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.Image = CType(resources.GetObject("ToolStripMenuItem50.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem50.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(168, 38)
        Me.ToolStripMenuItem50.Text = "&Mise à Jour"
        '
        'ToolStripMenuItem51
        '
        Me.ToolStripMenuItem51.Image = My.Resources.Resources.onedrive32
        Me.ToolStripMenuItem51.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Size = New System.Drawing.Size(168, 38)
        Me.ToolStripMenuItem51.Text = "&OneDrive"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(165, 6)
        '
        'ÀProposToolStripMenuItem
        '
        Me.ÀProposToolStripMenuItem.Image = My.Resources.Resources.about32
        Me.ÀProposToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ÀProposToolStripMenuItem.Name = "ÀProposToolStripMenuItem"
        Me.ÀProposToolStripMenuItem.Size = New System.Drawing.Size(168, 38)
        Me.ÀProposToolStripMenuItem.Text = "À propos"
        '
        'CMDTools
        '
        Me.CMDTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MicrosoftOfficeToolStripMenuItem, Me.ToolStripMenuItem19, Me.ToolStripMenuItem1, Me.BlocnoteToolStripMenuItem, Me.InviteDeCommandeToolStripMenuItem, Me.ToolStripMenuItem18, Me.CPUInformationToolStripMenuItem})
        Me.CMDTools.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMDTools.Image = My.Resources.Resources.outils48
        Me.CMDTools.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMDTools.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CMDTools.Name = "CMDTools"
        Me.CMDTools.Size = New System.Drawing.Size(99, 52)
        Me.CMDTools.Text = "Outils"
        '
        'MicrosoftOfficeToolStripMenuItem
        '
        Me.MicrosoftOfficeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MicrosoftOfficeWordToolStripMenuItem, Me.MicrosoftOfficeExcelToolStripMenuItem, Me.MicrosoftOfficeAccessToolStripMenuItem, Me.MicrosoftOfficePowerPointToolStripMenuItem, Me.MicrosoftOfficeOutLookToolStripMenuItem})
        Me.MicrosoftOfficeToolStripMenuItem.Image = My.Resources.Resources.office32
        Me.MicrosoftOfficeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MicrosoftOfficeToolStripMenuItem.Name = "MicrosoftOfficeToolStripMenuItem"
        Me.MicrosoftOfficeToolStripMenuItem.Size = New System.Drawing.Size(202, 38)
        Me.MicrosoftOfficeToolStripMenuItem.Text = "&Office"
        '
        'MicrosoftOfficeWordToolStripMenuItem
        '
        Me.MicrosoftOfficeWordToolStripMenuItem.Image = My.Resources.Resources.word32
        Me.MicrosoftOfficeWordToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MicrosoftOfficeWordToolStripMenuItem.Name = "MicrosoftOfficeWordToolStripMenuItem"
        Me.MicrosoftOfficeWordToolStripMenuItem.Size = New System.Drawing.Size(151, 38)
        Me.MicrosoftOfficeWordToolStripMenuItem.Text = "&Word"
        '
        'MicrosoftOfficeExcelToolStripMenuItem
        '
        Me.MicrosoftOfficeExcelToolStripMenuItem.Image = My.Resources.Resources.excel32
        Me.MicrosoftOfficeExcelToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MicrosoftOfficeExcelToolStripMenuItem.Name = "MicrosoftOfficeExcelToolStripMenuItem"
        Me.MicrosoftOfficeExcelToolStripMenuItem.Size = New System.Drawing.Size(151, 38)
        Me.MicrosoftOfficeExcelToolStripMenuItem.Text = "&Excel"
        '
        'MicrosoftOfficeAccessToolStripMenuItem
        '
        Me.MicrosoftOfficeAccessToolStripMenuItem.Image = My.Resources.Resources.access32
        Me.MicrosoftOfficeAccessToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MicrosoftOfficeAccessToolStripMenuItem.Name = "MicrosoftOfficeAccessToolStripMenuItem"
        Me.MicrosoftOfficeAccessToolStripMenuItem.Size = New System.Drawing.Size(151, 38)
        Me.MicrosoftOfficeAccessToolStripMenuItem.Text = "&Access"
        '
        'MicrosoftOfficePowerPointToolStripMenuItem
        '
        Me.MicrosoftOfficePowerPointToolStripMenuItem.Image = My.Resources.Resources.powerpoint32
        Me.MicrosoftOfficePowerPointToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MicrosoftOfficePowerPointToolStripMenuItem.Name = "MicrosoftOfficePowerPointToolStripMenuItem"
        Me.MicrosoftOfficePowerPointToolStripMenuItem.Size = New System.Drawing.Size(151, 38)
        Me.MicrosoftOfficePowerPointToolStripMenuItem.Text = "&PowerPoint"
        '
        'MicrosoftOfficeOutLookToolStripMenuItem
        '
        Me.MicrosoftOfficeOutLookToolStripMenuItem.Image = My.Resources.Resources.outlook32
        Me.MicrosoftOfficeOutLookToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MicrosoftOfficeOutLookToolStripMenuItem.Name = "MicrosoftOfficeOutLookToolStripMenuItem"
        Me.MicrosoftOfficeOutLookToolStripMenuItem.Size = New System.Drawing.Size(151, 38)
        Me.MicrosoftOfficeOutLookToolStripMenuItem.Text = "&OutLook"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Image = My.Resources.Resources.calc32
        Me.ToolStripMenuItem19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(202, 38)
        Me.ToolStripMenuItem19.Text = "&Calculatrice"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.calendar32
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(202, 38)
        Me.ToolStripMenuItem1.Text = "&Calendrier"
        Me.ToolStripMenuItem1.Visible = False
        '
        'BlocnoteToolStripMenuItem
        '
        Me.BlocnoteToolStripMenuItem.Image = My.Resources.Resources.notepad32
        Me.BlocnoteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BlocnoteToolStripMenuItem.Name = "BlocnoteToolStripMenuItem"
        Me.BlocnoteToolStripMenuItem.Size = New System.Drawing.Size(202, 38)
        Me.BlocnoteToolStripMenuItem.Text = "&Bloc-Notes"
        '
        'InviteDeCommandeToolStripMenuItem
        '
        Me.InviteDeCommandeToolStripMenuItem.Image = My.Resources.Resources.cmd32
        Me.InviteDeCommandeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InviteDeCommandeToolStripMenuItem.Name = "InviteDeCommandeToolStripMenuItem"
        Me.InviteDeCommandeToolStripMenuItem.Size = New System.Drawing.Size(202, 38)
        Me.InviteDeCommandeToolStripMenuItem.Text = "&Invite De Commande"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Image = My.Resources.Resources.internet32
        Me.ToolStripMenuItem18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(202, 38)
        Me.ToolStripMenuItem18.Text = "&Internet"
        '
        'CPUInformationToolStripMenuItem
        '
        Me.CPUInformationToolStripMenuItem.Image = My.Resources.Resources.infospc32
        Me.CPUInformationToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CPUInformationToolStripMenuItem.Name = "CPUInformationToolStripMenuItem"
        Me.CPUInformationToolStripMenuItem.Size = New System.Drawing.Size(202, 38)
        Me.CPUInformationToolStripMenuItem.Text = "&CPU Information"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 55)
        '
        'CmdScreesaver
        '
        Me.CmdScreesaver.Image = My.Resources.Resources.screensaver48
        Me.CmdScreesaver.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdScreesaver.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdScreesaver.Name = "CmdScreesaver"
        Me.CmdScreesaver.Size = New System.Drawing.Size(134, 52)
        Me.CmdScreesaver.Text = "Écran de veille"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 55)
        '
        'CmdExit
        '
        Me.CmdExit.Image = My.Resources.Resources.exit48
        Me.CmdExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(96, 52)
        Me.CmdExit.Text = "Quitter"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'rtTimer
        '
        Me.rtTimer.Enabled = True
        Me.rtTimer.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Visible = True
        '
        'TmrScreensaver
        '
        Me.TmrScreensaver.Interval = 1000
        '
        'lbRTShow
        '
        Me.lbRTShow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRTShow.BackColor = System.Drawing.Color.Black
        Me.lbRTShow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbRTShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRTShow.ForeColor = System.Drawing.Color.White
        Me.lbRTShow.FormattingEnabled = True
        Me.lbRTShow.Location = New System.Drawing.Point(914, 160)
        Me.lbRTShow.Name = "lbRTShow"
        Me.lbRTShow.Size = New System.Drawing.Size(940, 132)
        Me.lbRTShow.TabIndex = 12
        Me.lbRTShow.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.LblUsername, Me.ToolStripStatusLabel4, Me.LblRole, Me.ToolStripStatusLabel1, Me.LblPlatform, Me.ToolStripStatusLabel5, Me.LblDevice, Me.TxtTitle, Me.TxtCopyright})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(1046, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 843
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel3.Image = My.Resources.Resources.users32
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(128, 17)
        Me.ToolStripStatusLabel3.Text = "&Nom d'utilisateur : "
        '
        'LblUsername
        '
        Me.LblUsername.BackColor = System.Drawing.Color.Transparent
        Me.LblUsername.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUsername.ForeColor = System.Drawing.Color.Red
        Me.LblUsername.Name = "LblUsername"
        Me.LblUsername.Size = New System.Drawing.Size(42, 17)
        Me.LblUsername.Text = "admin"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(44, 17)
        Me.ToolStripStatusLabel4.Text = "&Type : "
        '
        'LblRole
        '
        Me.LblRole.BackColor = System.Drawing.Color.Transparent
        Me.LblRole.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRole.ForeColor = System.Drawing.Color.Red
        Me.LblRole.Name = "LblRole"
        Me.LblRole.Size = New System.Drawing.Size(93, 17)
        Me.LblRole.Text = "Administrateur"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(79, 17)
        Me.ToolStripStatusLabel1.Text = "&Plateforme : "
        '
        'LblPlatform
        '
        Me.LblPlatform.BackColor = System.Drawing.Color.Transparent
        Me.LblPlatform.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPlatform.ForeColor = System.Drawing.Color.Blue
        Me.LblPlatform.Name = "LblPlatform"
        Me.LblPlatform.Size = New System.Drawing.Size(35, 17)
        Me.LblPlatform.Text = "None"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(63, 17)
        Me.ToolStripStatusLabel5.Text = "&Machine : "
        Me.ToolStripStatusLabel5.Visible = False
        '
        'LblDevice
        '
        Me.LblDevice.BackColor = System.Drawing.Color.Transparent
        Me.LblDevice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDevice.ForeColor = System.Drawing.Color.Green
        Me.LblDevice.Name = "LblDevice"
        Me.LblDevice.Size = New System.Drawing.Size(35, 17)
        Me.LblDevice.Text = "None"
        Me.LblDevice.Visible = False
        '
        'TxtTitle
        '
        Me.TxtTitle.BackColor = System.Drawing.Color.Transparent
        Me.TxtTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(548, 17)
        Me.TxtTitle.Spring = True
        Me.TxtTitle.Text = "Title et Version"
        Me.TxtTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCopyright
        '
        Me.TxtCopyright.BackColor = System.Drawing.Color.Transparent
        Me.TxtCopyright.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCopyright.ForeColor = System.Drawing.Color.Red
        Me.TxtCopyright.Name = "TxtCopyright"
        Me.TxtCopyright.Size = New System.Drawing.Size(62, 17)
        Me.TxtCopyright.Text = "Copyright"
        Me.TxtCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlTitle
        '
        Me.PnlTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlTitle.BackColor = System.Drawing.Color.White
        Me.PnlTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PnlTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlTitle.Controls.Add(Me.PicPanelTitle)
        Me.PnlTitle.Controls.Add(Me.LinkActivate)
        Me.PnlTitle.Controls.Add(Me.PicBetaActivation)
        Me.PnlTitle.Location = New System.Drawing.Point(257, 61)
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(461, 122)
        Me.PnlTitle.TabIndex = 844
        '
        'PicPanelTitle
        '
        Me.PicPanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicPanelTitle.Image = My.Resources.Resources.LogoStaffManager
        Me.PicPanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PicPanelTitle.Name = "PicPanelTitle"
        Me.PicPanelTitle.Size = New System.Drawing.Size(459, 83)
        Me.PicPanelTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPanelTitle.TabIndex = 9
        Me.PicPanelTitle.TabStop = False
        '
        'LinkActivate
        '
        Me.LinkActivate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LinkActivate.AutoSize = True
        Me.LinkActivate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LinkActivate.Location = New System.Drawing.Point(132, 93)
        Me.LinkActivate.Name = "LinkActivate"
        Me.LinkActivate.Size = New System.Drawing.Size(215, 17)
        Me.LinkActivate.TabIndex = 10
        Me.LinkActivate.TabStop = True
        Me.LinkActivate.Text = "Version d'essai, Activer l'application"
        Me.LinkActivate.Visible = False
        '
        'PicBetaActivation
        '
        Me.PicBetaActivation.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PicBetaActivation.Image = My.Resources.Resources.Activation32
        Me.PicBetaActivation.Location = New System.Drawing.Point(94, 85)
        Me.PicBetaActivation.Name = "PicBetaActivation"
        Me.PicBetaActivation.Size = New System.Drawing.Size(32, 32)
        Me.PicBetaActivation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicBetaActivation.TabIndex = 11
        Me.PicBetaActivation.TabStop = False
        Me.PicBetaActivation.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'LblCompany
        '
        Me.LblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCompany.BackColor = System.Drawing.Color.White
        Me.LblCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.LblCompany.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "Lib_Soc", True))
        Me.LblCompany.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompany.ForeColor = System.Drawing.Color.Blue
        Me.LblCompany.Location = New System.Drawing.Point(257, 542)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(367, 62)
        Me.LblCompany.TabIndex = 846
        Me.LblCompany.Text = "Company"
        Me.LblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'LblDateTime
        '
        Me.LblDateTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDateTime.BackColor = System.Drawing.Color.White
        Me.LblDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDateTime.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDateTime.Location = New System.Drawing.Point(257, 611)
        Me.LblDateTime.Name = "LblDateTime"
        Me.LblDateTime.Size = New System.Drawing.Size(367, 62)
        Me.LblDateTime.TabIndex = 845
        Me.LblDateTime.Text = "Date and Time"
        Me.LblDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'PnlExit
        '
        Me.PnlExit.BackColor = System.Drawing.Color.White
        Me.PnlExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlExit.Controls.Add(Me.CmdExitGraphLogo)
        Me.PnlExit.Controls.Add(Me.CmdExitGraph)
        Me.PnlExit.Controls.Add(Me.CmdTop5Logo)
        Me.PnlExit.Controls.Add(Me.CmdTop5)
        Me.PnlExit.Controls.Add(Me.CmdPrivateExitLogo)
        Me.PnlExit.Controls.Add(Me.CmdPrivateExit)
        Me.PnlExit.Controls.Add(Me.CmdAddFacLivLogo)
        Me.PnlExit.Controls.Add(Me.CmdClientLogo)
        Me.PnlExit.Controls.Add(Me.CmdAddFacLiv)
        Me.PnlExit.Controls.Add(Me.CmdExitLogo)
        Me.PnlExit.Controls.Add(Me.CmdClient)
        Me.PnlExit.Controls.Add(Me.Label3)
        Me.PnlExit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlExit.Location = New System.Drawing.Point(4, 109)
        Me.PnlExit.Name = "PnlExit"
        Me.PnlExit.Size = New System.Drawing.Size(192, 14)
        Me.PnlExit.TabIndex = 156
        '
        'CmdExitGraphLogo
        '
        Me.CmdExitGraphLogo.BackColor = System.Drawing.Color.Transparent
        Me.CmdExitGraphLogo.Location = New System.Drawing.Point(4, 143)
        Me.CmdExitGraphLogo.Name = "CmdExitGraphLogo"
        Me.CmdExitGraphLogo.Size = New System.Drawing.Size(24, 24)
        Me.CmdExitGraphLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdExitGraphLogo.TabIndex = 17
        Me.CmdExitGraphLogo.TabStop = False
        '
        'CmdExitGraph
        '
        Me.CmdExitGraph.AutoSize = True
        Me.CmdExitGraph.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdExitGraph.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExitGraph.Location = New System.Drawing.Point(32, 145)
        Me.CmdExitGraph.Name = "CmdExitGraph"
        Me.CmdExitGraph.Size = New System.Drawing.Size(87, 19)
        Me.CmdExitGraph.TabIndex = 16
        Me.CmdExitGraph.Text = "Diagramme"
        '
        'CmdTop5Logo
        '
        Me.CmdTop5Logo.BackColor = System.Drawing.Color.Transparent
        Me.CmdTop5Logo.Image = CType(resources.GetObject("CmdTop5Logo.Image"), System.Drawing.Image)
        Me.CmdTop5Logo.Location = New System.Drawing.Point(4, 116)
        Me.CmdTop5Logo.Name = "CmdTop5Logo"
        Me.CmdTop5Logo.Size = New System.Drawing.Size(24, 24)
        Me.CmdTop5Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdTop5Logo.TabIndex = 15
        Me.CmdTop5Logo.TabStop = False
        '
        'CmdTop5
        '
        Me.CmdTop5.AutoSize = True
        Me.CmdTop5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdTop5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdTop5.Location = New System.Drawing.Point(32, 118)
        Me.CmdTop5.Name = "CmdTop5"
        Me.CmdTop5.Size = New System.Drawing.Size(94, 19)
        Me.CmdTop5.TabIndex = 14
        Me.CmdTop5.Text = "Top 5 clients"
        '
        'CmdPrivateExitLogo
        '
        Me.CmdPrivateExitLogo.BackColor = System.Drawing.Color.Transparent
        Me.CmdPrivateExitLogo.Location = New System.Drawing.Point(4, 35)
        Me.CmdPrivateExitLogo.Name = "CmdPrivateExitLogo"
        Me.CmdPrivateExitLogo.Size = New System.Drawing.Size(24, 24)
        Me.CmdPrivateExitLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdPrivateExitLogo.TabIndex = 12
        Me.CmdPrivateExitLogo.TabStop = False
        '
        'CmdPrivateExit
        '
        Me.CmdPrivateExit.AutoSize = True
        Me.CmdPrivateExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdPrivateExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPrivateExit.Location = New System.Drawing.Point(32, 37)
        Me.CmdPrivateExit.Name = "CmdPrivateExit"
        Me.CmdPrivateExit.Size = New System.Drawing.Size(96, 19)
        Me.CmdPrivateExit.TabIndex = 10
        Me.CmdPrivateExit.Text = "Sortie privée"
        '
        'CmdAddFacLivLogo
        '
        Me.CmdAddFacLivLogo.BackColor = System.Drawing.Color.Transparent
        Me.CmdAddFacLivLogo.Image = CType(resources.GetObject("CmdAddFacLivLogo.Image"), System.Drawing.Image)
        Me.CmdAddFacLivLogo.Location = New System.Drawing.Point(4, 89)
        Me.CmdAddFacLivLogo.Name = "CmdAddFacLivLogo"
        Me.CmdAddFacLivLogo.Size = New System.Drawing.Size(24, 24)
        Me.CmdAddFacLivLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdAddFacLivLogo.TabIndex = 8
        Me.CmdAddFacLivLogo.TabStop = False
        '
        'CmdClientLogo
        '
        Me.CmdClientLogo.BackColor = System.Drawing.Color.Transparent
        Me.CmdClientLogo.Location = New System.Drawing.Point(4, 62)
        Me.CmdClientLogo.Name = "CmdClientLogo"
        Me.CmdClientLogo.Size = New System.Drawing.Size(24, 24)
        Me.CmdClientLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdClientLogo.TabIndex = 8
        Me.CmdClientLogo.TabStop = False
        '
        'CmdAddFacLiv
        '
        Me.CmdAddFacLiv.AutoSize = True
        Me.CmdAddFacLiv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAddFacLiv.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAddFacLiv.Location = New System.Drawing.Point(32, 91)
        Me.CmdAddFacLiv.Name = "CmdAddFacLiv"
        Me.CmdAddFacLiv.Size = New System.Drawing.Size(128, 19)
        Me.CmdAddFacLiv.TabIndex = 0
        Me.CmdAddFacLiv.Text = "Facture/Livraison"
        '
        'CmdExitLogo
        '
        Me.CmdExitLogo.BackColor = System.Drawing.Color.Transparent
        Me.CmdExitLogo.Location = New System.Drawing.Point(4, 8)
        Me.CmdExitLogo.Name = "CmdExitLogo"
        Me.CmdExitLogo.Size = New System.Drawing.Size(24, 24)
        Me.CmdExitLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CmdExitLogo.TabIndex = 8
        Me.CmdExitLogo.TabStop = False
        '
        'CmdClient
        '
        Me.CmdClient.AutoSize = True
        Me.CmdClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdClient.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClient.Location = New System.Drawing.Point(32, 64)
        Me.CmdClient.Name = "CmdClient"
        Me.CmdClient.Size = New System.Drawing.Size(48, 19)
        Me.CmdClient.TabIndex = 0
        Me.CmdClient.Text = "Client"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Sortie"
        '
        'TmrMenu
        '
        Me.TmrMenu.Interval = 1
        '
        'PnlLoading
        '
        Me.PnlLoading.BackColor = System.Drawing.Color.White
        Me.PnlLoading.Controls.Add(Me.PicLoadingGif)
        Me.PnlLoading.Controls.Add(Me.lbRTShow)
        Me.PnlLoading.Controls.Add(Me.PnlVirtualDevice)
        Me.PnlLoading.Controls.Add(Me.PnlRead)
        Me.PnlLoading.Controls.Add(Me.PicLoading)
        Me.PnlLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLoading.Location = New System.Drawing.Point(0, 55)
        Me.PnlLoading.Name = "PnlLoading"
        Me.PnlLoading.Size = New System.Drawing.Size(1046, 623)
        Me.PnlLoading.TabIndex = 12
        Me.PnlLoading.Visible = False
        '
        'PicLoadingGif
        '
        Me.PicLoadingGif.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicLoadingGif.Image = My.Resources.Resources.Loadingenrollgif
        Me.PicLoadingGif.Location = New System.Drawing.Point(0, 0)
        Me.PicLoadingGif.Name = "PicLoadingGif"
        Me.PicLoadingGif.Size = New System.Drawing.Size(1046, 120)
        Me.PicLoadingGif.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLoadingGif.TabIndex = 16
        Me.PicLoadingGif.TabStop = False
        '
        'PnlRead
        '
        Me.PnlRead.Controls.Add(Me.PnlStat)
        Me.PnlRead.Controls.Add(Me.LinkCancelAsync)
        Me.PnlRead.Controls.Add(Me.LblWriteCount)
        Me.PnlRead.Controls.Add(Me.LblReadCount)
        Me.PnlRead.Controls.Add(Me.Pic2B)
        Me.PnlRead.Controls.Add(Me.Pic1A)
        Me.PnlRead.Controls.Add(Me.Pic2Loading)
        Me.PnlRead.Controls.Add(Me.Pic1Loading)
        Me.PnlRead.Controls.Add(Me.LblReg)
        Me.PnlRead.Controls.Add(Me.LblTick)
        Me.PnlRead.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlRead.Location = New System.Drawing.Point(0, 547)
        Me.PnlRead.Name = "PnlRead"
        Me.PnlRead.Size = New System.Drawing.Size(1046, 76)
        Me.PnlRead.TabIndex = 772
        '
        'PnlStat
        '
        Me.PnlStat.Controls.Add(Me.LblOffPnt)
        Me.PnlStat.Controls.Add(Me.LblOnPnt)
        Me.PnlStat.Controls.Add(Me.PicOffPnt)
        Me.PnlStat.Controls.Add(Me.PicOnPnt)
        Me.PnlStat.Location = New System.Drawing.Point(331, 0)
        Me.PnlStat.Name = "PnlStat"
        Me.PnlStat.Size = New System.Drawing.Size(236, 76)
        Me.PnlStat.TabIndex = 848
        Me.PnlStat.Visible = False
        '
        'LblOffPnt
        '
        Me.LblOffPnt.AutoSize = True
        Me.LblOffPnt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOffPnt.ForeColor = System.Drawing.Color.Blue
        Me.LblOffPnt.Location = New System.Drawing.Point(51, 37)
        Me.LblOffPnt.Name = "LblOffPnt"
        Me.LblOffPnt.Size = New System.Drawing.Size(74, 21)
        Me.LblOffPnt.TabIndex = 791
        Me.LblOffPnt.Text = "0 ligne(s)"
        '
        'LblOnPnt
        '
        Me.LblOnPnt.AutoSize = True
        Me.LblOnPnt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOnPnt.ForeColor = System.Drawing.Color.Blue
        Me.LblOnPnt.Location = New System.Drawing.Point(51, 7)
        Me.LblOnPnt.Name = "LblOnPnt"
        Me.LblOnPnt.Size = New System.Drawing.Size(74, 21)
        Me.LblOnPnt.TabIndex = 790
        Me.LblOnPnt.Text = "0 ligne(s)"
        '
        'PicOffPnt
        '
        Me.PicOffPnt.BackColor = System.Drawing.Color.Salmon
        Me.PicOffPnt.Location = New System.Drawing.Point(21, 37)
        Me.PicOffPnt.Name = "PicOffPnt"
        Me.PicOffPnt.Size = New System.Drawing.Size(24, 24)
        Me.PicOffPnt.TabIndex = 789
        Me.PicOffPnt.TabStop = False
        '
        'PicOnPnt
        '
        Me.PicOnPnt.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.PicOnPnt.Location = New System.Drawing.Point(21, 7)
        Me.PicOnPnt.Name = "PicOnPnt"
        Me.PicOnPnt.Size = New System.Drawing.Size(24, 24)
        Me.PicOnPnt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicOnPnt.TabIndex = 788
        Me.PicOnPnt.TabStop = False
        '
        'LinkCancelAsync
        '
        Me.LinkCancelAsync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkCancelAsync.AutoSize = True
        Me.LinkCancelAsync.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LinkCancelAsync.Location = New System.Drawing.Point(890, 32)
        Me.LinkCancelAsync.Name = "LinkCancelAsync"
        Me.LinkCancelAsync.Size = New System.Drawing.Size(144, 21)
        Me.LinkCancelAsync.TabIndex = 847
        Me.LinkCancelAsync.TabStop = True
        Me.LinkCancelAsync.Text = "Annuler l'opération"
        '
        'LblWriteCount
        '
        Me.LblWriteCount.AutoSize = True
        Me.LblWriteCount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWriteCount.ForeColor = System.Drawing.Color.Blue
        Me.LblWriteCount.Location = New System.Drawing.Point(154, 37)
        Me.LblWriteCount.Name = "LblWriteCount"
        Me.LblWriteCount.Size = New System.Drawing.Size(89, 21)
        Me.LblWriteCount.TabIndex = 787
        Me.LblWriteCount.Text = "0/0 ligne(s)"
        '
        'LblReadCount
        '
        Me.LblReadCount.AutoSize = True
        Me.LblReadCount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblReadCount.ForeColor = System.Drawing.Color.Blue
        Me.LblReadCount.Location = New System.Drawing.Point(154, 7)
        Me.LblReadCount.Name = "LblReadCount"
        Me.LblReadCount.Size = New System.Drawing.Size(74, 21)
        Me.LblReadCount.TabIndex = 786
        Me.LblReadCount.Text = "0 ligne(s)"
        '
        'Pic2B
        '
        Me.Pic2B.Location = New System.Drawing.Point(124, 37)
        Me.Pic2B.Name = "Pic2B"
        Me.Pic2B.Size = New System.Drawing.Size(24, 24)
        Me.Pic2B.TabIndex = 785
        Me.Pic2B.TabStop = False
        '
        'Pic1A
        '
        Me.Pic1A.Location = New System.Drawing.Point(124, 7)
        Me.Pic1A.Name = "Pic1A"
        Me.Pic1A.Size = New System.Drawing.Size(24, 24)
        Me.Pic1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic1A.TabIndex = 784
        Me.Pic1A.TabStop = False
        '
        'Pic2Loading
        '
        Me.Pic2Loading.Location = New System.Drawing.Point(18, 37)
        Me.Pic2Loading.Name = "Pic2Loading"
        Me.Pic2Loading.Size = New System.Drawing.Size(24, 24)
        Me.Pic2Loading.TabIndex = 779
        Me.Pic2Loading.TabStop = False
        '
        'Pic1Loading
        '
        Me.Pic1Loading.Location = New System.Drawing.Point(18, 7)
        Me.Pic1Loading.Name = "Pic1Loading"
        Me.Pic1Loading.Size = New System.Drawing.Size(24, 24)
        Me.Pic1Loading.TabIndex = 778
        Me.Pic1Loading.TabStop = False
        '
        'LblReg
        '
        Me.LblReg.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblReg.Location = New System.Drawing.Point(48, 37)
        Me.LblReg.Name = "LblReg"
        Me.LblReg.Size = New System.Drawing.Size(72, 24)
        Me.LblReg.TabIndex = 773
        Me.LblReg.Text = "Écriture"
        '
        'LblTick
        '
        Me.LblTick.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTick.Location = New System.Drawing.Point(48, 7)
        Me.LblTick.Name = "LblTick"
        Me.LblTick.Size = New System.Drawing.Size(72, 24)
        Me.LblTick.TabIndex = 772
        Me.LblTick.Text = "Lecture"
        '
        'PicLoading
        '
        Me.PicLoading.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicLoading.BackgroundImage = My.Resources.Resources.backloading
        Me.PicLoading.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicLoading.Image = CType(resources.GetObject("PicLoading.Image"), System.Drawing.Image)
        Me.PicLoading.Location = New System.Drawing.Point(0, 124)
        Me.PicLoading.Name = "PicLoading"
        Me.PicLoading.Size = New System.Drawing.Size(1046, 420)
        Me.PicLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLoading.TabIndex = 15
        Me.PicLoading.TabStop = False
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'BackgroundWorker4
        '
        Me.BackgroundWorker4.WorkerSupportsCancellation = True
        '
        'BackgroundWorker5
        '
        Me.BackgroundWorker5.WorkerSupportsCancellation = True
        '
        'BackgroundWorker10
        '
        Me.BackgroundWorker10.WorkerSupportsCancellation = True
        '
        'BackgroundWorker6
        '
        Me.BackgroundWorker6.WorkerSupportsCancellation = True
        '
        'BackgroundWorker7
        '
        Me.BackgroundWorker7.WorkerSupportsCancellation = True
        '
        'BackgroundWorker8
        '
        Me.BackgroundWorker8.WorkerSupportsCancellation = True
        '
        'BackgroundWorker9
        '
        Me.BackgroundWorker9.WorkerSupportsCancellation = True
        '
        'TmrMenu2
        '
        Me.TmrMenu2.Interval = 1
        '
        'TmrHideMenu
        '
        Me.TmrHideMenu.Enabled = True
        Me.TmrHideMenu.Interval = 1000
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "green32.png")
        Me.ImageList2.Images.SetKeyName(1, "red32.png")
        Me.ImageList2.Images.SetKeyName(2, "online32.png")
        Me.ImageList2.Images.SetKeyName(3, "offline32.png")
        Me.ImageList2.Images.SetKeyName(4, "lightgreen32.png")
        Me.ImageList2.Images.SetKeyName(5, "lightred32.png")
        Me.ImageList2.Images.SetKeyName(6, "smileysmile32.png")
        Me.ImageList2.Images.SetKeyName(7, "smileyangry32.png")
        Me.ImageList2.Images.SetKeyName(8, "prisesgreen32.png")
        Me.ImageList2.Images.SetKeyName(9, "prisesred32.png")
        '
        'ListDevicesConnection
        '
        Me.ListDevicesConnection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListDevicesConnection.BackColor = System.Drawing.Color.White
        Me.ListDevicesConnection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListDevicesConnection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lib_pnt, Me.state, Me.id, Me.type, Me.ip, Me.port, Me.colorHeader, Me.id_cmp, Me.num_count, Me.autocnx, Me.autolog})
        Me.ListDevicesConnection.ContextMenuStrip = Me.CMS
        Me.ListDevicesConnection.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListDevicesConnection.ForeColor = System.Drawing.Color.Black
        Me.ListDevicesConnection.FullRowSelect = True
        Me.ListDevicesConnection.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListDevicesConnection.HideSelection = False
        Me.ListDevicesConnection.LargeImageList = Me.ImageList2
        Me.ListDevicesConnection.Location = New System.Drawing.Point(6, 104)
        Me.ListDevicesConnection.MultiSelect = False
        Me.ListDevicesConnection.Name = "ListDevicesConnection"
        Me.ListDevicesConnection.Scrollable = False
        Me.ListDevicesConnection.Size = New System.Drawing.Size(245, 569)
        Me.ListDevicesConnection.SmallImageList = Me.ImageList2
        Me.ListDevicesConnection.TabIndex = 753
        Me.ListDevicesConnection.UseCompatibleStateImageBehavior = False
        Me.ListDevicesConnection.View = System.Windows.Forms.View.Tile
        '
        'lib_pnt
        '
        Me.lib_pnt.Text = "Libellé"
        Me.lib_pnt.Width = 50
        '
        'state
        '
        Me.state.Text = "État"
        Me.state.Width = 50
        '
        'id
        '
        Me.id.Width = 0
        '
        'type
        '
        Me.type.Width = 0
        '
        'ip
        '
        Me.ip.Width = 0
        '
        'port
        '
        Me.port.Width = 0
        '
        'color
        '
        Me.colorHeader.Width = 0
        '
        'id_cmp
        '
        Me.id_cmp.Text = "id_cmp"
        Me.id_cmp.Width = 0
        '
        'num_count
        '
        Me.num_count.Text = "num_count"
        Me.num_count.Width = 0
        '
        'autocnx
        '
        Me.autocnx.Text = "autocnx"
        Me.autocnx.Width = 0
        '
        'autolog
        '
        Me.autolog.Text = "autolog"
        Me.autolog.Width = 0
        '
        'CMS
        '
        Me.CMS.BackColor = System.Drawing.SystemColors.Control
        ' No BackgroundImage (it was the plain white cmsbackgrounwhite): under Mono a ContextMenuStrip with one draws its items black.
        Me.CMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SplitCMSConnect, Me.ToolStripSeparator5, Me.CMSGeneralLogData, Me.CMSGeneralLogDataDate, Me.CMSRecordCount, Me.CMSClearGLog, Me.ToolStripSeparator10, Me.CMSPersInfos, Me.CMSUploadPersInfos, Me.CMSGeneralLogDataFromUSB, Me.CMSGeneralLogDataFromMdb, Me.ToolStripSeparator12, Me.CMSClearAdminsPrivileges, Me.CMSSynchronizeTime, Me.ToolStripMenuItem13, Me.CmsDeviceInfos, Me.CMSPing})
        Me.CMS.Name = "CMS"
        Me.CMS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.CMS.Size = New System.Drawing.Size(339, 522)
        '
        'SplitCMSConnect
        '
        Me.SplitCMSConnect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SplitCMSConnect.Name = "SplitCMSConnect"
        Me.SplitCMSConnect.Size = New System.Drawing.Size(338, 38)
        Me.SplitCMSConnect.Text = "&Connecter"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(335, 6)
        '
        'CMSGeneralLogData
        '
        Me.CMSGeneralLogData.Image = My.Resources.Resources.logdata32
        Me.CMSGeneralLogData.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSGeneralLogData.Name = "CMSGeneralLogData"
        Me.CMSGeneralLogData.Size = New System.Drawing.Size(338, 38)
        Me.CMSGeneralLogData.Text = "&Télécharger les pointages"
        '
        'CMSGeneralLogDataDate
        '
        Me.CMSGeneralLogDataDate.Image = My.Resources.Resources.logdatadate32
        Me.CMSGeneralLogDataDate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSGeneralLogDataDate.Name = "CMSGeneralLogDataDate"
        Me.CMSGeneralLogDataDate.Size = New System.Drawing.Size(338, 38)
        Me.CMSGeneralLogDataDate.Text = "&Télécharger les pointages par date"
        '
        'CMSRecordCount
        '
        Me.CMSRecordCount.Image = My.Resources.Resources.count32
        Me.CMSRecordCount.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSRecordCount.Name = "CMSRecordCount"
        Me.CMSRecordCount.Size = New System.Drawing.Size(338, 38)
        Me.CMSRecordCount.Text = "&Nombre des pointages"
        '
        'CMSClearGLog
        '
        Me.CMSClearGLog.Image = My.Resources.Resources.clear32
        Me.CMSClearGLog.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSClearGLog.Name = "CMSClearGLog"
        Me.CMSClearGLog.Size = New System.Drawing.Size(338, 38)
        Me.CMSClearGLog.Text = "&Supprimer les pointages"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(335, 6)
        '
        'CMSPersInfos
        '
        Me.CMSPersInfos.Image = My.Resources.Resources.downloadpersinfos32
        Me.CMSPersInfos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSPersInfos.Name = "CMSPersInfos"
        Me.CMSPersInfos.Size = New System.Drawing.Size(338, 38)
        Me.CMSPersInfos.Text = "&Télécharger les infos des personnels"
        '
        'CMSUploadPersInfos
        '
        Me.CMSUploadPersInfos.Image = My.Resources.Resources.uploadpersinfos32
        Me.CMSUploadPersInfos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSUploadPersInfos.Name = "CMSUploadPersInfos"
        Me.CMSUploadPersInfos.Size = New System.Drawing.Size(338, 38)
        Me.CMSUploadPersInfos.Text = "&Envoyer les infos des personnels"
        '
        'CMSGeneralLogDataFromUSB
        '
        Me.CMSGeneralLogDataFromUSB.Image = My.Resources.Resources.usb32
        Me.CMSGeneralLogDataFromUSB.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSGeneralLogDataFromUSB.Name = "CMSGeneralLogDataFromUSB"
        Me.CMSGeneralLogDataFromUSB.Size = New System.Drawing.Size(338, 38)
        Me.CMSGeneralLogDataFromUSB.Text = "&Télécharger les pointages via USB"
        '
        'CMSGeneralLogDataFromMdb
        '
        Me.CMSGeneralLogDataFromMdb.Image = My.Resources.Resources.accessmdb32
        Me.CMSGeneralLogDataFromMdb.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSGeneralLogDataFromMdb.Name = "CMSGeneralLogDataFromMdb"
        Me.CMSGeneralLogDataFromMdb.Size = New System.Drawing.Size(338, 38)
        Me.CMSGeneralLogDataFromMdb.Text = "&Télécharger les pointages via MDB"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(335, 6)
        '
        'CMSClearAdminsPrivileges
        '
        Me.CMSClearAdminsPrivileges.Image = My.Resources.Resources.clearadminsprivileges32
        Me.CMSClearAdminsPrivileges.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSClearAdminsPrivileges.Name = "CMSClearAdminsPrivileges"
        Me.CMSClearAdminsPrivileges.Size = New System.Drawing.Size(338, 38)
        Me.CMSClearAdminsPrivileges.Text = "&Supprimer les privilèges d'administrateurs"
        '
        'CMSSynchronizeTime
        '
        Me.CMSSynchronizeTime.Image = My.Resources.Resources.time32
        Me.CMSSynchronizeTime.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSSynchronizeTime.Name = "CMSSynchronizeTime"
        Me.CMSSynchronizeTime.Size = New System.Drawing.Size(338, 38)
        Me.CMSSynchronizeTime.Text = "&Synchroniser l'heure de la machine"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(335, 6)
        '
        'CmsDeviceInfos
        '
        Me.CmsDeviceInfos.Image = My.Resources.Resources.deviceinfos32
        Me.CmsDeviceInfos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CmsDeviceInfos.Name = "CmsDeviceInfos"
        Me.CmsDeviceInfos.Size = New System.Drawing.Size(338, 38)
        Me.CmsDeviceInfos.Text = "&À propos la machine"
        '
        'CMSPing
        '
        Me.CMSPing.Image = My.Resources.Resources.ping32
        Me.CMSPing.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMSPing.Name = "CMSPing"
        Me.CMSPing.Size = New System.Drawing.Size(338, 38)
        Me.CMSPing.Text = "&Ping sur l'adresse IP de la machine"
        '
        'BackgroundWorker11
        '
        Me.BackgroundWorker11.WorkerSupportsCancellation = True
        '
        'BackgroundWorker12
        '
        Me.BackgroundWorker12.WorkerSupportsCancellation = True
        '
        'ImportUSBBackgroundWorker
        '
        Me.ImportUSBBackgroundWorker.WorkerSupportsCancellation = True
        '
        'ImportFromFileBackgroundWorker
        '
        Me.ImportFromFileBackgroundWorker.WorkerSupportsCancellation = True
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'BackgroundWorker13
        '
        Me.BackgroundWorker13.WorkerSupportsCancellation = True
        '
        'BackgroundWorker14
        '
        Me.BackgroundWorker14.WorkerSupportsCancellation = True
        '
        'BackgroundWorker15
        '
        Me.BackgroundWorker15.WorkerSupportsCancellation = True
        '
        'BackgroundWorker16
        '
        Me.BackgroundWorker16.WorkerSupportsCancellation = True
        '
        'BackgroundWorker17
        '
        Me.BackgroundWorker17.WorkerSupportsCancellation = True
        '
        'BackgroundWorker18
        '
        Me.BackgroundWorker18.WorkerSupportsCancellation = True
        '
        'BackgroundWorker19
        '
        Me.BackgroundWorker19.WorkerSupportsCancellation = True
        '
        'BackgroundWorker20
        '
        Me.BackgroundWorker20.WorkerSupportsCancellation = True
        '
        'BackgroundWorkerImportMdb
        '
        Me.BackgroundWorkerImportMdb.WorkerSupportsCancellation = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Image = My.Resources.Resources.device32
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(6, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(245, 40)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Machines"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicBeta
        '
        Me.PicBeta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicBeta.BackColor = System.Drawing.Color.White
        Me.PicBeta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBeta.Location = New System.Drawing.Point(724, 61)
        Me.PicBeta.Name = "PicBeta"
        Me.PicBeta.Size = New System.Drawing.Size(316, 122)
        Me.PicBeta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBeta.TabIndex = 838
        Me.PicBeta.TabStop = False
        '
        'PnlRealTime
        '
        Me.PnlRealTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlRealTime.BackColor = System.Drawing.Color.White
        Me.PnlRealTime.BackgroundImage = My.Resources.Resources.realtime128
        Me.PnlRealTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PnlRealTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlRealTime.Controls.Add(Me.TxtLbl)
        Me.PnlRealTime.Controls.Add(Me.PicPers)
        Me.PnlRealTime.Location = New System.Drawing.Point(630, 541)
        Me.PnlRealTime.Name = "PnlRealTime"
        Me.PnlRealTime.Size = New System.Drawing.Size(410, 132)
        Me.PnlRealTime.TabIndex = 842
        '
        'TxtLbl
        '
        Me.TxtLbl.BackColor = System.Drawing.Color.Transparent
        Me.TxtLbl.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtLbl.Font = New System.Drawing.Font("Engravers MT", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TxtLbl.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TxtLbl.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtLbl.Location = New System.Drawing.Point(0, 0)
        Me.TxtLbl.Name = "TxtLbl"
        Me.TxtLbl.Size = New System.Drawing.Size(408, 38)
        Me.TxtLbl.TabIndex = 653
        Me.TxtLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicPers
        '
        Me.PicPers.BackColor = System.Drawing.Color.Transparent
        Me.PicPers.Location = New System.Drawing.Point(163, 43)
        Me.PicPers.Name = "PicPers"
        Me.PicPers.Size = New System.Drawing.Size(84, 84)
        Me.PicPers.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPers.TabIndex = 654
        Me.PicPers.TabStop = False
        '
        'BtnHSPnlEnter
        '
        Me.BtnHSPnlEnter.BackColor = System.Drawing.SystemColors.HotTrack
        Me.BtnHSPnlEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHSPnlEnter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHSPnlEnter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHSPnlEnter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHSPnlEnter.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHSPnlEnter.ForeColor = System.Drawing.Color.White
        Me.BtnHSPnlEnter.Image = CType(resources.GetObject("BtnHSPnlEnter.Image"), System.Drawing.Image)
        Me.BtnHSPnlEnter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnHSPnlEnter.Location = New System.Drawing.Point(1, 1)
        Me.BtnHSPnlEnter.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnHSPnlEnter.Name = "BtnHSPnlEnter"
        Me.BtnHSPnlEnter.Size = New System.Drawing.Size(198, 20)
        Me.BtnHSPnlEnter.TabIndex = 1
        Me.BtnHSPnlEnter.Text = "&Entrée"
        Me.BtnHSPnlEnter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHSPnlEnter.UseVisualStyleBackColor = False
        '
        'BtnHSPnlStock
        '
        Me.BtnHSPnlStock.BackColor = System.Drawing.SystemColors.HotTrack
        Me.BtnHSPnlStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHSPnlStock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHSPnlStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHSPnlStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHSPnlStock.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHSPnlStock.ForeColor = System.Drawing.Color.White
        Me.BtnHSPnlStock.Image = CType(resources.GetObject("BtnHSPnlStock.Image"), System.Drawing.Image)
        Me.BtnHSPnlStock.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnHSPnlStock.Location = New System.Drawing.Point(1, 63)
        Me.BtnHSPnlStock.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnHSPnlStock.Name = "BtnHSPnlStock"
        Me.BtnHSPnlStock.Size = New System.Drawing.Size(243, 30)
        Me.BtnHSPnlStock.TabIndex = 2
        Me.BtnHSPnlStock.Text = "&Stock"
        Me.BtnHSPnlStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHSPnlStock.UseVisualStyleBackColor = False
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Image = My.Resources.Resources.help32
        Me.ToolStripMenuItem15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(168, 38)
        Me.ToolStripMenuItem15.Text = "&Aide"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(165, 6)
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1046, 700)
        Me.Controls.Add(Me.PnlLoading)
        Me.Controls.Add(Me.ListDevicesConnection)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelEnroll)
        Me.Controls.Add(Me.PnlTitle)
        Me.Controls.Add(Me.PicBeta)
        Me.Controls.Add(Me.PnlRealTime)
        Me.Controls.Add(Me.LblCompany)
        Me.Controls.Add(Me.LblDateTime)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1046, 716)
        Me.Name = "MainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Priteno StaffManager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelEnroll.ResumeLayout(False)
        Me.PnlVirtualDevice.ResumeLayout(False)
        Me.PnlVirtualDevice.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PnlTitle.ResumeLayout(False)
        Me.PnlTitle.PerformLayout()
        CType(Me.PicPanelTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBetaActivation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlExit.ResumeLayout(False)
        Me.PnlExit.PerformLayout()
        CType(Me.CmdExitGraphLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdTop5Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdPrivateExitLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdAddFacLivLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdClientLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdExitLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLoading.ResumeLayout(False)
        CType(Me.PicLoadingGif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRead.ResumeLayout(False)
        Me.PnlRead.PerformLayout()
        Me.PnlStat.ResumeLayout(False)
        Me.PnlStat.PerformLayout()
        CType(Me.PicOffPnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOnPnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2Loading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic1Loading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        CType(Me.PicBeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRealTime.ResumeLayout(False)
        CType(Me.PicPers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
