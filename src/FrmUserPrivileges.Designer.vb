<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUserPrivileges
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUserPrivileges))
        Me.GBoxUsers = New System.Windows.Forms.GroupBox()
        Me.CbManualPnt = New System.Windows.Forms.CheckBox()
        Me.CBPrvAdmins = New System.Windows.Forms.CheckBox()
        Me.CBparam = New System.Windows.Forms.CheckBox()
        Me.CBtime = New System.Windows.Forms.CheckBox()
        Me.CBusb = New System.Windows.Forms.CheckBox()
        Me.CBupload = New System.Windows.Forms.CheckBox()
        Me.CBdownload = New System.Windows.Forms.CheckBox()
        Me.CBdel = New System.Windows.Forms.CheckBox()
        Me.Cbenroll = New System.Windows.Forms.CheckBox()
        Me.CBcnx = New System.Windows.Forms.CheckBox()
        Me.CBtools = New System.Windows.Forms.CheckBox()
        Me.CBoptions = New System.Windows.Forms.CheckBox()
        Me.CBsettings = New System.Windows.Forms.CheckBox()
        Me.CBrpt = New System.Windows.Forms.CheckBox()
        Me.CBctrl = New System.Windows.Forms.CheckBox()
        Me.CBconfig = New System.Windows.Forms.CheckBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.CmdSave = New CloudToolkitN6.CloudDesktopButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdCancel = New CloudToolkitN6.CloudDesktopButton()
        Me.CBmdb = New System.Windows.Forms.CheckBox()
        Me.GBoxUsers.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBoxUsers
        '
        Me.GBoxUsers.Controls.Add(Me.CBmdb)
        Me.GBoxUsers.Controls.Add(Me.CbManualPnt)
        Me.GBoxUsers.Controls.Add(Me.CBPrvAdmins)
        Me.GBoxUsers.Controls.Add(Me.CBparam)
        Me.GBoxUsers.Controls.Add(Me.CBtime)
        Me.GBoxUsers.Controls.Add(Me.CBusb)
        Me.GBoxUsers.Controls.Add(Me.CBupload)
        Me.GBoxUsers.Controls.Add(Me.CBdownload)
        Me.GBoxUsers.Controls.Add(Me.CBdel)
        Me.GBoxUsers.Controls.Add(Me.Cbenroll)
        Me.GBoxUsers.Controls.Add(Me.CBcnx)
        Me.GBoxUsers.Controls.Add(Me.CBtools)
        Me.GBoxUsers.Controls.Add(Me.CBoptions)
        Me.GBoxUsers.Controls.Add(Me.CBsettings)
        Me.GBoxUsers.Controls.Add(Me.CBrpt)
        Me.GBoxUsers.Controls.Add(Me.CBctrl)
        Me.GBoxUsers.Controls.Add(Me.CBconfig)
        Me.GBoxUsers.Location = New System.Drawing.Point(12, 7)
        Me.GBoxUsers.Name = "GBoxUsers"
        Me.GBoxUsers.Size = New System.Drawing.Size(652, 208)
        Me.GBoxUsers.TabIndex = 652
        Me.GBoxUsers.TabStop = False
        '
        'CbManualPnt
        '
        Me.CbManualPnt.AutoSize = True
        Me.CbManualPnt.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CbManualPnt.Location = New System.Drawing.Point(383, 44)
        Me.CbManualPnt.Name = "CbManualPnt"
        Me.CbManualPnt.Size = New System.Drawing.Size(119, 18)
        Me.CbManualPnt.TabIndex = 636
        Me.CbManualPnt.Text = "Pointage Manuel"
        Me.CbManualPnt.UseVisualStyleBackColor = True
        '
        'CBPrvAdmins
        '
        Me.CBPrvAdmins.AutoSize = True
        Me.CBPrvAdmins.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBPrvAdmins.Location = New System.Drawing.Point(383, 17)
        Me.CBPrvAdmins.Name = "CBPrvAdmins"
        Me.CBPrvAdmins.Size = New System.Drawing.Size(260, 18)
        Me.CBPrvAdmins.TabIndex = 635
        Me.CBPrvAdmins.Text = "Supprimer les privilèges d'administrateurs"
        Me.CBPrvAdmins.UseVisualStyleBackColor = True
        '
        'CBparam
        '
        Me.CBparam.AutoSize = True
        Me.CBparam.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBparam.Location = New System.Drawing.Point(133, 179)
        Me.CBparam.Name = "CBparam"
        Me.CBparam.Size = New System.Drawing.Size(167, 18)
        Me.CBparam.TabIndex = 634
        Me.CBparam.Text = "Paramètres des machines"
        Me.CBparam.UseVisualStyleBackColor = True
        '
        'CBtime
        '
        Me.CBtime.AutoSize = True
        Me.CBtime.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBtime.Location = New System.Drawing.Point(133, 152)
        Me.CBtime.Name = "CBtime"
        Me.CBtime.Size = New System.Drawing.Size(137, 18)
        Me.CBtime.TabIndex = 633
        Me.CBtime.Text = "Synchroniser l'heure"
        Me.CBtime.UseVisualStyleBackColor = True
        '
        'CBusb
        '
        Me.CBusb.AutoSize = True
        Me.CBusb.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBusb.Location = New System.Drawing.Point(133, 125)
        Me.CBusb.Name = "CBusb"
        Me.CBusb.Size = New System.Drawing.Size(210, 18)
        Me.CBusb.TabIndex = 632
        Me.CBusb.Text = "Télécharger les pointages via USB"
        Me.CBusb.UseVisualStyleBackColor = True
        '
        'CBupload
        '
        Me.CBupload.AutoSize = True
        Me.CBupload.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBupload.Location = New System.Drawing.Point(133, 98)
        Me.CBupload.Name = "CBupload"
        Me.CBupload.Size = New System.Drawing.Size(206, 18)
        Me.CBupload.TabIndex = 631
        Me.CBupload.Text = "Envoyer les infos des personnels"
        Me.CBupload.UseVisualStyleBackColor = True
        '
        'CBdownload
        '
        Me.CBdownload.AutoSize = True
        Me.CBdownload.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBdownload.Location = New System.Drawing.Point(133, 71)
        Me.CBdownload.Name = "CBdownload"
        Me.CBdownload.Size = New System.Drawing.Size(228, 18)
        Me.CBdownload.TabIndex = 630
        Me.CBdownload.Text = "Télécharger les infos des personnels"
        Me.CBdownload.UseVisualStyleBackColor = True
        '
        'CBdel
        '
        Me.CBdel.AutoSize = True
        Me.CBdel.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBdel.Location = New System.Drawing.Point(133, 44)
        Me.CBdel.Name = "CBdel"
        Me.CBdel.Size = New System.Drawing.Size(160, 18)
        Me.CBdel.TabIndex = 629
        Me.CBdel.Text = "Supprimer les pointages"
        Me.CBdel.UseVisualStyleBackColor = True
        '
        'Cbenroll
        '
        Me.Cbenroll.AutoSize = True
        Me.Cbenroll.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Cbenroll.Location = New System.Drawing.Point(133, 17)
        Me.Cbenroll.Name = "Cbenroll"
        Me.Cbenroll.Size = New System.Drawing.Size(167, 18)
        Me.Cbenroll.TabIndex = 628
        Me.Cbenroll.Text = "Télécharger les pointages"
        Me.Cbenroll.UseVisualStyleBackColor = True
        '
        'CBcnx
        '
        Me.CBcnx.AutoSize = True
        Me.CBcnx.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBcnx.Location = New System.Drawing.Point(11, 179)
        Me.CBcnx.Name = "CBcnx"
        Me.CBcnx.Size = New System.Drawing.Size(83, 18)
        Me.CBcnx.TabIndex = 627
        Me.CBcnx.Text = "Connexion"
        Me.CBcnx.UseVisualStyleBackColor = True
        '
        'CBtools
        '
        Me.CBtools.AutoSize = True
        Me.CBtools.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBtools.Location = New System.Drawing.Point(11, 152)
        Me.CBtools.Name = "CBtools"
        Me.CBtools.Size = New System.Drawing.Size(58, 18)
        Me.CBtools.TabIndex = 626
        Me.CBtools.Text = "Outils"
        Me.CBtools.UseVisualStyleBackColor = True
        '
        'CBoptions
        '
        Me.CBoptions.AutoSize = True
        Me.CBoptions.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBoptions.Location = New System.Drawing.Point(11, 125)
        Me.CBoptions.Name = "CBoptions"
        Me.CBoptions.Size = New System.Drawing.Size(68, 18)
        Me.CBoptions.TabIndex = 625
        Me.CBoptions.Text = "Options"
        Me.CBoptions.UseVisualStyleBackColor = True
        '
        'CBsettings
        '
        Me.CBsettings.AutoSize = True
        Me.CBsettings.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBsettings.Location = New System.Drawing.Point(11, 98)
        Me.CBsettings.Name = "CBsettings"
        Me.CBsettings.Size = New System.Drawing.Size(88, 18)
        Me.CBsettings.TabIndex = 624
        Me.CBsettings.Text = "Paramètres"
        Me.CBsettings.UseVisualStyleBackColor = True
        '
        'CBrpt
        '
        Me.CBrpt.AutoSize = True
        Me.CBrpt.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBrpt.Location = New System.Drawing.Point(11, 71)
        Me.CBrpt.Name = "CBrpt"
        Me.CBrpt.Size = New System.Drawing.Size(75, 18)
        Me.CBrpt.TabIndex = 623
        Me.CBrpt.Text = "Rapports"
        Me.CBrpt.UseVisualStyleBackColor = True
        '
        'CBctrl
        '
        Me.CBctrl.AutoSize = True
        Me.CBctrl.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBctrl.Location = New System.Drawing.Point(11, 44)
        Me.CBctrl.Name = "CBctrl"
        Me.CBctrl.Size = New System.Drawing.Size(72, 18)
        Me.CBctrl.TabIndex = 622
        Me.CBctrl.Text = "Contrôle"
        Me.CBctrl.UseVisualStyleBackColor = True
        '
        'CBconfig
        '
        Me.CBconfig.AutoSize = True
        Me.CBconfig.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBconfig.Location = New System.Drawing.Point(11, 17)
        Me.CBconfig.Name = "CBconfig"
        Me.CBconfig.Size = New System.Drawing.Size(103, 18)
        Me.CBconfig.TabIndex = 621
        Me.CBconfig.Text = "Configurations"
        Me.CBconfig.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdSave.AnimationSpeed = 5
        Me.CmdSave.BackColor = System.Drawing.Color.Transparent
        Me.CmdSave.BackgroundOpacity = 100
        Me.CmdSave.BackgroundOpacity_MouseDown = 250
        Me.CmdSave.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdSave.BorderOpacity = 170
        Me.CmdSave.BorderWidth = 3
        Me.CmdSave.ControlText = "Enregistrer"
        Me.CmdSave.CornerRadius = 20
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSave.DrawBlackTextBackground = True
        Me.CmdSave.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.Black
        Me.CmdSave.Icon = CType(resources.GetObject("CmdSave.Icon"), System.Drawing.Bitmap)
        Me.CmdSave.Location = New System.Drawing.Point(229, 223)
        Me.CmdSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(96, 96)
        Me.CmdSave.TabIndex = 650
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdCancel.AnimationSpeed = 5
        Me.CmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.CmdCancel.BackgroundOpacity = 100
        Me.CmdCancel.BackgroundOpacity_MouseDown = 250
        Me.CmdCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdCancel.BorderOpacity = 170
        Me.CmdCancel.BorderWidth = 3
        Me.CmdCancel.ControlText = "Annuler"
        Me.CmdCancel.CornerRadius = 20
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancel.DrawBlackTextBackground = True
        Me.CmdCancel.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdCancel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ForeColor = System.Drawing.Color.Black
        Me.CmdCancel.Icon = CType(resources.GetObject("CmdCancel.Icon"), System.Drawing.Bitmap)
        Me.CmdCancel.Location = New System.Drawing.Point(333, 223)
        Me.CmdCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 96)
        Me.CmdCancel.TabIndex = 651
        '
        'CBmdb
        '
        Me.CBmdb.AutoSize = True
        Me.CBmdb.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CBmdb.Location = New System.Drawing.Point(383, 71)
        Me.CBmdb.Name = "CBmdb"
        Me.CBmdb.Size = New System.Drawing.Size(214, 18)
        Me.CBmdb.TabIndex = 637
        Me.CBmdb.Text = "Télécharger les pointages via MDB"
        Me.CBmdb.UseVisualStyleBackColor = True
        '
        'FrmUserPrivileges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 326)
        Me.Controls.Add(Me.GBoxUsers)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUserPrivileges"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Privilèges d'utilisateurs"
        Me.GBoxUsers.ResumeLayout(False)
        Me.GBoxUsers.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBoxUsers As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents CmdSave As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdCancel As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CBcnx As System.Windows.Forms.CheckBox
    Friend WithEvents CBtools As System.Windows.Forms.CheckBox
    Friend WithEvents CBoptions As System.Windows.Forms.CheckBox
    Friend WithEvents CBsettings As System.Windows.Forms.CheckBox
    Friend WithEvents CBrpt As System.Windows.Forms.CheckBox
    Friend WithEvents CBctrl As System.Windows.Forms.CheckBox
    Friend WithEvents CBconfig As System.Windows.Forms.CheckBox
    Friend WithEvents CBparam As System.Windows.Forms.CheckBox
    Friend WithEvents CBtime As System.Windows.Forms.CheckBox
    Friend WithEvents CBusb As System.Windows.Forms.CheckBox
    Friend WithEvents CBupload As System.Windows.Forms.CheckBox
    Friend WithEvents CBdownload As System.Windows.Forms.CheckBox
    Friend WithEvents CBdel As System.Windows.Forms.CheckBox
    Friend WithEvents Cbenroll As System.Windows.Forms.CheckBox
    Friend WithEvents CbManualPnt As System.Windows.Forms.CheckBox
    Friend WithEvents CBPrvAdmins As System.Windows.Forms.CheckBox
    Friend WithEvents CBmdb As System.Windows.Forms.CheckBox

End Class
