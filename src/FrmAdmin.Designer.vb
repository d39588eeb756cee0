<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdmin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdmin))
        Me.LinkProductKey = New System.Windows.Forms.LinkLabel()
        Me.LblDBLoacation = New System.Windows.Forms.Label()
        Me.LinkDatabase = New System.Windows.Forms.LinkLabel()
        Me.TxtTitle = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkSauveParam = New System.Windows.Forms.LinkLabel()
        Me.AutoUpdateCheckBox = New System.Windows.Forms.CheckBox()
        Me.LinkShortCut = New System.Windows.Forms.LinkLabel()
        Me.AddCompanyNameCheckBox = New System.Windows.Forms.CheckBox()
        Me.TxtMatriculeLength = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkSharedDB = New System.Windows.Forms.LinkLabel()
        Me.LinkReset = New System.Windows.Forms.LinkLabel()
        Me.LinkCreateDB = New System.Windows.Forms.LinkLabel()
        Me.TxtDevicesCount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CalendarCheckBox = New System.Windows.Forms.CheckBox()
        Me.ActivPlatformCheckBox = New System.Windows.Forms.CheckBox()
        Me.BackGroundWorkerCheckBox = New System.Windows.Forms.CheckBox()
        Me.VirtualDeviceCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MultiCmpModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.CorrespondenceCheckBox = New System.Windows.Forms.CheckBox()
        Me.CmbDeviceType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DisabledPersCheckBox = New System.Windows.Forms.CheckBox()
        Me.UpgradeReportsCheckBox = New System.Windows.Forms.CheckBox()
        Me.BackgroundReportCheckBox = New System.Windows.Forms.CheckBox()
        Me.LinkDonloadParam = New System.Windows.Forms.LinkLabel()
        Me.PingCtrCheckBox = New System.Windows.Forms.CheckBox()
        Me.TxtStartupPath = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkSelectFromDb = New System.Windows.Forms.LinkLabel()
        Me.LinkDeleteFromDb = New System.Windows.Forms.LinkLabel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.NumericUpDown()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkProductKey
        '
        Me.LinkProductKey.AutoSize = True
        Me.LinkProductKey.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LinkProductKey.Location = New System.Drawing.Point(12, 9)
        Me.LinkProductKey.Name = "LinkProductKey"
        Me.LinkProductKey.Size = New System.Drawing.Size(96, 17)
        Me.LinkProductKey.TabIndex = 0
        Me.LinkProductKey.TabStop = True
        Me.LinkProductKey.Text = "Clé de produit"
        Me.ToolTip1.SetToolTip(Me.LinkProductKey, "Clé de produit, option administrative.")
        '
        'LblDBLoacation
        '
        Me.LblDBLoacation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDBLoacation.Location = New System.Drawing.Point(13, 88)
        Me.LblDBLoacation.Name = "LblDBLoacation"
        Me.LblDBLoacation.Size = New System.Drawing.Size(618, 46)
        Me.LblDBLoacation.TabIndex = 9
        Me.LblDBLoacation.Text = "Emplacement de la base de données"
        '
        'LinkDatabase
        '
        Me.LinkDatabase.AutoSize = True
        Me.LinkDatabase.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkDatabase.Location = New System.Drawing.Point(12, 60)
        Me.LinkDatabase.Name = "LinkDatabase"
        Me.LinkDatabase.Size = New System.Drawing.Size(232, 17)
        Me.LinkDatabase.TabIndex = 10
        Me.LinkDatabase.TabStop = True
        Me.LinkDatabase.Text = "Emplacement de la base de données"
        Me.ToolTip1.SetToolTip(Me.LinkDatabase, "Changement de  l'emplacement de la base de données.")
        '
        'TxtTitle
        '
        Me.TxtTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtTitle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTitle.ForeColor = System.Drawing.Color.Black
        Me.TxtTitle.Location = New System.Drawing.Point(0, 540)
        Me.TxtTitle.Name = "TxtTitle"
        Me.TxtTitle.Size = New System.Drawing.Size(643, 27)
        Me.TxtTitle.TabIndex = 11
        Me.TxtTitle.Text = "Title"
        Me.TxtTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVersion
        '
        Me.LblVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersion.ForeColor = System.Drawing.Color.Red
        Me.LblVersion.Location = New System.Drawing.Point(13, 37)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(180, 13)
        Me.LblVersion.TabIndex = 12
        Me.LblVersion.Text = "Version"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NumericUpDown1.Location = New System.Drawing.Point(145, 202)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.ReadOnly = True
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 23)
        Me.NumericUpDown1.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(12, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 15)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "&SplashScreen timeout :"
        Me.ToolTip1.SetToolTip(Me.Label3, "Délai d'expiration de l'écran de démarrage.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(201, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "seconde(s)"
        '
        'LinkSauveParam
        '
        Me.LinkSauveParam.AutoSize = True
        Me.LinkSauveParam.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LinkSauveParam.Location = New System.Drawing.Point(13, 232)
        Me.LinkSauveParam.Name = "LinkSauveParam"
        Me.LinkSauveParam.Size = New System.Drawing.Size(278, 17)
        Me.LinkSauveParam.TabIndex = 23
        Me.LinkSauveParam.TabStop = True
        Me.LinkSauveParam.Text = "Sauvegarder les paramètres de l'application"
        Me.ToolTip1.SetToolTip(Me.LinkSauveParam, "Sauvegarder les paramètres de l'application," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sauvegarde autom" & _
                "atique à la sortie.")
        '
        'AutoUpdateCheckBox
        '
        Me.AutoUpdateCheckBox.AutoSize = True
        Me.AutoUpdateCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AutoUpdateCheckBox.Location = New System.Drawing.Point(16, 172)
        Me.AutoUpdateCheckBox.Name = "AutoUpdateCheckBox"
        Me.AutoUpdateCheckBox.Size = New System.Drawing.Size(242, 19)
        Me.AutoUpdateCheckBox.TabIndex = 24
        Me.AutoUpdateCheckBox.Text = "Installation automatique des mises à jour"
        Me.ToolTip1.SetToolTip(Me.AutoUpdateCheckBox, "Installation automatique des mises à jour.")
        Me.AutoUpdateCheckBox.UseVisualStyleBackColor = True
        '
        'LinkShortCut
        '
        Me.LinkShortCut.AutoSize = True
        Me.LinkShortCut.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LinkShortCut.Location = New System.Drawing.Point(13, 142)
        Me.LinkShortCut.Name = "LinkShortCut"
        Me.LinkShortCut.Size = New System.Drawing.Size(204, 17)
        Me.LinkShortCut.TabIndex = 25
        Me.LinkShortCut.TabStop = True
        Me.LinkShortCut.Text = "Créer un raccourci sur le bureau"
        Me.ToolTip1.SetToolTip(Me.LinkShortCut, "Créer un raccourci sur le bureau, en option vous pouvez ajouter le nom de la soci" & _
                "été.")
        '
        'AddCompanyNameCheckBox
        '
        Me.AddCompanyNameCheckBox.AutoSize = True
        Me.AddCompanyNameCheckBox.Enabled = False
        Me.AddCompanyNameCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.AddCompanyNameCheckBox.Location = New System.Drawing.Point(226, 143)
        Me.AddCompanyNameCheckBox.Name = "AddCompanyNameCheckBox"
        Me.AddCompanyNameCheckBox.Size = New System.Drawing.Size(75, 19)
        Me.AddCompanyNameCheckBox.TabIndex = 26
        Me.AddCompanyNameCheckBox.Text = "+ Société"
        Me.AddCompanyNameCheckBox.UseVisualStyleBackColor = True
        '
        'TxtMatriculeLength
        '
        Me.TxtMatriculeLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TxtMatriculeLength.Location = New System.Drawing.Point(436, 228)
        Me.TxtMatriculeLength.MaxLength = 2
        Me.TxtMatriculeLength.Name = "TxtMatriculeLength"
        Me.TxtMatriculeLength.Size = New System.Drawing.Size(46, 20)
        Me.TxtMatriculeLength.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(302, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 15)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "&Longueur du matricule :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "Longueur du matricule personnel par défaut.")
        '
        'LinkSharedDB
        '
        Me.LinkSharedDB.AutoSize = True
        Me.LinkSharedDB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkSharedDB.Location = New System.Drawing.Point(285, 60)
        Me.LinkSharedDB.Name = "LinkSharedDB"
        Me.LinkSharedDB.Size = New System.Drawing.Size(169, 17)
        Me.LinkSharedDB.TabIndex = 33
        Me.LinkSharedDB.TabStop = True
        Me.LinkSharedDB.Text = "Base de données partagée"
        Me.ToolTip1.SetToolTip(Me.LinkSharedDB, "Sélection d'un emplacement d'une base de données partagée.")
        '
        'LinkReset
        '
        Me.LinkReset.AutoSize = True
        Me.LinkReset.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkReset.Location = New System.Drawing.Point(505, 60)
        Me.LinkReset.Name = "LinkReset"
        Me.LinkReset.Size = New System.Drawing.Size(81, 17)
        Me.LinkReset.TabIndex = 34
        Me.LinkReset.TabStop = True
        Me.LinkReset.Text = "Réinitialiser"
        Me.ToolTip1.SetToolTip(Me.LinkReset, "Réinitialisation de l'emplacement de la base de données par défaut.")
        '
        'LinkCreateDB
        '
        Me.LinkCreateDB.AutoSize = True
        Me.LinkCreateDB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkCreateDB.Location = New System.Drawing.Point(355, 142)
        Me.LinkCreateDB.Name = "LinkCreateDB"
        Me.LinkCreateDB.Size = New System.Drawing.Size(231, 17)
        Me.LinkCreateDB.TabIndex = 41
        Me.LinkCreateDB.TabStop = True
        Me.LinkCreateDB.Text = "Créer une nouvelle base de données"
        Me.ToolTip1.SetToolTip(Me.LinkCreateDB, "Créer une nouvelle base de données.")
        '
        'TxtDevicesCount
        '
        Me.TxtDevicesCount.Location = New System.Drawing.Point(436, 202)
        Me.TxtDevicesCount.MaxLength = 2
        Me.TxtDevicesCount.Name = "TxtDevicesCount"
        Me.TxtDevicesCount.Size = New System.Drawing.Size(46, 20)
        Me.TxtDevicesCount.TabIndex = 906
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(302, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 905
        Me.Label2.Text = "&Nombre des machines :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label2, "Nombre des machines autorisées pour l'utilisateur.")
        '
        'CalendarCheckBox
        '
        Me.CalendarCheckBox.AutoSize = True
        Me.CalendarCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CalendarCheckBox.Location = New System.Drawing.Point(305, 172)
        Me.CalendarCheckBox.Name = "CalendarCheckBox"
        Me.CalendarCheckBox.Size = New System.Drawing.Size(233, 19)
        Me.CalendarCheckBox.TabIndex = 907
        Me.CalendarCheckBox.Text = "Initialisation automatique du calendrier"
        Me.ToolTip1.SetToolTip(Me.CalendarCheckBox, "Initialisation automatique du calendrier lors de l'ajout d'un nouveau personnel.")
        Me.CalendarCheckBox.UseVisualStyleBackColor = True
        '
        'ActivPlatformCheckBox
        '
        Me.ActivPlatformCheckBox.AutoSize = True
        Me.ActivPlatformCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ActivPlatformCheckBox.Location = New System.Drawing.Point(488, 203)
        Me.ActivPlatformCheckBox.Name = "ActivPlatformCheckBox"
        Me.ActivPlatformCheckBox.Size = New System.Drawing.Size(136, 19)
        Me.ActivPlatformCheckBox.TabIndex = 908
        Me.ActivPlatformCheckBox.Text = "Activer la plateforme"
        Me.ActivPlatformCheckBox.UseVisualStyleBackColor = True
        '
        'BackGroundWorkerCheckBox
        '
        Me.BackGroundWorkerCheckBox.AutoSize = True
        Me.BackGroundWorkerCheckBox.Enabled = False
        Me.BackGroundWorkerCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BackGroundWorkerCheckBox.Location = New System.Drawing.Point(488, 229)
        Me.BackGroundWorkerCheckBox.Name = "BackGroundWorkerCheckBox"
        Me.BackGroundWorkerCheckBox.Size = New System.Drawing.Size(128, 19)
        Me.BackGroundWorkerCheckBox.TabIndex = 909
        Me.BackGroundWorkerCheckBox.Text = "BackgroundWorker"
        Me.BackGroundWorkerCheckBox.UseVisualStyleBackColor = True
        '
        'VirtualDeviceCheckBox
        '
        Me.VirtualDeviceCheckBox.AutoSize = True
        Me.VirtualDeviceCheckBox.Enabled = False
        Me.VirtualDeviceCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.VirtualDeviceCheckBox.Location = New System.Drawing.Point(204, 36)
        Me.VirtualDeviceCheckBox.Name = "VirtualDeviceCheckBox"
        Me.VirtualDeviceCheckBox.Size = New System.Drawing.Size(169, 19)
        Me.VirtualDeviceCheckBox.TabIndex = 910
        Me.VirtualDeviceCheckBox.Text = "Activer la machine virtuelle"
        Me.VirtualDeviceCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(201, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 15)
        Me.Label1.TabIndex = 911
        Me.Label1.Text = "&Chemin de démarrage :"
        Me.ToolTip1.SetToolTip(Me.Label1, "Chemin de démarrage de l'application, géré automatiquement à l'installation.")
        '
        'MultiCmpModeCheckBox
        '
        Me.MultiCmpModeCheckBox.AutoSize = True
        Me.MultiCmpModeCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MultiCmpModeCheckBox.Location = New System.Drawing.Point(428, 36)
        Me.MultiCmpModeCheckBox.Name = "MultiCmpModeCheckBox"
        Me.MultiCmpModeCheckBox.Size = New System.Drawing.Size(189, 19)
        Me.MultiCmpModeCheckBox.TabIndex = 913
        Me.MultiCmpModeCheckBox.Text = "Activer mode multiple sociétés"
        Me.ToolTip1.SetToolTip(Me.MultiCmpModeCheckBox, "Activation de l'ajout d'autres sociétés.")
        Me.MultiCmpModeCheckBox.UseVisualStyleBackColor = True
        '
        'CorrespondenceCheckBox
        '
        Me.CorrespondenceCheckBox.AutoSize = True
        Me.CorrespondenceCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CorrespondenceCheckBox.Location = New System.Drawing.Point(16, 257)
        Me.CorrespondenceCheckBox.Name = "CorrespondenceCheckBox"
        Me.CorrespondenceCheckBox.Size = New System.Drawing.Size(252, 19)
        Me.CorrespondenceCheckBox.TabIndex = 914
        Me.CorrespondenceCheckBox.Text = "Correspondance des matricules personnels"
        Me.ToolTip1.SetToolTip(Me.CorrespondenceCheckBox, "Activation de la correspondance des matricules personnels en cas où il y a une di" & _
                "fférence entre l'identifiant de la machine et le matricule personnel.")
        Me.CorrespondenceCheckBox.UseVisualStyleBackColor = True
        '
        'CmbDeviceType
        '
        Me.CmbDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDeviceType.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbDeviceType.FormattingEnabled = True
        Me.CmbDeviceType.Items.AddRange(New Object() {"Black&White", "IFace", "TFT", "Autres"})
        Me.CmbDeviceType.Location = New System.Drawing.Point(391, 443)
        Me.CmbDeviceType.Name = "CmbDeviceType"
        Me.CmbDeviceType.Size = New System.Drawing.Size(195, 23)
        Me.CmbDeviceType.TabIndex = 916
        Me.CmbDeviceType.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.Location = New System.Drawing.Point(271, 445)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 15)
        Me.Label6.TabIndex = 915
        Me.Label6.Text = "&Type des machines :"
        Me.Label6.Visible = False
        '
        'DisabledPersCheckBox
        '
        Me.DisabledPersCheckBox.AutoSize = True
        Me.DisabledPersCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DisabledPersCheckBox.Location = New System.Drawing.Point(16, 284)
        Me.DisabledPersCheckBox.Name = "DisabledPersCheckBox"
        Me.DisabledPersCheckBox.Size = New System.Drawing.Size(354, 19)
        Me.DisabledPersCheckBox.TabIndex = 917
        Me.DisabledPersCheckBox.Text = "Intégration des pointages pour les personnels actifs seulement"
        Me.ToolTip1.SetToolTip(Me.DisabledPersCheckBox, "Intégration des pointages pour les personnels actifs seulement.")
        Me.DisabledPersCheckBox.UseVisualStyleBackColor = True
        '
        'UpgradeReportsCheckBox
        '
        Me.UpgradeReportsCheckBox.AutoSize = True
        Me.UpgradeReportsCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.UpgradeReportsCheckBox.ForeColor = System.Drawing.Color.Green
        Me.UpgradeReportsCheckBox.Location = New System.Drawing.Point(16, 311)
        Me.UpgradeReportsCheckBox.Name = "UpgradeReportsCheckBox"
        Me.UpgradeReportsCheckBox.Size = New System.Drawing.Size(342, 19)
        Me.UpgradeReportsCheckBox.TabIndex = 918
        Me.UpgradeReportsCheckBox.Text = "Mettre à niveau les rapports vers la version 5.7 ou supérieure"
        Me.ToolTip1.SetToolTip(Me.UpgradeReportsCheckBox, "Activation de calcul des heures de travail ainsi les retards et les heures suppl" & _
                "émentaires selon des shifts de travail prédéfinies.")
        Me.UpgradeReportsCheckBox.UseVisualStyleBackColor = True
        '
        'BackgroundReportCheckBox
        '
        Me.BackgroundReportCheckBox.AutoSize = True
        Me.BackgroundReportCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BackgroundReportCheckBox.ForeColor = System.Drawing.Color.Red
        Me.BackgroundReportCheckBox.Location = New System.Drawing.Point(422, 311)
        Me.BackgroundReportCheckBox.Name = "BackgroundReportCheckBox"
        Me.BackgroundReportCheckBox.Size = New System.Drawing.Size(173, 19)
        Me.BackgroundReportCheckBox.TabIndex = 919
        Me.BackgroundReportCheckBox.Text = "Rapport des erreurs internes"
        Me.ToolTip1.SetToolTip(Me.BackgroundReportCheckBox, "Rapport des contraintes liées à la base donnée sur un fichier Log, répertoire 'St" & _
                "affManager'.")
        Me.BackgroundReportCheckBox.UseVisualStyleBackColor = True
        '
        'LinkDonloadParam
        '
        Me.LinkDonloadParam.AutoSize = True
        Me.LinkDonloadParam.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkDonloadParam.Location = New System.Drawing.Point(419, 283)
        Me.LinkDonloadParam.Name = "LinkDonloadParam"
        Me.LinkDonloadParam.Size = New System.Drawing.Size(196, 17)
        Me.LinkDonloadParam.TabIndex = 920
        Me.LinkDonloadParam.TabStop = True
        Me.LinkDonloadParam.Text = "Paramètres de téléchargement"
        Me.ToolTip1.SetToolTip(Me.LinkDonloadParam, "Paramètres de téléchargement des mises à jour de l'application.")
        '
        'PingCtrCheckBox
        '
        Me.PingCtrCheckBox.AutoSize = True
        Me.PingCtrCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PingCtrCheckBox.Location = New System.Drawing.Point(305, 257)
        Me.PingCtrCheckBox.Name = "PingCtrCheckBox"
        Me.PingCtrCheckBox.Size = New System.Drawing.Size(107, 19)
        Me.PingCtrCheckBox.TabIndex = 921
        Me.PingCtrCheckBox.Text = "Ping contrainte"
        Me.ToolTip1.SetToolTip(Me.PingCtrCheckBox, "Contrainte de ping de l'adresse Ip d'une machine avant la connexion.")
        Me.PingCtrCheckBox.UseVisualStyleBackColor = True
        '
        'TxtStartupPath
        '
        Me.TxtStartupPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "str_startup_path", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TxtStartupPath.Enabled = False
        Me.TxtStartupPath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TxtStartupPath.Location = New System.Drawing.Point(343, 9)
        Me.TxtStartupPath.Name = "TxtStartupPath"
        Me.TxtStartupPath.Size = New System.Drawing.Size(269, 23)
        Me.TxtStartupPath.TabIndex = 912
        Me.TxtStartupPath.Text = My.MySettings.Default.str_startup_path
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1000
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = My.Resources.Resources.Logo_Priteno_new
        Me.PictureBox1.Location = New System.Drawing.Point(0, 367)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(643, 173)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'LinkSelectFromDb
        '
        Me.LinkSelectFromDb.AutoSize = True
        Me.LinkSelectFromDb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkSelectFromDb.Location = New System.Drawing.Point(142, 341)
        Me.LinkSelectFromDb.Name = "LinkSelectFromDb"
        Me.LinkSelectFromDb.Size = New System.Drawing.Size(44, 17)
        Me.LinkSelectFromDb.TabIndex = 922
        Me.LinkSelectFromDb.TabStop = True
        Me.LinkSelectFromDb.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.LinkSelectFromDb, "Select data from database")
        '
        'LinkDeleteFromDb
        '
        Me.LinkDeleteFromDb.AutoSize = True
        Me.LinkDeleteFromDb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkDeleteFromDb.Location = New System.Drawing.Point(196, 341)
        Me.LinkDeleteFromDb.Name = "LinkDeleteFromDb"
        Me.LinkDeleteFromDb.Size = New System.Drawing.Size(48, 17)
        Me.LinkDeleteFromDb.TabIndex = 923
        Me.LinkDeleteFromDb.TabStop = True
        Me.LinkDeleteFromDb.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.LinkDeleteFromDb, "Select data from database")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(13, 342)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 925
        Me.Label22.Text = "&Année :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtYear
        '
        Me.TxtYear.BackColor = System.Drawing.Color.White
        Me.TxtYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtYear.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TxtYear.Location = New System.Drawing.Point(64, 339)
        Me.TxtYear.Maximum = New Decimal(New Integer() {2399, 0, 0, 0})
        Me.TxtYear.Minimum = New Decimal(New Integer() {1987, 0, 0, 0})
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.ReadOnly = True
        Me.TxtYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtYear.Size = New System.Drawing.Size(69, 22)
        Me.TxtYear.TabIndex = 924
        Me.TxtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtYear.Value = New Decimal(New Integer() {2012, 0, 0, 0})
        '
        'FrmAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(643, 567)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TxtYear)
        Me.Controls.Add(Me.LinkDeleteFromDb)
        Me.Controls.Add(Me.LinkSelectFromDb)
        Me.Controls.Add(Me.PingCtrCheckBox)
        Me.Controls.Add(Me.LinkDonloadParam)
        Me.Controls.Add(Me.BackgroundReportCheckBox)
        Me.Controls.Add(Me.UpgradeReportsCheckBox)
        Me.Controls.Add(Me.DisabledPersCheckBox)
        Me.Controls.Add(Me.CmbDeviceType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CorrespondenceCheckBox)
        Me.Controls.Add(Me.MultiCmpModeCheckBox)
        Me.Controls.Add(Me.TxtStartupPath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.VirtualDeviceCheckBox)
        Me.Controls.Add(Me.BackGroundWorkerCheckBox)
        Me.Controls.Add(Me.ActivPlatformCheckBox)
        Me.Controls.Add(Me.CalendarCheckBox)
        Me.Controls.Add(Me.TxtDevicesCount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LinkCreateDB)
        Me.Controls.Add(Me.LinkReset)
        Me.Controls.Add(Me.LinkSharedDB)
        Me.Controls.Add(Me.TxtMatriculeLength)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.AddCompanyNameCheckBox)
        Me.Controls.Add(Me.LinkShortCut)
        Me.Controls.Add(Me.AutoUpdateCheckBox)
        Me.Controls.Add(Me.LinkSauveParam)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LinkDatabase)
        Me.Controls.Add(Me.LblDBLoacation)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkProductKey)
        Me.Controls.Add(Me.TxtTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdmin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Administration"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkProductKey As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblDBLoacation As System.Windows.Forms.Label
    Friend WithEvents LinkDatabase As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtTitle As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkSauveParam As System.Windows.Forms.LinkLabel
    Friend WithEvents AutoUpdateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LinkShortCut As System.Windows.Forms.LinkLabel
    Friend WithEvents AddCompanyNameCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TxtMatriculeLength As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkSharedDB As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkReset As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkCreateDB As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtDevicesCount As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CalendarCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ActivPlatformCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BackGroundWorkerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VirtualDeviceCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TxtStartupPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MultiCmpModeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CorrespondenceCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CmbDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DisabledPersCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UpgradeReportsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundReportCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LinkDonloadParam As System.Windows.Forms.LinkLabel
    Friend WithEvents PingCtrCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkSelectFromDb As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkDeleteFromDb As System.Windows.Forms.LinkLabel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.NumericUpDown
End Class
