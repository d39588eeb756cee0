<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImport))
        Dim lblHint As System.Windows.Forms.Label
        Dim lblSelect As System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnEmplacement = New System.Windows.Forms.Button
        Me.TxtFilename = New System.Windows.Forms.TextBox
        Me.TxtImportEmplacement = New System.Windows.Forms.TextBox
        Me.BtnFile = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.BtnValider = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.LinkDB = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblState = New System.Windows.Forms.Label
        Me.LblCompany = New System.Windows.Forms.Label
        Me.TxtCodCmp = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        lblHint = New System.Windows.Forms.Label
        lblSelect = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHint
        '
        lblHint.AutoSize = True
        lblHint.BackColor = System.Drawing.Color.Transparent
        lblHint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblHint.ForeColor = System.Drawing.Color.Black
        lblHint.Location = New System.Drawing.Point(12, 25)
        lblHint.Name = "Label3"
        lblHint.Size = New System.Drawing.Size(77, 13)
        lblHint.TabIndex = 700
        lblHint.Text = "&Emplacement :"
        lblHint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelect
        '
        lblSelect.AutoSize = True
        lblSelect.BackColor = System.Drawing.Color.Transparent
        lblSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSelect.ForeColor = System.Drawing.Color.Black
        lblSelect.Location = New System.Drawing.Point(12, 52)
        lblSelect.Name = "Label1"
        lblSelect.Size = New System.Drawing.Size(45, 13)
        lblSelect.TabIndex = 702
        lblSelect.Text = "&Fichier :"
        lblSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnEmplacement)
        Me.GroupBox1.Controls.Add(lblSelect)
        Me.GroupBox1.Controls.Add(Me.TxtFilename)
        Me.GroupBox1.Controls.Add(lblHint)
        Me.GroupBox1.Controls.Add(Me.TxtImportEmplacement)
        Me.GroupBox1.Controls.Add(Me.BtnFile)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 86)
        Me.GroupBox1.TabIndex = 704
        Me.GroupBox1.TabStop = False
        '
        'BtnEmplacement
        '
        Me.BtnEmplacement.Location = New System.Drawing.Point(402, 22)
        Me.BtnEmplacement.Name = "BtnEmplacement"
        Me.BtnEmplacement.Size = New System.Drawing.Size(50, 21)
        Me.BtnEmplacement.TabIndex = 3
        Me.BtnEmplacement.Text = "..."
        Me.BtnEmplacement.UseVisualStyleBackColor = True
        '
        'TxtFilename
        '
        Me.TxtFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFilename.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtFilename.ForeColor = System.Drawing.Color.Black
        Me.TxtFilename.Location = New System.Drawing.Point(117, 49)
        Me.TxtFilename.MaxLength = 300
        Me.TxtFilename.Name = "TxtFilename"
        Me.TxtFilename.ReadOnly = True
        Me.TxtFilename.Size = New System.Drawing.Size(280, 21)
        Me.TxtFilename.TabIndex = 701
        '
        'TxtImportEmplacement
        '
        Me.TxtImportEmplacement.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtImportEmplacement.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "str_path_import", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TxtImportEmplacement.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TxtImportEmplacement.ForeColor = System.Drawing.Color.Black
        Me.TxtImportEmplacement.Location = New System.Drawing.Point(117, 22)
        Me.TxtImportEmplacement.MaxLength = 300
        Me.TxtImportEmplacement.Name = "TxtImportEmplacement"
        Me.TxtImportEmplacement.ReadOnly = True
        Me.TxtImportEmplacement.Size = New System.Drawing.Size(280, 21)
        Me.TxtImportEmplacement.TabIndex = 698
        Me.TxtImportEmplacement.Text = My.MySettings.Default.str_path_import
        '
        'BtnFile
        '
        Me.BtnFile.Location = New System.Drawing.Point(402, 49)
        Me.BtnFile.Name = "BtnFile"
        Me.BtnFile.Size = New System.Drawing.Size(50, 21)
        Me.BtnFile.TabIndex = 4
        Me.BtnFile.Text = "..."
        Me.BtnFile.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnRefresh)
        Me.GroupBox2.Controls.Add(Me.BtnValider)
        Me.GroupBox2.Controls.Add(Me.BtnExit)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 193)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(461, 80)
        Me.GroupBox2.TabIndex = 705
        Me.GroupBox2.TabStop = False
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnRefresh.Image = My.Resources.Resources.refresh32
        Me.BtnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRefresh.Location = New System.Drawing.Point(231, 19)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(100, 47)
        Me.BtnRefresh.TabIndex = 6
        Me.BtnRefresh.Text = "&Actualiser"
        Me.BtnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'BtnValider
        '
        Me.BtnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValider.Enabled = False
        Me.BtnValider.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BtnValider.Image = My.Resources.Resources.ok32
        Me.BtnValider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnValider.Location = New System.Drawing.Point(46, 19)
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
        Me.BtnExit.Location = New System.Drawing.Point(336, 19)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(80, 47)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'LinkDB
        '
        Me.LinkDB.AutoSize = True
        Me.LinkDB.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LinkDB.Location = New System.Drawing.Point(390, 25)
        Me.LinkDB.Name = "LinkDB"
        Me.LinkDB.Size = New System.Drawing.Size(62, 13)
        Me.LinkDB.TabIndex = 1
        Me.LinkDB.TabStop = True
        Me.LinkDB.Text = "Paramètres"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 784
        Me.Label2.Text = "Base de données :"
        '
        'LblState
        '
        Me.LblState.AutoEllipsis = True
        Me.LblState.BackColor = System.Drawing.Color.Transparent
        Me.LblState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblState.Location = New System.Drawing.Point(117, 24)
        Me.LblState.Name = "LblState"
        Me.LblState.Size = New System.Drawing.Size(267, 20)
        Me.LblState.TabIndex = 783
        '
        'LblCompany
        '
        Me.LblCompany.AutoEllipsis = True
        Me.LblCompany.BackColor = System.Drawing.Color.Transparent
        Me.LblCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompany.Location = New System.Drawing.Point(190, 50)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(262, 20)
        Me.LblCompany.TabIndex = 787
        '
        'TxtCodCmp
        '
        Me.TxtCodCmp.BackColor = System.Drawing.SystemColors.Info
        Me.TxtCodCmp.Location = New System.Drawing.Point(117, 50)
        Me.TxtCodCmp.Name = "TxtCodCmp"
        Me.TxtCodCmp.Size = New System.Drawing.Size(67, 20)
        Me.TxtCodCmp.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 785
        Me.Label4.Text = "&Code Société :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblState)
        Me.GroupBox3.Controls.Add(Me.LblCompany)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.TxtCodCmp)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.LinkDB)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(461, 86)
        Me.GroupBox3.TabIndex = 706
        Me.GroupBox3.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'FrmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(479, 286)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtImportEmplacement As System.Windows.Forms.TextBox
    Friend WithEvents BtnFile As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnValider As System.Windows.Forms.Button
    Friend WithEvents LinkDB As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblState As System.Windows.Forms.Label
    Friend WithEvents TxtFilename As System.Windows.Forms.TextBox
    Friend WithEvents LblCompany As System.Windows.Forms.Label
    Friend WithEvents TxtCodCmp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BtnEmplacement As System.Windows.Forms.Button
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
End Class
