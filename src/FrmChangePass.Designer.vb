<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChangePass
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
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Label1 = New System.Windows.Forms.Label
        Me.TxtUsername = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Me.TxtOldPass = New System.Windows.Forms.TextBox
        Label3 = New System.Windows.Forms.Label
        Me.TxtNewPass = New System.Windows.Forms.TextBox
        Label4 = New System.Windows.Forms.Label
        Me.TxtConfirmPass = New System.Windows.Forms.TextBox
        Me.PnlFoot = New System.Windows.Forms.Panel
        Me.BtnValider = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.PnlFoot.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Label1)
        Me.Panel1.Controls.Add(Me.TxtUsername)
        Me.Panel1.Controls.Add(Label2)
        Me.Panel1.Controls.Add(Me.TxtOldPass)
        Me.Panel1.Controls.Add(Label3)
        Me.Panel1.Controls.Add(Me.TxtNewPass)
        Me.Panel1.Controls.Add(Label4)
        Me.Panel1.Controls.Add(Me.TxtConfirmPass)
        Me.Panel1.Location = New System.Drawing.Point(7, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(330, 118)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.Black
        Label1.Location = New System.Drawing.Point(8, 7)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(140, 22)
        Label1.TabIndex = 0
        Label1.Text = "&Nom d'utilisateur"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUsername
        '
        Me.TxtUsername.BackColor = System.Drawing.Color.White
        Me.TxtUsername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUsername.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsername.ForeColor = System.Drawing.Color.Black
        Me.TxtUsername.Location = New System.Drawing.Point(154, 7)
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.Size = New System.Drawing.Size(160, 23)
        Me.TxtUsername.TabIndex = 10
        Me.TxtUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 33)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(140, 22)
        Label2.TabIndex = 0
        Label2.Text = "&Ancien mot de passe"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtOldPass
        '
        Me.TxtOldPass.BackColor = System.Drawing.Color.White
        Me.TxtOldPass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOldPass.ForeColor = System.Drawing.Color.Black
        Me.TxtOldPass.Location = New System.Drawing.Point(154, 34)
        Me.TxtOldPass.MaxLength = 25
        Me.TxtOldPass.Name = "TxtOldPass"
        Me.TxtOldPass.Size = New System.Drawing.Size(160, 21)
        Me.TxtOldPass.TabIndex = 0
        Me.TxtOldPass.UseSystemPasswordChar = True
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.Black
        Label3.Location = New System.Drawing.Point(8, 59)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(140, 22)
        Label3.TabIndex = 0
        Label3.Text = "N&ouveau mot de passe"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtNewPass
        '
        Me.TxtNewPass.BackColor = System.Drawing.Color.White
        Me.TxtNewPass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNewPass.ForeColor = System.Drawing.Color.Black
        Me.TxtNewPass.Location = New System.Drawing.Point(154, 60)
        Me.TxtNewPass.MaxLength = 25
        Me.TxtNewPass.Name = "TxtNewPass"
        Me.TxtNewPass.Size = New System.Drawing.Size(160, 21)
        Me.TxtNewPass.TabIndex = 1
        Me.TxtNewPass.UseSystemPasswordChar = True
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.Black
        Label4.Location = New System.Drawing.Point(8, 85)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(140, 22)
        Label4.TabIndex = 0
        Label4.Text = "&Confirmation"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtConfirmPass
        '
        Me.TxtConfirmPass.BackColor = System.Drawing.Color.White
        Me.TxtConfirmPass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtConfirmPass.ForeColor = System.Drawing.Color.Black
        Me.TxtConfirmPass.Location = New System.Drawing.Point(154, 86)
        Me.TxtConfirmPass.MaxLength = 25
        Me.TxtConfirmPass.Name = "TxtConfirmPass"
        Me.TxtConfirmPass.Size = New System.Drawing.Size(160, 21)
        Me.TxtConfirmPass.TabIndex = 2
        Me.TxtConfirmPass.UseSystemPasswordChar = True
        '
        'PnlFoot
        '
        Me.PnlFoot.BackColor = System.Drawing.SystemColors.Control
        Me.PnlFoot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlFoot.Controls.Add(Me.BtnValider)
        Me.PnlFoot.Controls.Add(Me.BtnExit)
        Me.PnlFoot.Location = New System.Drawing.Point(7, 131)
        Me.PnlFoot.Name = "PnlFoot"
        Me.PnlFoot.Size = New System.Drawing.Size(330, 47)
        Me.PnlFoot.TabIndex = 1
        '
        'BtnValider
        '
        Me.BtnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValider.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnValider.Image = My.Resources.valider16
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.Location = New System.Drawing.Point(74, 9)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(85, 25)
        Me.BtnValider.TabIndex = 0
        Me.BtnValider.Text = "&OK"
        Me.BtnValider.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = My.Resources.exit16
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(165, 9)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(85, 25)
        Me.BtnExit.TabIndex = 1
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmChangePass
        '
        Me.AcceptButton = Me.BtnValider
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(344, 184)
        Me.Controls.Add(Me.PnlFoot)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChangePass"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changer mot de passe"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlFoot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtUsername As System.Windows.Forms.Label
    Friend WithEvents TxtOldPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtNewPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtConfirmPass As System.Windows.Forms.TextBox
    Friend WithEvents PnlFoot As System.Windows.Forms.Panel
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
