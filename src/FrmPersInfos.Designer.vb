<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPersInfos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPersInfos))
        Me.lvPersInfos = New System.Windows.Forms.ListView
        Me.codsoc = New System.Windows.Forms.ColumnHeader
        Me.matpers = New System.Windows.Forms.ColumnHeader
        Me.idpers = New System.Windows.Forms.ColumnHeader
        Me.namepers = New System.Windows.Forms.ColumnHeader
        Me.sexe = New System.Windows.Forms.ColumnHeader
        Me.cin = New System.Windows.Forms.ColumnHeader
        Me.numcarte = New System.Windows.Forms.ColumnHeader
        Me.dep = New System.Windows.Forms.ColumnHeader
        Me.srv = New System.Windows.Forms.ColumnHeader
        Me.shift = New System.Windows.Forms.ColumnHeader
        Me.dayoff = New System.Windows.Forms.ColumnHeader
        Me.cod_prv = New System.Windows.Forms.ColumnHeader
        Me.pass_prv = New System.Windows.Forms.ColumnHeader
        Me.activ_prv = New System.Windows.Forms.ColumnHeader
        Me.bd = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TxtSearch = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkSearch = New System.Windows.Forms.LinkLabel
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BtnExit = New System.Windows.Forms.Button
        Me.CmdDownloadPersInfos = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.LinkLoadData = New System.Windows.Forms.LinkLabel
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvPersInfos
        '
        Me.lvPersInfos.BackColor = System.Drawing.Color.White
        Me.lvPersInfos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvPersInfos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.codsoc, Me.matpers, Me.idpers, Me.namepers, Me.sexe, Me.cin, Me.numcarte, Me.dep, Me.srv, Me.shift, Me.dayoff, Me.cod_prv, Me.pass_prv, Me.activ_prv, Me.bd})
        Me.lvPersInfos.ForeColor = System.Drawing.Color.Black
        Me.lvPersInfos.FullRowSelect = True
        Me.lvPersInfos.GridLines = True
        Me.lvPersInfos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPersInfos.Location = New System.Drawing.Point(12, 7)
        Me.lvPersInfos.MultiSelect = False
        Me.lvPersInfos.Name = "lvPersInfos"
        Me.lvPersInfos.Size = New System.Drawing.Size(948, 350)
        Me.lvPersInfos.SmallImageList = Me.ImageList1
        Me.lvPersInfos.TabIndex = 45
        Me.lvPersInfos.UseCompatibleStateImageBehavior = False
        Me.lvPersInfos.View = System.Windows.Forms.View.Details
        '
        'codsoc
        '
        Me.codsoc.Text = "Société"
        '
        'matpers
        '
        Me.matpers.Text = "Mat Pers."
        Me.matpers.Width = 75
        '
        'idpers
        '
        Me.idpers.Text = "ID Pers."
        Me.idpers.Width = 55
        '
        'namepers
        '
        Me.namepers.Text = "Nom Personnel"
        Me.namepers.Width = 140
        '
        'sexe
        '
        Me.sexe.Text = "Sexe"
        '
        'cin
        '
        Me.cin.Text = "CIN"
        '
        'numcarte
        '
        Me.numcarte.Text = "N° Carte"
        Me.numcarte.Width = 75
        '
        'dep
        '
        Me.dep.Text = "Dép."
        Me.dep.Width = 50
        '
        'srv
        '
        Me.srv.Text = "Service"
        Me.srv.Width = 50
        '
        'shift
        '
        Me.shift.Text = "Shift"
        Me.shift.Width = 50
        '
        'dayoff
        '
        Me.dayoff.Text = "Jour Repos"
        Me.dayoff.Width = 80
        '
        'cod_prv
        '
        Me.cod_prv.Text = "Privilège"
        '
        'pass_prv
        '
        Me.pass_prv.Text = "M.P"
        Me.pass_prv.Width = 40
        '
        'activ_prv
        '
        Me.activ_prv.Text = "Act."
        Me.activ_prv.Width = 40
        '
        'bd
        '
        Me.bd.Text = "DB"
        Me.bd.Width = 30
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "male32.png")
        Me.ImageList1.Images.SetKeyName(1, "female32.png")
        Me.ImageList1.Images.SetKeyName(2, "anonymos32.png")
        '
        'TxtSearch
        '
        Me.TxtSearch.BackColor = System.Drawing.Color.White
        Me.TxtSearch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSearch.ForeColor = System.Drawing.Color.Black
        Me.TxtSearch.Location = New System.Drawing.Point(65, 363)
        Me.TxtSearch.MaxLength = 50
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(140, 22)
        Me.TxtSearch.TabIndex = 701
        Me.TxtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 366)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 702
        Me.Label1.Text = "&ID Pers."
        '
        'LinkSearch
        '
        Me.LinkSearch.AutoSize = True
        Me.LinkSearch.Enabled = False
        Me.LinkSearch.Location = New System.Drawing.Point(222, 366)
        Me.LinkSearch.Name = "LinkSearch"
        Me.LinkSearch.Size = New System.Drawing.Size(63, 13)
        Me.LinkSearch.TabIndex = 703
        Me.LinkSearch.TabStop = True
        Me.LinkSearch.Text = "Rechercher"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(822, 363)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(138, 45)
        Me.BtnExit.TabIndex = 47
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'CmdDownloadPersInfos
        '
        Me.CmdDownloadPersInfos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdDownloadPersInfos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDownloadPersInfos.Image = My.Resources.Resources.downloadpersinfos32
        Me.CmdDownloadPersInfos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdDownloadPersInfos.Location = New System.Drawing.Point(350, 363)
        Me.CmdDownloadPersInfos.Name = "CmdDownloadPersInfos"
        Me.CmdDownloadPersInfos.Size = New System.Drawing.Size(158, 45)
        Me.CmdDownloadPersInfos.TabIndex = 705
        Me.CmdDownloadPersInfos.Text = "&Télécharger"
        Me.CmdDownloadPersInfos.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSave.Enabled = False
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = My.Resources.Resources.save32
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(658, 363)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(158, 45)
        Me.BtnSave.TabIndex = 48
        Me.BtnSave.Text = "&Enregistrer"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEdit.Enabled = False
        Me.BtnEdit.Image = My.Resources.Resources.edit32
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.Location = New System.Drawing.Point(514, 363)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(138, 45)
        Me.BtnEdit.TabIndex = 46
        Me.BtnEdit.Text = "&Modifier"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'LinkLoadData
        '
        Me.LinkLoadData.AutoSize = True
        Me.LinkLoadData.Enabled = False
        Me.LinkLoadData.Location = New System.Drawing.Point(9, 393)
        Me.LinkLoadData.Name = "LinkLoadData"
        Me.LinkLoadData.Size = New System.Drawing.Size(128, 13)
        Me.LinkLoadData.TabIndex = 707
        Me.LinkLoadData.TabStop = True
        Me.LinkLoadData.Text = "Chargement des données"
        '
        'FrmPersInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(972, 413)
        Me.Controls.Add(Me.LinkLoadData)
        Me.Controls.Add(Me.lvPersInfos)
        Me.Controls.Add(Me.CmdDownloadPersInfos)
        Me.Controls.Add(Me.LinkSearch)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnEdit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPersInfos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Infos des Personnels"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents idpers As System.Windows.Forms.ColumnHeader
    Private WithEvents numcarte As System.Windows.Forms.ColumnHeader
    Private WithEvents cod_prv As System.Windows.Forms.ColumnHeader
    Private WithEvents activ_prv As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvPersInfos As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents namepers As System.Windows.Forms.ColumnHeader
    Private WithEvents pass_prv As System.Windows.Forms.ColumnHeader
    Friend WithEvents codsoc As System.Windows.Forms.ColumnHeader
    Friend WithEvents matpers As System.Windows.Forms.ColumnHeader
    Friend WithEvents sexe As System.Windows.Forms.ColumnHeader
    Friend WithEvents cin As System.Windows.Forms.ColumnHeader
    Friend WithEvents dep As System.Windows.Forms.ColumnHeader
    Friend WithEvents srv As System.Windows.Forms.ColumnHeader
    Friend WithEvents shift As System.Windows.Forms.ColumnHeader
    Friend WithEvents bd As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents CmdDownloadPersInfos As System.Windows.Forms.Button
    Friend WithEvents dayoff As System.Windows.Forms.ColumnHeader
    Friend WithEvents LinkLoadData As System.Windows.Forms.LinkLabel
End Class
