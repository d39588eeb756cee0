<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportFromMdb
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
        Me.components = New System.ComponentModel.Container()
        Dim Label1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportFromMdb))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DeletePntCheckBox = New System.Windows.Forms.CheckBox()
        Me.BtnValider = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtFilename = New System.Windows.Forms.TextBox()
        Me.BtnFile = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DTP2 = New System.Windows.Forms.DateTimePicker()
        Me.DTP1 = New System.Windows.Forms.DateTimePicker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CorrespondenceCheckBox = New System.Windows.Forms.CheckBox()
        Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.BackColor = System.Drawing.Color.Transparent
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.Black
        Label1.Location = New System.Drawing.Point(12, 19)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(45, 13)
        Label1.TabIndex = 776
        Label1.Text = "&Fichier :"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DeletePntCheckBox)
        Me.GroupBox2.Controls.Add(Me.BtnValider)
        Me.GroupBox2.Controls.Add(Me.BtnExit)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 149)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(367, 92)
        Me.GroupBox2.TabIndex = 705
        Me.GroupBox2.TabStop = False
        '
        'DeletePntCheckBox
        '
        Me.DeletePntCheckBox.AutoSize = True
        Me.DeletePntCheckBox.Location = New System.Drawing.Point(92, 14)
        Me.DeletePntCheckBox.Name = "DeletePntCheckBox"
        Me.DeletePntCheckBox.Size = New System.Drawing.Size(138, 17)
        Me.DeletePntCheckBox.TabIndex = 783
        Me.DeletePntCheckBox.Text = "Supprimer les pointages"
        Me.DeletePntCheckBox.UseVisualStyleBackColor = True
        '
        'BtnValider
        '
        Me.BtnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValider.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnValider.Image = My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.Location = New System.Drawing.Point(92, 37)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(180, 47)
        Me.BtnValider.TabIndex = 5
        Me.BtnValider.Text = "&Valider"
        Me.BtnValider.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(278, 37)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(80, 47)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Label1)
        Me.GroupBox3.Controls.Add(Me.TxtFilename)
        Me.GroupBox3.Controls.Add(Me.BtnFile)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.DTP2)
        Me.GroupBox3.Controls.Add(Me.DTP1)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(367, 140)
        Me.GroupBox3.TabIndex = 706
        Me.GroupBox3.TabStop = False
        '
        'TxtFilename
        '
        Me.TxtFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFilename.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtFilename.ForeColor = System.Drawing.Color.Black
        Me.TxtFilename.Location = New System.Drawing.Point(97, 16)
        Me.TxtFilename.MaxLength = 300
        Me.TxtFilename.Multiline = True
        Me.TxtFilename.Name = "TxtFilename"
        Me.TxtFilename.ReadOnly = True
        Me.TxtFilename.Size = New System.Drawing.Size(226, 60)
        Me.TxtFilename.TabIndex = 775
        '
        'BtnFile
        '
        Me.BtnFile.Location = New System.Drawing.Point(329, 16)
        Me.BtnFile.Name = "BtnFile"
        Me.BtnFile.Size = New System.Drawing.Size(29, 60)
        Me.BtnFile.TabIndex = 774
        Me.BtnFile.Text = "..."
        Me.BtnFile.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 773
        Me.Label8.Text = "&Date Fin :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 772
        Me.Label6.Text = "&Date Début :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTP2
        '
        Me.DTP2.Location = New System.Drawing.Point(97, 109)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(261, 20)
        Me.DTP2.TabIndex = 771
        '
        'DTP1
        '
        Me.DTP1.Location = New System.Drawing.Point(97, 82)
        Me.DTP1.Name = "DTP1"
        Me.DTP1.Size = New System.Drawing.Size(261, 20)
        Me.DTP1.TabIndex = 770
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'CorrespondenceCheckBox
        '
        Me.CorrespondenceCheckBox.AutoSize = True
        Me.CorrespondenceCheckBox.Enabled = False
        Me.CorrespondenceCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CorrespondenceCheckBox.Location = New System.Drawing.Point(101, 247)
        Me.CorrespondenceCheckBox.Name = "CorrespondenceCheckBox"
        Me.CorrespondenceCheckBox.Size = New System.Drawing.Size(228, 17)
        Me.CorrespondenceCheckBox.TabIndex = 915
        Me.CorrespondenceCheckBox.Text = "Correspondance des matricules personnels"
        Me.CorrespondenceCheckBox.UseVisualStyleBackColor = True
        '
        'FrmImportFromMdb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(384, 271)
        Me.Controls.Add(Me.CorrespondenceCheckBox)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImportFromMdb"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importer"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtFilename As System.Windows.Forms.TextBox
    Friend WithEvents BtnFile As System.Windows.Forms.Button
    Friend WithEvents DeletePntCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CorrespondenceCheckBox As System.Windows.Forms.CheckBox
End Class
