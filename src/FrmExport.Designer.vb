<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExport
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
        Dim Label3 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExport))
        Me.BtnValider = New System.Windows.Forms.Button
        Me.BtnEmplacement = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TxtExportEmplacement = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LinkExportToExcel = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblPercentProgress = New System.Windows.Forms.Label
        Me.ProgressExcel = New System.Windows.Forms.ProgressBar
        Me.LblProgressCalendar = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.BackColor = System.Drawing.Color.Transparent
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.Black
        Label3.Location = New System.Drawing.Point(12, 25)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(77, 13)
        Label3.TabIndex = 700
        Label3.Text = "&Emplacement :"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnValider
        '
        Me.BtnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValider.Enabled = False
        Me.BtnValider.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnValider.Image = My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.Location = New System.Drawing.Point(95, 19)
        Me.BtnValider.Name = "BtnValider"
        Me.BtnValider.Size = New System.Drawing.Size(184, 47)
        Me.BtnValider.TabIndex = 701
        Me.BtnValider.Text = "&Valider"
        Me.BtnValider.UseVisualStyleBackColor = True
        '
        'BtnEmplacement
        '
        Me.BtnEmplacement.Location = New System.Drawing.Point(400, 22)
        Me.BtnEmplacement.Name = "BtnEmplacement"
        Me.BtnEmplacement.Size = New System.Drawing.Size(50, 21)
        Me.BtnEmplacement.TabIndex = 699
        Me.BtnEmplacement.Text = "..."
        Me.BtnEmplacement.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(285, 19)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(80, 47)
        Me.BtnExit.TabIndex = 697
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Me.TxtExportEmplacement)
        Me.GroupBox1.Controls.Add(Me.BtnEmplacement)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 60)
        Me.GroupBox1.TabIndex = 702
        Me.GroupBox1.TabStop = False
        '
        'TxtExportEmplacement
        '
        Me.TxtExportEmplacement.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtExportEmplacement.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtExportEmplacement.ForeColor = System.Drawing.Color.Black
        Me.TxtExportEmplacement.Location = New System.Drawing.Point(95, 22)
        Me.TxtExportEmplacement.MaxLength = 300
        Me.TxtExportEmplacement.Name = "TxtExportEmplacement"
        Me.TxtExportEmplacement.ReadOnly = True
        Me.TxtExportEmplacement.Size = New System.Drawing.Size(302, 21)
        Me.TxtExportEmplacement.TabIndex = 698
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnValider)
        Me.GroupBox2.Controls.Add(Me.BtnExit)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(461, 80)
        Me.GroupBox2.TabIndex = 703
        Me.GroupBox2.TabStop = False
        '
        'LinkExportToExcel
        '
        Me.LinkExportToExcel.AutoSize = True
        Me.LinkExportToExcel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LinkExportToExcel.Location = New System.Drawing.Point(129, 232)
        Me.LinkExportToExcel.Name = "LinkExportToExcel"
        Me.LinkExportToExcel.Size = New System.Drawing.Size(92, 13)
        Me.LinkExportToExcel.TabIndex = 792
        Me.LinkExportToExcel.TabStop = True
        Me.LinkExportToExcel.Text = "Exporter en Excel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 30)
        Me.Label1.TabIndex = 801
        Me.Label1.Text = "Création du fichier :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPercentProgress
        '
        Me.LblPercentProgress.Location = New System.Drawing.Point(424, 199)
        Me.LblPercentProgress.Name = "LblPercentProgress"
        Me.LblPercentProgress.Size = New System.Drawing.Size(35, 13)
        Me.LblPercentProgress.TabIndex = 800
        Me.LblPercentProgress.Text = "0%"
        Me.LblPercentProgress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressExcel
        '
        Me.ProgressExcel.Location = New System.Drawing.Point(132, 190)
        Me.ProgressExcel.Name = "ProgressExcel"
        Me.ProgressExcel.Size = New System.Drawing.Size(286, 30)
        Me.ProgressExcel.TabIndex = 798
        '
        'LblProgressCalendar
        '
        Me.LblProgressCalendar.AutoSize = True
        Me.LblProgressCalendar.Location = New System.Drawing.Point(132, 172)
        Me.LblProgressCalendar.Name = "LblProgressCalendar"
        Me.LblProgressCalendar.Size = New System.Drawing.Size(44, 13)
        Me.LblProgressCalendar.TabIndex = 799
        Me.LblProgressCalendar.Text = "Ligne(s)"
        '
        'FrmExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(479, 261)
        Me.Controls.Add(Me.LinkExportToExcel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblPercentProgress)
        Me.Controls.Add(Me.ProgressExcel)
        Me.Controls.Add(Me.LblProgressCalendar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Exporter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents BtnEmplacement As System.Windows.Forms.Button
    Friend WithEvents TxtExportEmplacement As System.Windows.Forms.TextBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkExportToExcel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblPercentProgress As System.Windows.Forms.Label
    Friend WithEvents ProgressExcel As System.Windows.Forms.ProgressBar
    Friend WithEvents LblProgressCalendar As System.Windows.Forms.Label
End Class
