<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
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
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.DspLabel1 = New System.Windows.Forms.Label()
        Me.Pnl1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LinkWebsite = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCompany = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkMail = New System.Windows.Forms.LinkLabel()
        Me.Pnl2 = New System.Windows.Forms.Panel()
        Me.CmbPlatform = New System.Windows.Forms.ComboBox()
        Me.LabelPlatform = New System.Windows.Forms.Label()
        Me.CmdOK = New CloudToolkitN6.CloudDesktopButton()
        Me.CmdExit = New CloudToolkitN6.CloudDesktopButton()
        Me.CmbUsername = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TblLogoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet()
        Me.TblLogoTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblLogoTableAdapter()
        Me.LblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LblDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusAdmin = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Pnl3 = New System.Windows.Forms.Panel()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.Pic2 = New System.Windows.Forms.PictureBox()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.PnlConnection = New System.Windows.Forms.Panel()
        Me.CmdUpdates = New CloudToolkitN6.CloudDesktopButton()
        Me.CmdAbout = New CloudToolkitN6.CloudDesktopButton()
        Me.CmdExit2 = New CloudToolkitN6.CloudDesktopButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmdConnect = New CloudToolkitN6.CloudDesktopButton()
        Me.PnlTitle = New System.Windows.Forms.Panel()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.PicBeta = New System.Windows.Forms.PictureBox()
        Me.Pnl1.SuspendLayout()
        Me.Pnl2.SuspendLayout()
        CType(Me.TblLogoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.Pnl3.SuspendLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlConnection.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.UsernameLabel.Location = New System.Drawing.Point(16, 10)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(93, 13)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "&Nom d'utilisateur :"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.PasswordLabel.Location = New System.Drawing.Point(16, 36)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(78, 13)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "&Mot de passe :"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.PasswordTextBox.Location = New System.Drawing.Point(114, 33)
        Me.PasswordTextBox.MaxLength = 25
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.Size = New System.Drawing.Size(168, 21)
        Me.PasswordTextBox.TabIndex = 2
        Me.PasswordTextBox.UseSystemPasswordChar = True
        '
        'DspLabel1
        '
        Me.DspLabel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DspLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DspLabel1.ForeColor = System.Drawing.Color.Red
        Me.DspLabel1.Location = New System.Drawing.Point(0, 165)
        Me.DspLabel1.Name = "DspLabel1"
        Me.DspLabel1.Size = New System.Drawing.Size(298, 18)
        Me.DspLabel1.TabIndex = 1
        Me.DspLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pnl1
        '
        Me.Pnl1.BackColor = System.Drawing.Color.White
        Me.Pnl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl1.Controls.Add(Me.Label12)
        Me.Pnl1.Controls.Add(Me.LinkWebsite)
        Me.Pnl1.Controls.Add(Me.Label10)
        Me.Pnl1.Controls.Add(Me.TxtCompany)
        Me.Pnl1.Controls.Add(Me.Label9)
        Me.Pnl1.Controls.Add(Me.Label8)
        Me.Pnl1.Controls.Add(Me.DspLabel1)
        Me.Pnl1.Controls.Add(Me.Label7)
        Me.Pnl1.Controls.Add(Me.Label1)
        Me.Pnl1.Controls.Add(Me.Label3)
        Me.Pnl1.Controls.Add(Me.Label5)
        Me.Pnl1.Controls.Add(Me.Label4)
        Me.Pnl1.Controls.Add(Me.LinkMail)
        Me.Pnl1.Location = New System.Drawing.Point(12, 288)
        Me.Pnl1.Name = "Pnl1"
        Me.Pnl1.Size = New System.Drawing.Size(300, 185)
        Me.Pnl1.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 15)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "&Site web :"
        '
        'LinkWebsite
        '
        Me.LinkWebsite.AutoSize = True
        Me.LinkWebsite.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkWebsite.Location = New System.Drawing.Point(93, 142)
        Me.LinkWebsite.Name = "LinkWebsite"
        Me.LinkWebsite.Size = New System.Drawing.Size(55, 15)
        Me.LinkWebsite.TabIndex = 24
        Me.LinkWebsite.TabStop = True
        Me.LinkWebsite.Text = "Visiter ..."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(18, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 15)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "&Nom :"
        '
        'TxtCompany
        '
        Me.TxtCompany.AutoSize = True
        Me.TxtCompany.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCompany.ForeColor = System.Drawing.Color.Black
        Me.TxtCompany.Location = New System.Drawing.Point(93, 7)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(58, 15)
        Me.TxtCompany.TabIndex = 22
        Me.TxtCompany.Text = "Company"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 15)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "&GSM :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(18, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 15)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "&Tél-Fax : "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(18, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 15)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "&Siège social :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(93, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "10,Rue des Exemples 1000  Ville,Pays" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(93, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 15)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "70 000 101"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 15)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "&E-mail :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(93, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 15)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "90 000 202"
        '
        'LinkMail
        '
        Me.LinkMail.AutoSize = True
        Me.LinkMail.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkMail.Location = New System.Drawing.Point(93, 115)
        Me.LinkMail.Name = "LinkMail"
        Me.LinkMail.Size = New System.Drawing.Size(131, 15)
        Me.LinkMail.TabIndex = 16
        Me.LinkMail.TabStop = True
        Me.LinkMail.Text = "contact@vendor.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Pnl2
        '
        Me.Pnl2.BackColor = System.Drawing.Color.White
        Me.Pnl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl2.Controls.Add(Me.CmbPlatform)
        Me.Pnl2.Controls.Add(Me.LabelPlatform)
        Me.Pnl2.Controls.Add(Me.CmdOK)
        Me.Pnl2.Controls.Add(Me.CmdExit)
        Me.Pnl2.Controls.Add(Me.CmbUsername)
        Me.Pnl2.Controls.Add(Me.UsernameLabel)
        Me.Pnl2.Controls.Add(Me.PasswordTextBox)
        Me.Pnl2.Controls.Add(Me.PasswordLabel)
        Me.Pnl2.Location = New System.Drawing.Point(320, 288)
        Me.Pnl2.Name = "Pnl2"
        Me.Pnl2.Size = New System.Drawing.Size(300, 185)
        Me.Pnl2.TabIndex = 8
        '
        'CmbPlatform
        '
        Me.CmbPlatform.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPlatform.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPlatform.FormattingEnabled = True
        Me.CmbPlatform.Items.AddRange(New Object() {"Autonomie", "Priteno Soft", "Cedar Systems"})
        Me.CmbPlatform.Location = New System.Drawing.Point(114, 59)
        Me.CmbPlatform.Name = "CmbPlatform"
        Me.CmbPlatform.Size = New System.Drawing.Size(168, 21)
        Me.CmbPlatform.TabIndex = 9
        '
        'LabelPlatform
        '
        Me.LabelPlatform.AutoSize = True
        Me.LabelPlatform.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlatform.Location = New System.Drawing.Point(16, 62)
        Me.LabelPlatform.Name = "LabelPlatform"
        Me.LabelPlatform.Size = New System.Drawing.Size(66, 13)
        Me.LabelPlatform.TabIndex = 10
        Me.LabelPlatform.Text = "&Plateforme :"
        Me.LabelPlatform.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdOK
        '
        Me.CmdOK.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdOK.AnimationSpeed = 5
        Me.CmdOK.BackColor = System.Drawing.Color.Transparent
        Me.CmdOK.BackgroundOpacity = 100
        Me.CmdOK.BackgroundOpacity_MouseDown = 250
        Me.CmdOK.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdOK.BorderOpacity = 170
        Me.CmdOK.BorderWidth = 3
        Me.CmdOK.ControlText = "OK"
        Me.CmdOK.CornerRadius = 20
        Me.CmdOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdOK.DrawBlackTextBackground = True
        Me.CmdOK.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdOK.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOK.ForeColor = System.Drawing.Color.Black
        Me.CmdOK.Icon = Global.StaffManager.My.Resources.Resources.valider64
        Me.CmdOK.Location = New System.Drawing.Point(53, 86)
        Me.CmdOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(90, 90)
        Me.CmdOK.TabIndex = 3
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdExit.AnimationSpeed = 5
        Me.CmdExit.BackColor = System.Drawing.Color.Transparent
        Me.CmdExit.BackgroundOpacity = 100
        Me.CmdExit.BackgroundOpacity_MouseDown = 250
        Me.CmdExit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdExit.BorderOpacity = 170
        Me.CmdExit.BorderWidth = 3
        Me.CmdExit.ControlText = "Quitter"
        Me.CmdExit.CornerRadius = 20
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdExit.DrawBlackTextBackground = True
        Me.CmdExit.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.Black
        Me.CmdExit.Icon = Global.StaffManager.My.Resources.Resources.exit64
        Me.CmdExit.Location = New System.Drawing.Point(155, 86)
        Me.CmdExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(90, 90)
        Me.CmdExit.TabIndex = 4
        '
        'CmbUsername
        '
        Me.CmbUsername.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUsername.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbUsername.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.CmbUsername.FormattingEnabled = True
        Me.CmbUsername.Location = New System.Drawing.Point(114, 7)
        Me.CmbUsername.Name = "CmbUsername"
        Me.CmbUsername.Size = New System.Drawing.Size(168, 21)
        Me.CmbUsername.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'TblLogoBindingSource
        '
        Me.TblLogoBindingSource.DataMember = "TblLogo"
        Me.TblLogoBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollTrackingDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblLogoTableAdapter
        '
        Me.TblLogoTableAdapter.ClearBeforeFill = True
        '
        'LblTime
        '
        Me.LblTime.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime.ForeColor = System.Drawing.Color.Black
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(41, 32)
        Me.LblTime.Text = "Heure"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusStrip1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblDate, Me.LblTime, Me.ToolStripStatusAdmin})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 483)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(941, 37)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LblDate
        '
        Me.LblDate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDate.ForeColor = System.Drawing.Color.Black
        Me.LblDate.Image = Global.StaffManager.My.Resources.Resources.date32
        Me.LblDate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(65, 32)
        Me.LblDate.Text = "Date"
        '
        'ToolStripStatusAdmin
        '
        Me.ToolStripStatusAdmin.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripStatusAdmin.Image = Global.StaffManager.My.Resources.Resources.admin32
        Me.ToolStripStatusAdmin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripStatusAdmin.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusAdmin.IsLink = True
        Me.ToolStripStatusAdmin.Name = "ToolStripStatusAdmin"
        Me.ToolStripStatusAdmin.Size = New System.Drawing.Size(820, 32)
        Me.ToolStripStatusAdmin.Spring = True
        Me.ToolStripStatusAdmin.Text = "Administration"
        Me.ToolStripStatusAdmin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pnl3
        '
        Me.Pnl3.BackColor = System.Drawing.Color.DimGray
        Me.Pnl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl3.Controls.Add(Me.Pic1)
        Me.Pnl3.Controls.Add(Me.Pic2)
        Me.Pnl3.Controls.Add(Me.LblDescription)
        Me.Pnl3.Location = New System.Drawing.Point(629, 9)
        Me.Pnl3.Name = "Pnl3"
        Me.Pnl3.Size = New System.Drawing.Size(300, 464)
        Me.Pnl3.TabIndex = 30
        '
        'Pic1
        '
        Me.Pic1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pic1.Image = Global.StaffManager.My.Resources.Resources.piclogin1
        Me.Pic1.Location = New System.Drawing.Point(0, 108)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(298, 174)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic1.TabIndex = 26
        Me.Pic1.TabStop = False
        '
        'Pic2
        '
        Me.Pic2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pic2.Image = Global.StaffManager.My.Resources.Resources.piclogin2
        Me.Pic2.Location = New System.Drawing.Point(0, 282)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(298, 180)
        Me.Pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic2.TabIndex = 27
        Me.Pic2.TabStop = False
        '
        'LblDescription
        '
        Me.LblDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblDescription.Font = New System.Drawing.Font("Arial Narrow", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescription.ForeColor = System.Drawing.Color.White
        Me.LblDescription.Location = New System.Drawing.Point(0, 0)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(298, 105)
        Me.LblDescription.TabIndex = 28
        Me.LblDescription.Text = "Logiciel de Traitement des Pointages && Gestion des Présences"
        Me.LblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlConnection
        '
        Me.PnlConnection.BackgroundImage = CType(resources.GetObject("PnlConnection.BackgroundImage"), System.Drawing.Image)
        Me.PnlConnection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PnlConnection.Controls.Add(Me.CmdUpdates)
        Me.PnlConnection.Controls.Add(Me.CmdAbout)
        Me.PnlConnection.Controls.Add(Me.CmdExit2)
        Me.PnlConnection.Controls.Add(Me.Label2)
        Me.PnlConnection.Controls.Add(Me.CmdConnect)
        Me.PnlConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlConnection.Location = New System.Drawing.Point(0, 0)
        Me.PnlConnection.Name = "PnlConnection"
        Me.PnlConnection.Size = New System.Drawing.Size(941, 483)
        Me.PnlConnection.TabIndex = 17
        '
        'CmdUpdates
        '
        Me.CmdUpdates.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdUpdates.AnimationSpeed = 5
        Me.CmdUpdates.BackColor = System.Drawing.Color.Transparent
        Me.CmdUpdates.BackgroundOpacity = 100
        Me.CmdUpdates.BackgroundOpacity_MouseDown = 250
        Me.CmdUpdates.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdUpdates.BorderOpacity = 170
        Me.CmdUpdates.BorderWidth = 3
        Me.CmdUpdates.ControlText = "Mise à Jour"
        Me.CmdUpdates.CornerRadius = 20
        Me.CmdUpdates.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdUpdates.DrawBlackTextBackground = True
        Me.CmdUpdates.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdUpdates.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUpdates.ForeColor = System.Drawing.Color.Black
        Me.CmdUpdates.Icon = Global.StaffManager.My.Resources.Resources.updates64
        Me.CmdUpdates.Location = New System.Drawing.Point(211, 342)
        Me.CmdUpdates.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdUpdates.Name = "CmdUpdates"
        Me.CmdUpdates.Size = New System.Drawing.Size(96, 96)
        Me.CmdUpdates.TabIndex = 9
        '
        'CmdAbout
        '
        Me.CmdAbout.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdAbout.AnimationSpeed = 5
        Me.CmdAbout.BackColor = System.Drawing.Color.Transparent
        Me.CmdAbout.BackgroundOpacity = 100
        Me.CmdAbout.BackgroundOpacity_MouseDown = 250
        Me.CmdAbout.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdAbout.BorderOpacity = 170
        Me.CmdAbout.BorderWidth = 3
        Me.CmdAbout.ControlText = "À propos"
        Me.CmdAbout.CornerRadius = 20
        Me.CmdAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdAbout.DrawBlackTextBackground = True
        Me.CmdAbout.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdAbout.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAbout.ForeColor = System.Drawing.Color.Black
        Me.CmdAbout.Icon = Global.StaffManager.My.Resources.Resources.about64
        Me.CmdAbout.Location = New System.Drawing.Point(491, 342)
        Me.CmdAbout.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdAbout.Name = "CmdAbout"
        Me.CmdAbout.Size = New System.Drawing.Size(96, 96)
        Me.CmdAbout.TabIndex = 8
        '
        'CmdExit2
        '
        Me.CmdExit2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdExit2.AnimationSpeed = 5
        Me.CmdExit2.BackColor = System.Drawing.Color.Transparent
        Me.CmdExit2.BackgroundOpacity = 100
        Me.CmdExit2.BackgroundOpacity_MouseDown = 250
        Me.CmdExit2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdExit2.BorderOpacity = 170
        Me.CmdExit2.BorderWidth = 3
        Me.CmdExit2.ControlText = "Quitter"
        Me.CmdExit2.CornerRadius = 20
        Me.CmdExit2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdExit2.DrawBlackTextBackground = True
        Me.CmdExit2.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdExit2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit2.ForeColor = System.Drawing.Color.Black
        Me.CmdExit2.Icon = Global.StaffManager.My.Resources.Resources.exit64
        Me.CmdExit2.Location = New System.Drawing.Point(631, 342)
        Me.CmdExit2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdExit2.Name = "CmdExit2"
        Me.CmdExit2.Size = New System.Drawing.Size(96, 96)
        Me.CmdExit2.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Courier New", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(209, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(526, 73)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Not Activated"
        '
        'CmdConnect
        '
        Me.CmdConnect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdConnect.AnimationSpeed = 5
        Me.CmdConnect.BackColor = System.Drawing.Color.Transparent
        Me.CmdConnect.BackgroundOpacity = 100
        Me.CmdConnect.BackgroundOpacity_MouseDown = 250
        Me.CmdConnect.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdConnect.BorderOpacity = 170
        Me.CmdConnect.BorderWidth = 3
        Me.CmdConnect.ControlText = "Activation"
        Me.CmdConnect.CornerRadius = 20
        Me.CmdConnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdConnect.DrawBlackTextBackground = True
        Me.CmdConnect.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdConnect.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdConnect.ForeColor = System.Drawing.Color.Black
        Me.CmdConnect.Icon = Global.StaffManager.My.Resources.Resources.productkey64
        Me.CmdConnect.Location = New System.Drawing.Point(351, 342)
        Me.CmdConnect.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdConnect.Name = "CmdConnect"
        Me.CmdConnect.Size = New System.Drawing.Size(96, 96)
        Me.CmdConnect.TabIndex = 5
        '
        'PnlTitle
        '
        Me.PnlTitle.BackgroundImage = Global.StaffManager.My.Resources.Resources.LogoStaffManager
        Me.PnlTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PnlTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlTitle.Location = New System.Drawing.Point(12, 9)
        Me.PnlTitle.Name = "PnlTitle"
        Me.PnlTitle.Size = New System.Drawing.Size(608, 100)
        Me.PnlTitle.TabIndex = 25
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogoPictureBox.DataBindings.Add(New System.Windows.Forms.Binding("Image", Me.TblLogoBindingSource, "Logo", True))
        Me.LogoPictureBox.Location = New System.Drawing.Point(320, 116)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(300, 165)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 16
        Me.LogoPictureBox.TabStop = False
        '
        'PicBeta
        '
        Me.PicBeta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBeta.Image = Global.StaffManager.My.Resources.Resources.Vbeta
        Me.PicBeta.Location = New System.Drawing.Point(12, 116)
        Me.PicBeta.Name = "PicBeta"
        Me.PicBeta.Size = New System.Drawing.Size(300, 165)
        Me.PicBeta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBeta.TabIndex = 5
        Me.PicBeta.TabStop = False
        '
        'LoginForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(941, 520)
        Me.Controls.Add(Me.PnlConnection)
        Me.Controls.Add(Me.Pnl3)
        Me.Controls.Add(Me.PnlTitle)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Pnl2)
        Me.Controls.Add(Me.Pnl1)
        Me.Controls.Add(Me.PicBeta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LoginForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Priteno StaffManager"
        Me.Pnl1.ResumeLayout(False)
        Me.Pnl1.PerformLayout()
        Me.Pnl2.ResumeLayout(False)
        Me.Pnl2.PerformLayout()
        CType(Me.TblLogoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Pnl3.ResumeLayout(False)
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlConnection.ResumeLayout(False)
        Me.PnlConnection.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DspLabel1 As System.Windows.Forms.Label
    Friend WithEvents PicBeta As System.Windows.Forms.PictureBox
    Friend WithEvents Pnl1 As System.Windows.Forms.Panel
    Friend WithEvents Pnl2 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CmbUsername As System.Windows.Forms.ComboBox
    Friend WithEvents CmdOK As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdExit As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdConnect As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdExit2 As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdAbout As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCompany As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkMail As System.Windows.Forms.LinkLabel
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PnlConnection As System.Windows.Forms.Panel
    Friend WithEvents PnlTitle As System.Windows.Forms.Panel
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblLogoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblLogoTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblLogoTableAdapter
    Friend WithEvents CmbPlatform As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPlatform As System.Windows.Forms.Label
    Friend WithEvents LblTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LblDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusAdmin As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CmdUpdates As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents Pnl3 As System.Windows.Forms.Panel
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblDescription As System.Windows.Forms.Label

End Class
