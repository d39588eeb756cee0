<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCheckUpdates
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Label1 = New System.Windows.Forms.Label
        Me.LblCurrent = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Me.LblAvailable = New System.Windows.Forms.Label
        Me.LblResult = New System.Windows.Forms.Label
        Me.PnlFoot = New System.Windows.Forms.Panel
        Me.BtnCheck = New System.Windows.Forms.Button
        Me.BtnDownload = New System.Windows.Forms.Button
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
        Me.Panel1.Controls.Add(Me.LblCurrent)
        Me.Panel1.Controls.Add(Label2)
        Me.Panel1.Controls.Add(Me.LblAvailable)
        Me.Panel1.Controls.Add(Me.LblResult)
        Me.Panel1.Location = New System.Drawing.Point(7, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(380, 94)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.Black
        Label1.Location = New System.Drawing.Point(8, 7)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(130, 22)
        Label1.TabIndex = 0
        Label1.Text = "Version installée"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCurrent
        '
        Me.LblCurrent.BackColor = System.Drawing.Color.White
        Me.LblCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCurrent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCurrent.ForeColor = System.Drawing.Color.Black
        Me.LblCurrent.Location = New System.Drawing.Point(144, 7)
        Me.LblCurrent.Name = "LblCurrent"
        Me.LblCurrent.Size = New System.Drawing.Size(220, 22)
        Me.LblCurrent.TabIndex = 1
        Me.LblCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Location = New System.Drawing.Point(8, 33)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(130, 22)
        Label2.TabIndex = 0
        Label2.Text = "Version disponible"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAvailable
        '
        Me.LblAvailable.BackColor = System.Drawing.Color.White
        Me.LblAvailable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAvailable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvailable.ForeColor = System.Drawing.Color.Black
        Me.LblAvailable.Location = New System.Drawing.Point(144, 33)
        Me.LblAvailable.Name = "LblAvailable"
        Me.LblAvailable.Size = New System.Drawing.Size(220, 22)
        Me.LblAvailable.TabIndex = 2
        Me.LblAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblResult
        '
        Me.LblResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblResult.ForeColor = System.Drawing.Color.Black
        Me.LblResult.Location = New System.Drawing.Point(8, 60)
        Me.LblResult.Name = "LblResult"
        Me.LblResult.Size = New System.Drawing.Size(356, 22)
        Me.LblResult.TabIndex = 3
        Me.LblResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlFoot
        '
        Me.PnlFoot.BackColor = System.Drawing.SystemColors.Control
        Me.PnlFoot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlFoot.Controls.Add(Me.BtnCheck)
        Me.PnlFoot.Controls.Add(Me.BtnDownload)
        Me.PnlFoot.Controls.Add(Me.BtnExit)
        Me.PnlFoot.Location = New System.Drawing.Point(7, 107)
        Me.PnlFoot.Name = "PnlFoot"
        Me.PnlFoot.Size = New System.Drawing.Size(380, 47)
        Me.PnlFoot.TabIndex = 1
        '
        'BtnCheck
        '
        Me.BtnCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCheck.Image = My.Resources.valider16
        Me.BtnCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCheck.Location = New System.Drawing.Point(20, 9)
        Me.BtnCheck.Name = "BtnCheck"
        Me.BtnCheck.Size = New System.Drawing.Size(85, 25)
        Me.BtnCheck.TabIndex = 0
        Me.BtnCheck.Text = "&Vérifier"
        Me.BtnCheck.UseVisualStyleBackColor = True
        '
        'BtnDownload
        '
        Me.BtnDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDownload.Enabled = False
        Me.BtnDownload.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDownload.Location = New System.Drawing.Point(145, 9)
        Me.BtnDownload.Name = "BtnDownload"
        Me.BtnDownload.Size = New System.Drawing.Size(105, 25)
        Me.BtnDownload.TabIndex = 1
        Me.BtnDownload.Text = "&Télécharger"
        Me.BtnDownload.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = My.Resources.exit16
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(270, 9)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(85, 25)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'FrmCheckUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(394, 160)
        Me.Controls.Add(Me.PnlFoot)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCheckUpdates"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mise à jour"
        Me.Panel1.ResumeLayout(False)
        Me.PnlFoot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblCurrent As System.Windows.Forms.Label
    Friend WithEvents LblAvailable As System.Windows.Forms.Label
    Friend WithEvents LblResult As System.Windows.Forms.Label
    Friend WithEvents PnlFoot As System.Windows.Forms.Panel
    Friend WithEvents BtnCheck As System.Windows.Forms.Button
    Friend WithEvents BtnDownload As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
