<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTransferFingerPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferFingerPrint))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lvDownload = New System.Windows.Forms.ListView()
        Me.idpers = New System.Windows.Forms.ColumnHeader()
        Me.namepers = New System.Windows.Forms.ColumnHeader()
        Me.fpindex = New System.Windows.Forms.ColumnHeader()
        Me.codefp = New System.Windows.Forms.ColumnHeader()
        Me.prv = New System.Windows.Forms.ColumnHeader()
        Me.pass = New System.Windows.Forms.ColumnHeader()
        Me.act = New System.Windows.Forms.ColumnHeader()
        Me.flag = New System.Windows.Forms.ColumnHeader()
        Me.numcarte = New System.Windows.Forms.ColumnHeader()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.LinkPort = New System.Windows.Forms.LinkLabel()
        Me.TxtPort = New System.Windows.Forms.TextBox()
        Me.TxtIP = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.SplitBtnConnect = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnDownload = New System.Windows.Forms.Button()
        Me.BtnUpload = New System.Windows.Forms.Button()
        Me.BtnImport = New System.Windows.Forms.Button()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.CmbUsersInfos = New System.Windows.Forms.ComboBox()
        Me.LinkSelectAll = New System.Windows.Forms.LinkLabel()
        Me.LinkSelectNone = New System.Windows.Forms.LinkLabel()
        Me.LinkSearch = New System.Windows.Forms.LinkLabel()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lvDownload)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(767, 376)
        Me.GroupBox3.TabIndex = 89
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Les empreintes"
        '
        'lvDownload
        '
        Me.lvDownload.BackColor = System.Drawing.Color.White
        Me.lvDownload.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvDownload.CheckBoxes = True
        Me.lvDownload.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.idpers, Me.namepers, Me.fpindex, Me.codefp, Me.prv, Me.pass, Me.act, Me.flag, Me.numcarte})
        Me.lvDownload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvDownload.FullRowSelect = True
        Me.lvDownload.GridLines = True
        Me.lvDownload.Location = New System.Drawing.Point(3, 16)
        Me.lvDownload.MultiSelect = False
        Me.lvDownload.Name = "lvDownload"
        Me.lvDownload.Size = New System.Drawing.Size(761, 357)
        Me.lvDownload.TabIndex = 0
        Me.lvDownload.UseCompatibleStateImageBehavior = False
        Me.lvDownload.View = System.Windows.Forms.View.Details
        '
        'idpers
        '
        Me.idpers.Text = "ID Pers."
        Me.idpers.Width = 70
        '
        'namepers
        '
        Me.namepers.Text = "Nom Personnel"
        Me.namepers.Width = 140
        '
        'fpindex
        '
        Me.fpindex.Text = "ID Emp."
        Me.fpindex.Width = 55
        '
        'codefp
        '
        Me.codefp.Text = "Code Empreinte"
        Me.codefp.Width = 140
        '
        'prv
        '
        Me.prv.Text = "Privilège"
        Me.prv.Width = 55
        '
        'pass
        '
        Me.pass.Text = "Mot de passe"
        Me.pass.Width = 90
        '
        'act
        '
        Me.act.Text = "Activation"
        Me.act.Width = 64
        '
        'flag
        '
        Me.flag.Text = "Flag"
        Me.flag.Width = 45
        '
        'numcarte
        '
        Me.numcarte.Text = "N° Carte"
        Me.numcarte.Width = 80
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.LinkPort)
        Me.groupBox2.Controls.Add(Me.TxtPort)
        Me.groupBox2.Controls.Add(Me.TxtIP)
        Me.groupBox2.Controls.Add(Me.label2)
        Me.groupBox2.Controls.Add(Me.label1)
        Me.groupBox2.Controls.Add(Me.SplitBtnConnect)
        Me.groupBox2.Location = New System.Drawing.Point(7, 10)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(767, 53)
        Me.groupBox2.TabIndex = 90
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Communications avec la machine"
        '
        'LinkPort
        '
        Me.LinkPort.AutoSize = True
        Me.LinkPort.Location = New System.Drawing.Point(466, 25)
        Me.LinkPort.Name = "LinkPort"
        Me.LinkPort.Size = New System.Drawing.Size(77, 13)
        Me.LinkPort.TabIndex = 96
        Me.LinkPort.TabStop = True
        Me.LinkPort.Text = "Port par défaut"
        '
        'TxtPort
        '
        Me.TxtPort.Location = New System.Drawing.Point(377, 22)
        Me.TxtPort.MaxLength = 4
        Me.TxtPort.Name = "TxtPort"
        Me.TxtPort.Size = New System.Drawing.Size(83, 20)
        Me.TxtPort.TabIndex = 93
        Me.TxtPort.Text = "4370"
        '
        'TxtIP
        '
        Me.TxtIP.Location = New System.Drawing.Point(98, 22)
        Me.TxtIP.MaxLength = 15
        Me.TxtIP.Name = "TxtIP"
        Me.TxtIP.Size = New System.Drawing.Size(185, 20)
        Me.TxtIP.TabIndex = 92
        Me.TxtIP.Text = "192.168.1.201"
        '
        'label2
        '
        Me.label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.label2.Location = New System.Drawing.Point(289, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(82, 20)
        Me.label2.TabIndex = 95
        Me.label2.Text = "&Port"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.label1.Location = New System.Drawing.Point(10, 22)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(82, 20)
        Me.label1.TabIndex = 94
        Me.label1.Text = "&Adresse IP"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitBtnConnect
        '
        Me.SplitBtnConnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SplitBtnConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SplitBtnConnect.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitBtnConnect.ForeColor = System.Drawing.Color.Red
        Me.SplitBtnConnect.Image = My.Resources.Resources.offline16
        Me.SplitBtnConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SplitBtnConnect.Location = New System.Drawing.Point(559, 17)
        Me.SplitBtnConnect.Name = "SplitBtnConnect"
        Me.SplitBtnConnect.Size = New System.Drawing.Size(197, 28)
        Me.SplitBtnConnect.TabIndex = 91
        Me.SplitBtnConnect.Text = "Déconnectée"
        Me.SplitBtnConnect.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(547, 506)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(227, 14)
        Me.Label3.TabIndex = 774
        Me.Label3.Text = "SVP déconnecter tous les machines."
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(664, 450)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(110, 50)
        Me.BtnExit.TabIndex = 771
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnDownload
        '
        Me.BtnDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDownload.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDownload.Image = My.Resources.Resources.downloadpersinfos32
        Me.BtnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDownload.Location = New System.Drawing.Point(120, 450)
        Me.BtnDownload.Name = "BtnDownload"
        Me.BtnDownload.Size = New System.Drawing.Size(130, 50)
        Me.BtnDownload.TabIndex = 773
        Me.BtnDownload.Text = "&Télécharger"
        Me.BtnDownload.UseVisualStyleBackColor = True
        '
        'BtnUpload
        '
        Me.BtnUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUpload.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpload.Image = My.Resources.Resources.uploadpersinfos32
        Me.BtnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUpload.Location = New System.Drawing.Point(256, 450)
        Me.BtnUpload.Name = "BtnUpload"
        Me.BtnUpload.Size = New System.Drawing.Size(130, 50)
        Me.BtnUpload.TabIndex = 772
        Me.BtnUpload.Text = "&Envoyer"
        Me.BtnUpload.UseVisualStyleBackColor = True
        '
        'BtnImport
        '
        Me.BtnImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImport.Image = My.Resources.Resources.import32
        Me.BtnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnImport.Location = New System.Drawing.Point(392, 450)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(130, 50)
        Me.BtnImport.TabIndex = 776
        Me.BtnImport.Text = "&Importer"
        Me.BtnImport.UseVisualStyleBackColor = True
        '
        'BtnExport
        '
        Me.BtnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExport.Image = My.Resources.Resources.export32
        Me.BtnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExport.Location = New System.Drawing.Point(528, 450)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(130, 50)
        Me.BtnExport.TabIndex = 775
        Me.BtnExport.Text = "&Exporter"
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'CmbUsersInfos
        '
        Me.CmbUsersInfos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUsersInfos.FormattingEnabled = True
        Me.CmbUsersInfos.Items.AddRange(New Object() {"Télécharger les enregistrements avec empreintes seulement", "Télécharger les empreintes,les cartes et les mots de passe"})
        Me.CmbUsersInfos.Location = New System.Drawing.Point(120, 504)
        Me.CmbUsersInfos.Name = "CmbUsersInfos"
        Me.CmbUsersInfos.Size = New System.Drawing.Size(402, 21)
        Me.CmbUsersInfos.TabIndex = 1
        '
        'LinkSelectAll
        '
        Me.LinkSelectAll.AutoSize = True
        Me.LinkSelectAll.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LinkSelectAll.Location = New System.Drawing.Point(117, 535)
        Me.LinkSelectAll.Name = "LinkSelectAll"
        Me.LinkSelectAll.Size = New System.Drawing.Size(89, 13)
        Me.LinkSelectAll.TabIndex = 786
        Me.LinkSelectAll.TabStop = True
        Me.LinkSelectAll.Text = "Sélectionner tout"
        '
        'LinkSelectNone
        '
        Me.LinkSelectNone.AutoSize = True
        Me.LinkSelectNone.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LinkSelectNone.Location = New System.Drawing.Point(223, 535)
        Me.LinkSelectNone.Name = "LinkSelectNone"
        Me.LinkSelectNone.Size = New System.Drawing.Size(101, 13)
        Me.LinkSelectNone.TabIndex = 787
        Me.LinkSelectNone.TabStop = True
        Me.LinkSelectNone.Text = "Désélectionner tout"
        '
        'LinkSearch
        '
        Me.LinkSearch.AutoSize = True
        Me.LinkSearch.Enabled = False
        Me.LinkSearch.Location = New System.Drawing.Point(551, 535)
        Me.LinkSearch.Name = "LinkSearch"
        Me.LinkSearch.Size = New System.Drawing.Size(63, 13)
        Me.LinkSearch.TabIndex = 790
        Me.LinkSearch.TabStop = True
        Me.LinkSearch.Text = "Rechercher"
        '
        'TxtSearch
        '
        Me.TxtSearch.BackColor = System.Drawing.Color.White
        Me.TxtSearch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSearch.ForeColor = System.Drawing.Color.Black
        Me.TxtSearch.Location = New System.Drawing.Point(394, 532)
        Me.TxtSearch.MaxLength = 50
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(140, 22)
        Me.TxtSearch.TabIndex = 788
        Me.TxtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(338, 535)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 14)
        Me.Label4.TabIndex = 789
        Me.Label4.Text = "&ID Pers."
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmTransferFingerPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(781, 560)
        Me.Controls.Add(Me.LinkSearch)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkSelectNone)
        Me.Controls.Add(Me.LinkSelectAll)
        Me.Controls.Add(Me.CmbUsersInfos)
        Me.Controls.Add(Me.BtnImport)
        Me.Controls.Add(Me.BtnExport)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnDownload)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnUpload)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTransferFingerPrint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transfert des empreintes"
        Me.GroupBox3.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents idpers As System.Windows.Forms.ColumnHeader
    Private WithEvents namepers As System.Windows.Forms.ColumnHeader
    Private WithEvents fpindex As System.Windows.Forms.ColumnHeader
    Private WithEvents codefp As System.Windows.Forms.ColumnHeader
    Private WithEvents prv As System.Windows.Forms.ColumnHeader
    Private WithEvents pass As System.Windows.Forms.ColumnHeader
    Private WithEvents act As System.Windows.Forms.ColumnHeader
    Friend WithEvents flag As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvDownload As System.Windows.Forms.ListView
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitBtnConnect As System.Windows.Forms.Button
    Friend WithEvents LinkPort As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtPort As System.Windows.Forms.TextBox
    Friend WithEvents TxtIP As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnUpload As System.Windows.Forms.Button
    Friend WithEvents BtnDownload As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnImport As System.Windows.Forms.Button
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents numcarte As System.Windows.Forms.ColumnHeader
    Friend WithEvents CmbUsersInfos As System.Windows.Forms.ComboBox
    Friend WithEvents LinkSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkSelectNone As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
