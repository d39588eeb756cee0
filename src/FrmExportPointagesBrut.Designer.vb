<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExportPointagesBrut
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
        Me.components = New System.ComponentModel.Container
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtFilename = New System.Windows.Forms.TextBox
        Me.BtnFile = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LblProgress = New System.Windows.Forms.Label
        Me.BtnValider = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Image = My.Resources.Resources.exportdb32
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Size = New System.Drawing.Size(546, 58)
        Me.Label4.Text = "EXPORTER LES POINTAGES"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 75)
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.Text = "&Base de données :"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        '
        'TxtFilename
        '
        Me.TxtFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFilename.Location = New System.Drawing.Point(130, 72)
        Me.TxtFilename.Size = New System.Drawing.Size(360, 21)
        Me.TxtFilename.Name = "TxtFilename"
        Me.TxtFilename.TabIndex = 2
        '
        'BtnFile
        '
        Me.BtnFile.Location = New System.Drawing.Point(496, 71)
        Me.BtnFile.Size = New System.Drawing.Size(36, 23)
        Me.BtnFile.Text = "..."
        Me.BtnFile.UseVisualStyleBackColor = True
        Me.BtnFile.Name = "BtnFile"
        Me.BtnFile.TabIndex = 3
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 110)
        Me.ProgressBar1.Size = New System.Drawing.Size(518, 18)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.TabIndex = 4
        '
        'LblProgress
        '
        Me.LblProgress.AutoSize = True
        Me.LblProgress.Location = New System.Drawing.Point(11, 134)
        Me.LblProgress.Size = New System.Drawing.Size(60, 13)
        Me.LblProgress.Text = "0/0 ligne(s)"
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.TabIndex = 5
        '
        'BtnValider
        '
        Me.BtnValider.Image = My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnValider.Location = New System.Drawing.Point(266, 175)
        Me.BtnValider.Size = New System.Drawing.Size(130, 44)
        Me.BtnValider.Text = "&Exporter"
        Me.BtnValider.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.UseVisualStyleBackColor = True
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.TabIndex = 6
        '
        'BtnExit
        '
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(402, 175)
        Me.BtnExit.Size = New System.Drawing.Size(130, 44)
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.TabIndex = 7
        '
        'FrmExportPointagesBrut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(546, 240)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnValider)
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.BtnFile)
        Me.Controls.Add(Me.TxtFilename)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExportPointagesBrut"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exporter les pointages via base de données"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtFilename As System.Windows.Forms.TextBox
    Friend WithEvents BtnFile As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LblProgress As System.Windows.Forms.Label
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
