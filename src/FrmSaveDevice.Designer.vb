<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSaveDevice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSaveDevice))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LblCodSoc = New System.Windows.Forms.Label
        Me.LblLibSoc = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LinkSelectSoc = New System.Windows.Forms.LinkLabel
        Me.AutoLogDataCheckBox = New System.Windows.Forms.CheckBox
        Me.LinkColor = New System.Windows.Forms.LinkLabel
        Me.LblColor = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.AutoConnCheckBox = New System.Windows.Forms.CheckBox
        Me.LinkPort = New System.Windows.Forms.LinkLabel
        Me.TxtPort = New System.Windows.Forms.TextBox
        Me.PicMandatoryField5 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtIP = New System.Windows.Forms.TextBox
        Me.CmbDeviceType = New System.Windows.Forms.ComboBox
        Me.TxtNameDev = New System.Windows.Forms.TextBox
        Me.TxtCodDev = New System.Windows.Forms.TextBox
        Me.PicMandatoryField4 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PicMandatoryField1 = New System.Windows.Forms.PictureBox
        Me.PicMandatoryField3 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblLibelle = New System.Windows.Forms.Label
        Me.PicMandatoryField2 = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.CmdCancel = New CloudToolkitN6.CloudDesktopButton
        Me.CmdSave = New CloudToolkitN6.CloudDesktopButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicMandatoryField5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.LblCodSoc)
        Me.GroupBox1.Controls.Add(Me.LblLibSoc)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LinkSelectSoc)
        Me.GroupBox1.Controls.Add(Me.AutoLogDataCheckBox)
        Me.GroupBox1.Controls.Add(Me.LinkColor)
        Me.GroupBox1.Controls.Add(Me.LblColor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.AutoConnCheckBox)
        Me.GroupBox1.Controls.Add(Me.LinkPort)
        Me.GroupBox1.Controls.Add(Me.TxtPort)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtIP)
        Me.GroupBox1.Controls.Add(Me.CmbDeviceType)
        Me.GroupBox1.Controls.Add(Me.TxtNameDev)
        Me.GroupBox1.Controls.Add(Me.TxtCodDev)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField1)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LblLibelle)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 282)
        Me.GroupBox1.TabIndex = 677
        Me.GroupBox1.TabStop = False
        '
        'LblCodSoc
        '
        Me.LblCodSoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCodSoc.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LblCodSoc.ForeColor = System.Drawing.Color.Black
        Me.LblCodSoc.Location = New System.Drawing.Point(81, 251)
        Me.LblCodSoc.Name = "LblCodSoc"
        Me.LblCodSoc.Size = New System.Drawing.Size(29, 22)
        Me.LblCodSoc.TabIndex = 934
        Me.LblCodSoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLibSoc
        '
        Me.LblLibSoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLibSoc.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.LblLibSoc.ForeColor = System.Drawing.Color.Black
        Me.LblLibSoc.Location = New System.Drawing.Point(116, 251)
        Me.LblLibSoc.Name = "LblLibSoc"
        Me.LblLibSoc.Size = New System.Drawing.Size(168, 22)
        Me.LblLibSoc.TabIndex = 933
        Me.LblLibSoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 254)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 14)
        Me.Label6.TabIndex = 932
        Me.Label6.Text = "&Société"
        '
        'LinkSelectSoc
        '
        Me.LinkSelectSoc.AutoSize = True
        Me.LinkSelectSoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkSelectSoc.Location = New System.Drawing.Point(290, 254)
        Me.LinkSelectSoc.Name = "LinkSelectSoc"
        Me.LinkSelectSoc.Size = New System.Drawing.Size(66, 13)
        Me.LinkSelectSoc.TabIndex = 931
        Me.LinkSelectSoc.TabStop = True
        Me.LinkSelectSoc.Text = "Sélectionner"
        '
        'AutoLogDataCheckBox
        '
        Me.AutoLogDataCheckBox.AutoSize = True
        Me.AutoLogDataCheckBox.Enabled = False
        Me.AutoLogDataCheckBox.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.AutoLogDataCheckBox.ForeColor = System.Drawing.Color.Black
        Me.AutoLogDataCheckBox.Location = New System.Drawing.Point(12, 217)
        Me.AutoLogDataCheckBox.Name = "AutoLogDataCheckBox"
        Me.AutoLogDataCheckBox.Size = New System.Drawing.Size(267, 18)
        Me.AutoLogDataCheckBox.TabIndex = 928
        Me.AutoLogDataCheckBox.Text = "Téléchargement automatique des pointages"
        Me.AutoLogDataCheckBox.UseVisualStyleBackColor = True
        '
        'LinkColor
        '
        Me.LinkColor.AutoSize = True
        Me.LinkColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkColor.Location = New System.Drawing.Point(290, 159)
        Me.LinkColor.Name = "LinkColor"
        Me.LinkColor.Size = New System.Drawing.Size(66, 13)
        Me.LinkColor.TabIndex = 927
        Me.LinkColor.TabStop = True
        Me.LinkColor.Text = "Sélectionner"
        '
        'LblColor
        '
        Me.LblColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblColor.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColor.ForeColor = System.Drawing.Color.Black
        Me.LblColor.Location = New System.Drawing.Point(81, 156)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(203, 22)
        Me.LblColor.TabIndex = 926
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 14)
        Me.Label5.TabIndex = 925
        Me.Label5.Text = "&Couleur"
        '
        'AutoConnCheckBox
        '
        Me.AutoConnCheckBox.AutoSize = True
        Me.AutoConnCheckBox.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.AutoConnCheckBox.ForeColor = System.Drawing.Color.Black
        Me.AutoConnCheckBox.Location = New System.Drawing.Point(12, 187)
        Me.AutoConnCheckBox.Name = "AutoConnCheckBox"
        Me.AutoConnCheckBox.Size = New System.Drawing.Size(156, 18)
        Me.AutoConnCheckBox.TabIndex = 924
        Me.AutoConnCheckBox.Text = "Connexion automatique"
        Me.AutoConnCheckBox.UseVisualStyleBackColor = True
        '
        'LinkPort
        '
        Me.LinkPort.AutoSize = True
        Me.LinkPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkPort.Location = New System.Drawing.Point(290, 130)
        Me.LinkPort.Name = "LinkPort"
        Me.LinkPort.Size = New System.Drawing.Size(77, 13)
        Me.LinkPort.TabIndex = 923
        Me.LinkPort.TabStop = True
        Me.LinkPort.Text = "Port par défaut"
        '
        'TxtPort
        '
        Me.TxtPort.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtPort.Location = New System.Drawing.Point(81, 127)
        Me.TxtPort.MaxLength = 4
        Me.TxtPort.Name = "TxtPort"
        Me.TxtPort.Size = New System.Drawing.Size(203, 22)
        Me.TxtPort.TabIndex = 922
        '
        'PicMandatoryField5
        '
        Me.PicMandatoryField5.Image = CType(resources.GetObject("PicMandatoryField5.Image"), System.Drawing.Image)
        Me.PicMandatoryField5.Location = New System.Drawing.Point(372, 130)
        Me.PicMandatoryField5.Name = "PicMandatoryField5"
        Me.PicMandatoryField5.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField5.TabIndex = 921
        Me.PicMandatoryField5.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField5, "Champ obligatoire")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 14)
        Me.Label3.TabIndex = 920
        Me.Label3.Text = "&Port"
        '
        'TxtIP
        '
        Me.TxtIP.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtIP.Location = New System.Drawing.Point(81, 99)
        Me.TxtIP.MaxLength = 15
        Me.TxtIP.Name = "TxtIP"
        Me.TxtIP.Size = New System.Drawing.Size(286, 22)
        Me.TxtIP.TabIndex = 919
        '
        'CmbDeviceType
        '
        Me.CmbDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDeviceType.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbDeviceType.FormattingEnabled = True
        Me.CmbDeviceType.Items.AddRange(New Object() {"Black&White", "IFace", "TFT", "Autre"})
        Me.CmbDeviceType.Location = New System.Drawing.Point(81, 71)
        Me.CmbDeviceType.Name = "CmbDeviceType"
        Me.CmbDeviceType.Size = New System.Drawing.Size(286, 22)
        Me.CmbDeviceType.TabIndex = 918
        '
        'TxtNameDev
        '
        Me.TxtNameDev.BackColor = System.Drawing.Color.White
        Me.TxtNameDev.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtNameDev.Location = New System.Drawing.Point(81, 43)
        Me.TxtNameDev.MaxLength = 25
        Me.TxtNameDev.Name = "TxtNameDev"
        Me.TxtNameDev.Size = New System.Drawing.Size(286, 22)
        Me.TxtNameDev.TabIndex = 714
        '
        'TxtCodDev
        '
        Me.TxtCodDev.BackColor = System.Drawing.Color.White
        Me.TxtCodDev.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtCodDev.Location = New System.Drawing.Point(81, 15)
        Me.TxtCodDev.MaxLength = 4
        Me.TxtCodDev.Name = "TxtCodDev"
        Me.TxtCodDev.Size = New System.Drawing.Size(286, 22)
        Me.TxtCodDev.TabIndex = 713
        '
        'PicMandatoryField4
        '
        Me.PicMandatoryField4.Image = CType(resources.GetObject("PicMandatoryField4.Image"), System.Drawing.Image)
        Me.PicMandatoryField4.Location = New System.Drawing.Point(372, 102)
        Me.PicMandatoryField4.Name = "PicMandatoryField4"
        Me.PicMandatoryField4.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField4.TabIndex = 712
        Me.PicMandatoryField4.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField4, "Champ obligatoire")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 14)
        Me.Label2.TabIndex = 711
        Me.Label2.Text = "&Adresse IP"
        '
        'PicMandatoryField1
        '
        Me.PicMandatoryField1.Image = CType(resources.GetObject("PicMandatoryField1.Image"), System.Drawing.Image)
        Me.PicMandatoryField1.Location = New System.Drawing.Point(372, 18)
        Me.PicMandatoryField1.Name = "PicMandatoryField1"
        Me.PicMandatoryField1.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField1.TabIndex = 709
        Me.PicMandatoryField1.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField1, "Champ obligatoire")
        '
        'PicMandatoryField3
        '
        Me.PicMandatoryField3.Image = CType(resources.GetObject("PicMandatoryField3.Image"), System.Drawing.Image)
        Me.PicMandatoryField3.Location = New System.Drawing.Point(372, 74)
        Me.PicMandatoryField3.Name = "PicMandatoryField3"
        Me.PicMandatoryField3.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField3.TabIndex = 708
        Me.PicMandatoryField3.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField3, "Champ obligatoire")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 14)
        Me.Label4.TabIndex = 707
        Me.Label4.Text = "&Code"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 14)
        Me.Label1.TabIndex = 700
        Me.Label1.Text = "&Type"
        '
        'LblLibelle
        '
        Me.LblLibelle.AutoSize = True
        Me.LblLibelle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLibelle.ForeColor = System.Drawing.Color.Black
        Me.LblLibelle.Location = New System.Drawing.Point(9, 46)
        Me.LblLibelle.Name = "LblLibelle"
        Me.LblLibelle.Size = New System.Drawing.Size(45, 14)
        Me.LblLibelle.TabIndex = 23
        Me.LblLibelle.Text = "&Libellé"
        '
        'PicMandatoryField2
        '
        Me.PicMandatoryField2.Image = CType(resources.GetObject("PicMandatoryField2.Image"), System.Drawing.Image)
        Me.PicMandatoryField2.Location = New System.Drawing.Point(372, 46)
        Me.PicMandatoryField2.Name = "PicMandatoryField2"
        Me.PicMandatoryField2.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField2.TabIndex = 672
        Me.PicMandatoryField2.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField2, "Champ obligatoire")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ColorDialog1
        '
        Me.ColorDialog1.FullOpen = True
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
        Me.CmdCancel.Location = New System.Drawing.Point(215, 297)
        Me.CmdCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 96)
        Me.CmdCancel.TabIndex = 676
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
        Me.CmdSave.BorderWidth = 2
        Me.CmdSave.ControlText = "Enregistrer"
        Me.CmdSave.CornerRadius = 20
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSave.DrawBlackTextBackground = True
        Me.CmdSave.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.Black
        Me.CmdSave.Icon = CType(resources.GetObject("CmdSave.Icon"), System.Drawing.Bitmap)
        Me.CmdSave.Location = New System.Drawing.Point(111, 297)
        Me.CmdSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(96, 96)
        Me.CmdSave.TabIndex = 675
        '
        'FrmSaveDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 402)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSaveDevice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicMandatoryField5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PicMandatoryField3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblLibelle As System.Windows.Forms.Label
    Friend WithEvents PicMandatoryField2 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdCancel As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdSave As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents PicMandatoryField1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PicMandatoryField4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodDev As System.Windows.Forms.TextBox
    Friend WithEvents TxtNameDev As System.Windows.Forms.TextBox
    Friend WithEvents CmbDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents PicMandatoryField5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIP As System.Windows.Forms.TextBox
    Friend WithEvents TxtPort As System.Windows.Forms.TextBox
    Friend WithEvents LinkPort As System.Windows.Forms.LinkLabel
    Friend WithEvents AutoConnCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LinkColor As System.Windows.Forms.LinkLabel
    Friend WithEvents LblColor As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents AutoLogDataCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LblCodSoc As System.Windows.Forms.Label
    Friend WithEvents LblLibSoc As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LinkSelectSoc As System.Windows.Forms.LinkLabel
End Class
