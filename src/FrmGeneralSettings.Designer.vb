<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneralSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGeneralSettings))
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxAutoLogData = New System.Windows.Forms.CheckBox
        Me.UpgradeReportsCheckBox = New System.Windows.Forms.CheckBox
        Me.TxtDevicesCount = New System.Windows.Forms.TextBox
        Me.TxtMatriculeLength = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmbAlwaysOnly = New System.Windows.Forms.ComboBox
        Me.CheckBoxSoundEffect = New System.Windows.Forms.CheckBox
        Me.LinkScreensaver = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckboxScreenSaver = New System.Windows.Forms.CheckBox
        Me.DemarrageCheckBox = New System.Windows.Forms.CheckBox
        Me.TxtSpeedScreensaver = New System.Windows.Forms.TextBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.RepairDBCheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(10, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "&Nombre des machines :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label2, "Nombre des machines autorisées pour l'utilisateur.")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxAutoLogData)
        Me.GroupBox1.Controls.Add(Me.UpgradeReportsCheckBox)
        Me.GroupBox1.Controls.Add(Me.TxtDevicesCount)
        Me.GroupBox1.Controls.Add(Me.TxtMatriculeLength)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(7, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 135)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pointages"
        '
        'CheckBoxAutoLogData
        '
        Me.CheckBoxAutoLogData.AutoSize = True
        Me.CheckBoxAutoLogData.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBoxAutoLogData.Location = New System.Drawing.Point(13, 106)
        Me.CheckBoxAutoLogData.Name = "CheckBoxAutoLogData"
        Me.CheckBoxAutoLogData.Size = New System.Drawing.Size(204, 17)
        Me.CheckBoxAutoLogData.TabIndex = 920
        Me.CheckBoxAutoLogData.Text = "Export automatique des pointages"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoLogData, "Export automatique des pointages dans un fichier log, répertoire 'LOGDATA'.")
        Me.CheckBoxAutoLogData.UseVisualStyleBackColor = True
        '
        'UpgradeReportsCheckBox
        '
        Me.UpgradeReportsCheckBox.AutoSize = True
        Me.UpgradeReportsCheckBox.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.UpgradeReportsCheckBox.ForeColor = System.Drawing.Color.Green
        Me.UpgradeReportsCheckBox.Location = New System.Drawing.Point(13, 78)
        Me.UpgradeReportsCheckBox.Name = "UpgradeReportsCheckBox"
        Me.UpgradeReportsCheckBox.Size = New System.Drawing.Size(338, 17)
        Me.UpgradeReportsCheckBox.TabIndex = 919
        Me.UpgradeReportsCheckBox.Text = "Mettre à niveau les rapports vers la version 5.7 ou supérieure"
        Me.ToolTip1.SetToolTip(Me.UpgradeReportsCheckBox, "Activation de calcul des heures de travail ainsi les retards et les heures supplé" & _
                "mentaires selon des shifts de travail prédéfinies.")
        Me.UpgradeReportsCheckBox.UseVisualStyleBackColor = True
        '
        'TxtDevicesCount
        '
        Me.TxtDevicesCount.Enabled = False
        Me.TxtDevicesCount.Location = New System.Drawing.Point(147, 22)
        Me.TxtDevicesCount.MaxLength = 1
        Me.TxtDevicesCount.Name = "TxtDevicesCount"
        Me.TxtDevicesCount.Size = New System.Drawing.Size(202, 20)
        Me.TxtDevicesCount.TabIndex = 904
        '
        'TxtMatriculeLength
        '
        Me.TxtMatriculeLength.Enabled = False
        Me.TxtMatriculeLength.Location = New System.Drawing.Point(147, 48)
        Me.TxtMatriculeLength.MaxLength = 2
        Me.TxtMatriculeLength.Name = "TxtMatriculeLength"
        Me.TxtMatriculeLength.Size = New System.Drawing.Size(202, 20)
        Me.TxtMatriculeLength.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(10, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "&Longueur du matricule :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "Longueur du matricule personnel par défaut.")
        '
        'CmbAlwaysOnly
        '
        Me.CmbAlwaysOnly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAlwaysOnly.Enabled = False
        Me.CmbAlwaysOnly.FormattingEnabled = True
        Me.CmbAlwaysOnly.Items.AddRange(New Object() {"Toujours", "Écran de veille seulement"})
        Me.CmbAlwaysOnly.Location = New System.Drawing.Point(147, 77)
        Me.CmbAlwaysOnly.Name = "CmbAlwaysOnly"
        Me.CmbAlwaysOnly.Size = New System.Drawing.Size(202, 21)
        Me.CmbAlwaysOnly.TabIndex = 906
        Me.CmbAlwaysOnly.Visible = False
        '
        'CheckBoxSoundEffect
        '
        Me.CheckBoxSoundEffect.AutoSize = True
        Me.CheckBoxSoundEffect.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBoxSoundEffect.Location = New System.Drawing.Point(13, 79)
        Me.CheckBoxSoundEffect.Name = "CheckBoxSoundEffect"
        Me.CheckBoxSoundEffect.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxSoundEffect.TabIndex = 905
        Me.CheckBoxSoundEffect.Text = "Effet sonore"
        Me.CheckBoxSoundEffect.UseVisualStyleBackColor = True
        '
        'LinkScreensaver
        '
        Me.LinkScreensaver.AutoSize = True
        Me.LinkScreensaver.Location = New System.Drawing.Point(144, 26)
        Me.LinkScreensaver.Name = "LinkScreensaver"
        Me.LinkScreensaver.Size = New System.Drawing.Size(52, 13)
        Me.LinkScreensaver.TabIndex = 903
        Me.LinkScreensaver.TabStop = True
        Me.LinkScreensaver.Text = "Afficher..."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(10, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "&Vitesse d'affichage :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckboxScreenSaver
        '
        Me.CheckboxScreenSaver.AutoSize = True
        Me.CheckboxScreenSaver.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckboxScreenSaver.Location = New System.Drawing.Point(13, 25)
        Me.CheckboxScreenSaver.Name = "CheckboxScreenSaver"
        Me.CheckboxScreenSaver.Size = New System.Drawing.Size(99, 17)
        Me.CheckboxScreenSaver.TabIndex = 902
        Me.CheckboxScreenSaver.Text = "Écran de veille"
        Me.CheckboxScreenSaver.UseVisualStyleBackColor = True
        '
        'DemarrageCheckBox
        '
        Me.DemarrageCheckBox.AutoSize = True
        Me.DemarrageCheckBox.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DemarrageCheckBox.Location = New System.Drawing.Point(13, 50)
        Me.DemarrageCheckBox.Name = "DemarrageCheckBox"
        Me.DemarrageCheckBox.Size = New System.Drawing.Size(242, 17)
        Me.DemarrageCheckBox.TabIndex = 31
        Me.DemarrageCheckBox.Text = "Démarrer le programme automatiquement"
        Me.ToolTip1.SetToolTip(Me.DemarrageCheckBox, "Démarrer le programme automatiquement.")
        Me.DemarrageCheckBox.UseVisualStyleBackColor = True
        '
        'TxtSpeedScreensaver
        '
        Me.TxtSpeedScreensaver.BackColor = System.Drawing.SystemColors.Window
        Me.TxtSpeedScreensaver.Enabled = False
        Me.TxtSpeedScreensaver.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TxtSpeedScreensaver.Location = New System.Drawing.Point(147, 51)
        Me.TxtSpeedScreensaver.MaxLength = 5
        Me.TxtSpeedScreensaver.Name = "TxtSpeedScreensaver"
        Me.TxtSpeedScreensaver.Size = New System.Drawing.Size(202, 20)
        Me.TxtSpeedScreensaver.TabIndex = 899
        '
        'btnExit
        '
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.Location = New System.Drawing.Point(257, 355)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(110, 42)
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "&Quitter"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'RepairDBCheckBox
        '
        Me.RepairDBCheckBox.AutoSize = True
        Me.RepairDBCheckBox.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RepairDBCheckBox.Location = New System.Drawing.Point(13, 22)
        Me.RepairDBCheckBox.Name = "RepairDBCheckBox"
        Me.RepairDBCheckBox.Size = New System.Drawing.Size(271, 17)
        Me.RepairDBCheckBox.TabIndex = 32
        Me.RepairDBCheckBox.Text = "Réparation automatique de la base de données"
        Me.ToolTip1.SetToolTip(Me.RepairDBCheckBox, "Réparation automatique et réduction de la taille de la base de données.")
        Me.RepairDBCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RepairDBCheckBox)
        Me.GroupBox2.Controls.Add(Me.DemarrageCheckBox)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(7, 151)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 82)
        Me.GroupBox2.TabIndex = 907
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Application"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckboxScreenSaver)
        Me.GroupBox3.Controls.Add(Me.TxtSpeedScreensaver)
        Me.GroupBox3.Controls.Add(Me.CmbAlwaysOnly)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.CheckBoxSoundEffect)
        Me.GroupBox3.Controls.Add(Me.LinkScreensaver)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(7, 239)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(360, 110)
        Me.GroupBox3.TabIndex = 908
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Écran de veille"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1000
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'FrmGeneralSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(374, 403)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGeneralSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Paramètres Généraux"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DemarrageCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TxtMatriculeLength As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSpeedScreensaver As System.Windows.Forms.TextBox
    Friend WithEvents CheckboxScreenSaver As System.Windows.Forms.CheckBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LinkScreensaver As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtDevicesCount As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxSoundEffect As System.Windows.Forms.CheckBox
    Friend WithEvents CmbAlwaysOnly As System.Windows.Forms.ComboBox
    Friend WithEvents RepairDBCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UpgradeReportsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoLogData As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
