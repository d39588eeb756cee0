<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class calculatrices
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(calculatrices))
        Me.txtDISPLAY = New System.Windows.Forms.TextBox()
        Me.cmdEGAL = New System.Windows.Forms.Button()
        Me.cmdCLEAR = New System.Windows.Forms.Button()
        Me.cmdPLUS = New System.Windows.Forms.Button()
        Me.cmdMOINS = New System.Windows.Forms.Button()
        Me.cmdDIV = New System.Windows.Forms.Button()
        Me.cmdMUL = New System.Windows.Forms.Button()
        Me.GBoxOption = New System.Windows.Forms.GroupBox()
        Me.rbbin = New System.Windows.Forms.RadioButton()
        Me.rbOct = New System.Windows.Forms.RadioButton()
        Me.rbDec = New System.Windows.Forms.RadioButton()
        Me.rbHex = New System.Windows.Forms.RadioButton()
        Me.PanelOp = New System.Windows.Forms.Panel()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.cmdcarre = New System.Windows.Forms.Button()
        Me.cmdcube = New System.Windows.Forms.Button()
        Me.cmdlog = New System.Windows.Forms.Button()
        Me.cmdln = New System.Windows.Forms.Button()
        Me.cmdabs = New System.Windows.Forms.Button()
        Me.PanelFonction = New System.Windows.Forms.Panel()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OctToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SteelBlueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaharaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdc = New System.Windows.Forms.Button()
        Me.cmdd = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.cmdf = New System.Windows.Forms.Button()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmdb = New System.Windows.Forms.Button()
        Me.cmda = New System.Windows.Forms.Button()
        Me.cmde = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmdPOINT = New System.Windows.Forms.Button()
        Me.PanelTous = New System.Windows.Forms.Panel()
        Me.GBoxSkin = New System.Windows.Forms.GroupBox()
        Me.MetalRadioButton = New System.Windows.Forms.RadioButton()
        Me.SteelBlueRadioButton = New System.Windows.Forms.RadioButton()
        Me.SaharaRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PicShowHideList = New System.Windows.Forms.PictureBox()
        Me.GBoxOption.SuspendLayout()
        Me.PanelOp.SuspendLayout()
        Me.PanelFonction.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelTous.SuspendLayout()
        Me.GBoxSkin.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PicShowHideList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDISPLAY
        '
        Me.txtDISPLAY.BackColor = System.Drawing.Color.White
        Me.txtDISPLAY.Location = New System.Drawing.Point(9, 13)
        Me.txtDISPLAY.MaxLength = 12
        Me.txtDISPLAY.Name = "txtDISPLAY"
        Me.txtDISPLAY.ReadOnly = True
        Me.txtDISPLAY.Size = New System.Drawing.Size(203, 23)
        Me.txtDISPLAY.TabIndex = 0
        Me.txtDISPLAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdEGAL
        '
        Me.cmdEGAL.BackColor = System.Drawing.Color.DimGray
        Me.cmdEGAL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEGAL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEGAL.ForeColor = System.Drawing.Color.White
        Me.cmdEGAL.Location = New System.Drawing.Point(3, 77)
        Me.cmdEGAL.Name = "cmdEGAL"
        Me.cmdEGAL.Size = New System.Drawing.Size(85, 32)
        Me.cmdEGAL.TabIndex = 11
        Me.cmdEGAL.Text = "="
        Me.cmdEGAL.UseVisualStyleBackColor = False
        '
        'cmdCLEAR
        '
        Me.cmdCLEAR.BackColor = System.Drawing.Color.DimGray
        Me.cmdCLEAR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCLEAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCLEAR.ForeColor = System.Drawing.Color.White
        Me.cmdCLEAR.Location = New System.Drawing.Point(3, 115)
        Me.cmdCLEAR.Name = "cmdCLEAR"
        Me.cmdCLEAR.Size = New System.Drawing.Size(40, 32)
        Me.cmdCLEAR.TabIndex = 12
        Me.cmdCLEAR.Text = "C"
        Me.cmdCLEAR.UseVisualStyleBackColor = False
        '
        'cmdPLUS
        '
        Me.cmdPLUS.BackColor = System.Drawing.Color.DimGray
        Me.cmdPLUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPLUS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPLUS.ForeColor = System.Drawing.Color.White
        Me.cmdPLUS.Location = New System.Drawing.Point(3, 40)
        Me.cmdPLUS.Name = "cmdPLUS"
        Me.cmdPLUS.Size = New System.Drawing.Size(40, 32)
        Me.cmdPLUS.TabIndex = 13
        Me.cmdPLUS.Text = "+"
        Me.cmdPLUS.UseVisualStyleBackColor = False
        '
        'cmdMOINS
        '
        Me.cmdMOINS.BackColor = System.Drawing.Color.DimGray
        Me.cmdMOINS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMOINS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMOINS.ForeColor = System.Drawing.Color.White
        Me.cmdMOINS.Location = New System.Drawing.Point(48, 40)
        Me.cmdMOINS.Name = "cmdMOINS"
        Me.cmdMOINS.Size = New System.Drawing.Size(40, 32)
        Me.cmdMOINS.TabIndex = 14
        Me.cmdMOINS.Text = "-"
        Me.cmdMOINS.UseVisualStyleBackColor = False
        '
        'cmdDIV
        '
        Me.cmdDIV.BackColor = System.Drawing.Color.DimGray
        Me.cmdDIV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDIV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDIV.ForeColor = System.Drawing.Color.White
        Me.cmdDIV.Location = New System.Drawing.Point(3, 2)
        Me.cmdDIV.Name = "cmdDIV"
        Me.cmdDIV.Size = New System.Drawing.Size(40, 32)
        Me.cmdDIV.TabIndex = 16
        Me.cmdDIV.Text = "/"
        Me.cmdDIV.UseVisualStyleBackColor = False
        '
        'cmdMUL
        '
        Me.cmdMUL.AccessibleDescription = ""
        Me.cmdMUL.BackColor = System.Drawing.Color.DimGray
        Me.cmdMUL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdMUL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMUL.ForeColor = System.Drawing.Color.White
        Me.cmdMUL.Location = New System.Drawing.Point(48, 2)
        Me.cmdMUL.Name = "cmdMUL"
        Me.cmdMUL.Size = New System.Drawing.Size(40, 32)
        Me.cmdMUL.TabIndex = 15
        Me.cmdMUL.Text = "*"
        Me.cmdMUL.UseVisualStyleBackColor = False
        '
        'GBoxOption
        '
        Me.GBoxOption.BackColor = System.Drawing.Color.Gray
        Me.GBoxOption.Controls.Add(Me.rbbin)
        Me.GBoxOption.Controls.Add(Me.rbOct)
        Me.GBoxOption.Controls.Add(Me.rbDec)
        Me.GBoxOption.Controls.Add(Me.rbHex)
        Me.GBoxOption.ForeColor = System.Drawing.Color.White
        Me.GBoxOption.Location = New System.Drawing.Point(14, 108)
        Me.GBoxOption.Name = "GBoxOption"
        Me.GBoxOption.Size = New System.Drawing.Size(106, 135)
        Me.GBoxOption.TabIndex = 18
        Me.GBoxOption.TabStop = False
        Me.GBoxOption.Text = " Option"
        '
        'rbbin
        '
        Me.rbbin.BackColor = System.Drawing.Color.Gray
        Me.rbbin.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbbin.Location = New System.Drawing.Point(8, 18)
        Me.rbbin.Name = "rbbin"
        Me.rbbin.Size = New System.Drawing.Size(78, 18)
        Me.rbbin.TabIndex = 19
        Me.rbbin.Text = "Binaire"
        Me.rbbin.UseVisualStyleBackColor = False
        '
        'rbOct
        '
        Me.rbOct.BackColor = System.Drawing.Color.Gray
        Me.rbOct.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbOct.Location = New System.Drawing.Point(8, 48)
        Me.rbOct.Name = "rbOct"
        Me.rbOct.Size = New System.Drawing.Size(80, 18)
        Me.rbOct.TabIndex = 19
        Me.rbOct.Text = "Octal"
        Me.rbOct.UseVisualStyleBackColor = False
        '
        'rbDec
        '
        Me.rbDec.BackColor = System.Drawing.Color.Gray
        Me.rbDec.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbDec.Location = New System.Drawing.Point(8, 78)
        Me.rbDec.Name = "rbDec"
        Me.rbDec.Size = New System.Drawing.Size(78, 18)
        Me.rbDec.TabIndex = 19
        Me.rbDec.Text = "Décimal"
        Me.rbDec.UseVisualStyleBackColor = False
        '
        'rbHex
        '
        Me.rbHex.BackColor = System.Drawing.Color.Gray
        Me.rbHex.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rbHex.Location = New System.Drawing.Point(8, 108)
        Me.rbHex.Name = "rbHex"
        Me.rbHex.Size = New System.Drawing.Size(96, 18)
        Me.rbHex.TabIndex = 19
        Me.rbHex.Text = "Hexadécimal"
        Me.rbHex.UseVisualStyleBackColor = False
        '
        'PanelOp
        '
        Me.PanelOp.Controls.Add(Me.BtnBack)
        Me.PanelOp.Controls.Add(Me.cmdMOINS)
        Me.PanelOp.Controls.Add(Me.cmdDIV)
        Me.PanelOp.Controls.Add(Me.cmdCLEAR)
        Me.PanelOp.Controls.Add(Me.cmdPLUS)
        Me.PanelOp.Controls.Add(Me.cmdMUL)
        Me.PanelOp.Controls.Add(Me.cmdEGAL)
        Me.PanelOp.Location = New System.Drawing.Point(123, 15)
        Me.PanelOp.Name = "PanelOp"
        Me.PanelOp.Size = New System.Drawing.Size(93, 149)
        Me.PanelOp.TabIndex = 20
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.DimGray
        Me.BtnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBack.ForeColor = System.Drawing.Color.White
        Me.BtnBack.Location = New System.Drawing.Point(48, 115)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(40, 32)
        Me.BtnBack.TabIndex = 18
        Me.BtnBack.Text = "←"
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'cmdcarre
        '
        Me.cmdcarre.BackColor = System.Drawing.Color.DimGray
        Me.cmdcarre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdcarre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdcarre.ForeColor = System.Drawing.Color.White
        Me.cmdcarre.Location = New System.Drawing.Point(6, 4)
        Me.cmdcarre.Name = "cmdcarre"
        Me.cmdcarre.Size = New System.Drawing.Size(40, 32)
        Me.cmdcarre.TabIndex = 11
        Me.cmdcarre.Text = "x^2"
        Me.cmdcarre.UseVisualStyleBackColor = False
        '
        'cmdcube
        '
        Me.cmdcube.BackColor = System.Drawing.Color.DimGray
        Me.cmdcube.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdcube.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdcube.ForeColor = System.Drawing.Color.White
        Me.cmdcube.Location = New System.Drawing.Point(51, 4)
        Me.cmdcube.Name = "cmdcube"
        Me.cmdcube.Size = New System.Drawing.Size(40, 32)
        Me.cmdcube.TabIndex = 11
        Me.cmdcube.Text = "x^3"
        Me.cmdcube.UseVisualStyleBackColor = False
        '
        'cmdlog
        '
        Me.cmdlog.BackColor = System.Drawing.Color.DimGray
        Me.cmdlog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdlog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdlog.ForeColor = System.Drawing.Color.White
        Me.cmdlog.Location = New System.Drawing.Point(51, 41)
        Me.cmdlog.Name = "cmdlog"
        Me.cmdlog.Size = New System.Drawing.Size(40, 32)
        Me.cmdlog.TabIndex = 11
        Me.cmdlog.Text = "log"
        Me.cmdlog.UseVisualStyleBackColor = False
        '
        'cmdln
        '
        Me.cmdln.BackColor = System.Drawing.Color.DimGray
        Me.cmdln.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdln.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdln.ForeColor = System.Drawing.Color.White
        Me.cmdln.Location = New System.Drawing.Point(6, 41)
        Me.cmdln.Name = "cmdln"
        Me.cmdln.Size = New System.Drawing.Size(40, 32)
        Me.cmdln.TabIndex = 11
        Me.cmdln.Text = "ln"
        Me.cmdln.UseVisualStyleBackColor = False
        '
        'cmdabs
        '
        Me.cmdabs.BackColor = System.Drawing.Color.DimGray
        Me.cmdabs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdabs.ForeColor = System.Drawing.Color.White
        Me.cmdabs.Location = New System.Drawing.Point(6, 78)
        Me.cmdabs.Name = "cmdabs"
        Me.cmdabs.Size = New System.Drawing.Size(85, 32)
        Me.cmdabs.TabIndex = 11
        Me.cmdabs.Text = "abs"
        Me.cmdabs.UseVisualStyleBackColor = False
        '
        'PanelFonction
        '
        Me.PanelFonction.Controls.Add(Me.cmdlog)
        Me.PanelFonction.Controls.Add(Me.cmdabs)
        Me.PanelFonction.Controls.Add(Me.cmdln)
        Me.PanelFonction.Controls.Add(Me.cmdcube)
        Me.PanelFonction.Controls.Add(Me.cmdcarre)
        Me.PanelFonction.Location = New System.Drawing.Point(120, 164)
        Me.PanelFonction.Name = "PanelFonction"
        Me.PanelFonction.Size = New System.Drawing.Size(95, 116)
        Me.PanelFonction.TabIndex = 21
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.DimGray
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(3, 227)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(108, 32)
        Me.BtnExit.TabIndex = 12
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.White
        Me.MenuStrip1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.EditionToolStripMenuItem, Me.OptionToolStripMenuItem, Me.SkinToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(371, 24)
        Me.MenuStrip1.TabIndex = 22
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitterToolStripMenuItem})
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.FichierToolStripMenuItem.Text = "&Fichier"
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.Image = My.Resources.exit16
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.QuitterToolStripMenuItem.Text = "&Quitter"
        '
        'EditionToolStripMenuItem
        '
        Me.EditionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopierToolStripMenuItem, Me.CollerToolStripMenuItem})
        Me.EditionToolStripMenuItem.Name = "EditionToolStripMenuItem"
        Me.EditionToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.EditionToolStripMenuItem.Text = "&Edition"
        '
        'CopierToolStripMenuItem
        '
        Me.CopierToolStripMenuItem.Image = My.Resources.copy16
        Me.CopierToolStripMenuItem.Name = "CopierToolStripMenuItem"
        Me.CopierToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopierToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CopierToolStripMenuItem.Text = "&Copier"
        '
        'CollerToolStripMenuItem
        '
        Me.CollerToolStripMenuItem.Image = My.Resources.paste16
        Me.CollerToolStripMenuItem.Name = "CollerToolStripMenuItem"
        Me.CollerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.CollerToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CollerToolStripMenuItem.Text = "&Coller"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BinToolStripMenuItem, Me.OctToolStripMenuItem, Me.DecToolStripMenuItem, Me.HexToolStripMenuItem})
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.OptionToolStripMenuItem.Text = "&Option"
        '
        'BinToolStripMenuItem
        '
        Me.BinToolStripMenuItem.Name = "BinToolStripMenuItem"
        Me.BinToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.BinToolStripMenuItem.Text = "&Bin"
        '
        'OctToolStripMenuItem
        '
        Me.OctToolStripMenuItem.Name = "OctToolStripMenuItem"
        Me.OctToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.OctToolStripMenuItem.Text = "&Oct"
        '
        'DecToolStripMenuItem
        '
        Me.DecToolStripMenuItem.Name = "DecToolStripMenuItem"
        Me.DecToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.DecToolStripMenuItem.Text = "&Dec"
        '
        'HexToolStripMenuItem
        '
        Me.HexToolStripMenuItem.Name = "HexToolStripMenuItem"
        Me.HexToolStripMenuItem.Size = New System.Drawing.Size(95, 22)
        Me.HexToolStripMenuItem.Text = "&Hex"
        '
        'SkinToolStripMenuItem1
        '
        Me.SkinToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MetalToolStripMenuItem1, Me.SteelBlueToolStripMenuItem1, Me.SaharaToolStripMenuItem1})
        Me.SkinToolStripMenuItem1.Name = "SkinToolStripMenuItem1"
        Me.SkinToolStripMenuItem1.Size = New System.Drawing.Size(41, 20)
        Me.SkinToolStripMenuItem1.Text = "&Skin"
        '
        'MetalToolStripMenuItem1
        '
        Me.MetalToolStripMenuItem1.Name = "MetalToolStripMenuItem1"
        Me.MetalToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.MetalToolStripMenuItem1.Text = "&Metal"
        '
        'SteelBlueToolStripMenuItem1
        '
        Me.SteelBlueToolStripMenuItem1.Name = "SteelBlueToolStripMenuItem1"
        Me.SteelBlueToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.SteelBlueToolStripMenuItem1.Text = "&SteelBlue"
        '
        'SaharaToolStripMenuItem1
        '
        Me.SaharaToolStripMenuItem1.Name = "SaharaToolStripMenuItem1"
        Me.SaharaToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.SaharaToolStripMenuItem1.Text = "&Sahara"
        '
        'cmdc
        '
        Me.cmdc.BackColor = System.Drawing.Color.DimGray
        Me.cmdc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdc.ForeColor = System.Drawing.Color.White
        Me.cmdc.Location = New System.Drawing.Point(79, 153)
        Me.cmdc.Name = "cmdc"
        Me.cmdc.Size = New System.Drawing.Size(32, 32)
        Me.cmdc.TabIndex = 1
        Me.cmdc.Text = "C"
        Me.cmdc.UseVisualStyleBackColor = False
        '
        'cmdd
        '
        Me.cmdd.BackColor = System.Drawing.Color.DimGray
        Me.cmdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdd.ForeColor = System.Drawing.Color.White
        Me.cmdd.Location = New System.Drawing.Point(3, 190)
        Me.cmdd.Name = "cmdd"
        Me.cmdd.Size = New System.Drawing.Size(32, 32)
        Me.cmdd.TabIndex = 1
        Me.cmdd.Text = "D"
        Me.cmdd.UseVisualStyleBackColor = False
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.Color.DimGray
        Me.cmd5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd5.ForeColor = System.Drawing.Color.White
        Me.cmd5.Location = New System.Drawing.Point(41, 40)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(32, 32)
        Me.cmd5.TabIndex = 5
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = False
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.Color.DimGray
        Me.cmd0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd0.ForeColor = System.Drawing.Color.White
        Me.cmd0.Location = New System.Drawing.Point(3, 115)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(70, 32)
        Me.cmd0.TabIndex = 1
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = False
        '
        'cmdf
        '
        Me.cmdf.BackColor = System.Drawing.Color.DimGray
        Me.cmdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdf.ForeColor = System.Drawing.Color.White
        Me.cmdf.Location = New System.Drawing.Point(79, 190)
        Me.cmdf.Name = "cmdf"
        Me.cmdf.Size = New System.Drawing.Size(32, 32)
        Me.cmdf.TabIndex = 1
        Me.cmdf.Text = "F"
        Me.cmdf.UseVisualStyleBackColor = False
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.Color.DimGray
        Me.cmd3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3.ForeColor = System.Drawing.Color.White
        Me.cmd3.Location = New System.Drawing.Point(79, 2)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(32, 32)
        Me.cmd3.TabIndex = 3
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.DimGray
        Me.cmd4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.ForeColor = System.Drawing.Color.White
        Me.cmd4.Location = New System.Drawing.Point(3, 40)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(32, 32)
        Me.cmd4.TabIndex = 4
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.Color.DimGray
        Me.cmd7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd7.ForeColor = System.Drawing.Color.White
        Me.cmd7.Location = New System.Drawing.Point(3, 77)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(32, 32)
        Me.cmd7.TabIndex = 7
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = False
        '
        'cmdb
        '
        Me.cmdb.BackColor = System.Drawing.Color.DimGray
        Me.cmdb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdb.ForeColor = System.Drawing.Color.White
        Me.cmdb.Location = New System.Drawing.Point(41, 153)
        Me.cmdb.Name = "cmdb"
        Me.cmdb.Size = New System.Drawing.Size(32, 32)
        Me.cmdb.TabIndex = 1
        Me.cmdb.Text = "B"
        Me.cmdb.UseVisualStyleBackColor = False
        '
        'cmda
        '
        Me.cmda.BackColor = System.Drawing.Color.DimGray
        Me.cmda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmda.ForeColor = System.Drawing.Color.White
        Me.cmda.Location = New System.Drawing.Point(3, 153)
        Me.cmda.Name = "cmda"
        Me.cmda.Size = New System.Drawing.Size(32, 32)
        Me.cmda.TabIndex = 1
        Me.cmda.Text = "A"
        Me.cmda.UseVisualStyleBackColor = False
        '
        'cmde
        '
        Me.cmde.BackColor = System.Drawing.Color.DimGray
        Me.cmde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmde.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmde.ForeColor = System.Drawing.Color.White
        Me.cmde.Location = New System.Drawing.Point(41, 190)
        Me.cmde.Name = "cmde"
        Me.cmde.Size = New System.Drawing.Size(32, 32)
        Me.cmde.TabIndex = 1
        Me.cmde.Text = "E"
        Me.cmde.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.DimGray
        Me.cmd8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.ForeColor = System.Drawing.Color.White
        Me.cmd8.Location = New System.Drawing.Point(41, 77)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(32, 32)
        Me.cmd8.TabIndex = 10
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.Color.DimGray
        Me.cmd2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2.ForeColor = System.Drawing.Color.White
        Me.cmd2.Location = New System.Drawing.Point(41, 2)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(32, 32)
        Me.cmd2.TabIndex = 2
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = False
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.Color.DimGray
        Me.cmd6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd6.ForeColor = System.Drawing.Color.White
        Me.cmd6.Location = New System.Drawing.Point(79, 40)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(32, 32)
        Me.cmd6.TabIndex = 6
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.DimGray
        Me.cmd1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.ForeColor = System.Drawing.Color.White
        Me.cmd1.Location = New System.Drawing.Point(3, 2)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(32, 32)
        Me.cmd1.TabIndex = 1
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.DimGray
        Me.cmd9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.ForeColor = System.Drawing.Color.White
        Me.cmd9.Location = New System.Drawing.Point(79, 77)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(32, 32)
        Me.cmd9.TabIndex = 10
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'cmdPOINT
        '
        Me.cmdPOINT.BackColor = System.Drawing.Color.DimGray
        Me.cmdPOINT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPOINT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPOINT.ForeColor = System.Drawing.Color.White
        Me.cmdPOINT.Location = New System.Drawing.Point(79, 115)
        Me.cmdPOINT.Name = "cmdPOINT"
        Me.cmdPOINT.Size = New System.Drawing.Size(32, 32)
        Me.cmdPOINT.TabIndex = 17
        Me.cmdPOINT.Text = ","
        Me.cmdPOINT.UseVisualStyleBackColor = False
        '
        'PanelTous
        '
        Me.PanelTous.Controls.Add(Me.BtnExit)
        Me.PanelTous.Controls.Add(Me.cmdPOINT)
        Me.PanelTous.Controls.Add(Me.cmd9)
        Me.PanelTous.Controls.Add(Me.cmd1)
        Me.PanelTous.Controls.Add(Me.cmd6)
        Me.PanelTous.Controls.Add(Me.cmd2)
        Me.PanelTous.Controls.Add(Me.cmd8)
        Me.PanelTous.Controls.Add(Me.cmde)
        Me.PanelTous.Controls.Add(Me.cmda)
        Me.PanelTous.Controls.Add(Me.cmdb)
        Me.PanelTous.Controls.Add(Me.cmd7)
        Me.PanelTous.Controls.Add(Me.cmd4)
        Me.PanelTous.Controls.Add(Me.cmd3)
        Me.PanelTous.Controls.Add(Me.cmdf)
        Me.PanelTous.Controls.Add(Me.cmd0)
        Me.PanelTous.Controls.Add(Me.cmd5)
        Me.PanelTous.Controls.Add(Me.cmdd)
        Me.PanelTous.Controls.Add(Me.cmdc)
        Me.PanelTous.Location = New System.Drawing.Point(6, 15)
        Me.PanelTous.Name = "PanelTous"
        Me.PanelTous.Size = New System.Drawing.Size(114, 265)
        Me.PanelTous.TabIndex = 19
        '
        'GBoxSkin
        '
        Me.GBoxSkin.BackColor = System.Drawing.Color.Transparent
        Me.GBoxSkin.Controls.Add(Me.MetalRadioButton)
        Me.GBoxSkin.Controls.Add(Me.SteelBlueRadioButton)
        Me.GBoxSkin.Controls.Add(Me.SaharaRadioButton)
        Me.GBoxSkin.ForeColor = System.Drawing.Color.White
        Me.GBoxSkin.Location = New System.Drawing.Point(14, 251)
        Me.GBoxSkin.Name = "GBoxSkin"
        Me.GBoxSkin.Size = New System.Drawing.Size(106, 105)
        Me.GBoxSkin.TabIndex = 23
        Me.GBoxSkin.TabStop = False
        Me.GBoxSkin.Text = "Skin"
        '
        'MetalRadioButton
        '
        Me.MetalRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.MetalRadioButton.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MetalRadioButton.Location = New System.Drawing.Point(8, 18)
        Me.MetalRadioButton.Name = "MetalRadioButton"
        Me.MetalRadioButton.Size = New System.Drawing.Size(78, 18)
        Me.MetalRadioButton.TabIndex = 19
        Me.MetalRadioButton.Text = "Metal"
        Me.MetalRadioButton.UseVisualStyleBackColor = False
        '
        'SteelBlueRadioButton
        '
        Me.SteelBlueRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.SteelBlueRadioButton.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SteelBlueRadioButton.Location = New System.Drawing.Point(8, 48)
        Me.SteelBlueRadioButton.Name = "SteelBlueRadioButton"
        Me.SteelBlueRadioButton.Size = New System.Drawing.Size(78, 18)
        Me.SteelBlueRadioButton.TabIndex = 19
        Me.SteelBlueRadioButton.Text = "SteelBlue"
        Me.SteelBlueRadioButton.UseVisualStyleBackColor = False
        '
        'SaharaRadioButton
        '
        Me.SaharaRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.SaharaRadioButton.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SaharaRadioButton.Location = New System.Drawing.Point(8, 78)
        Me.SaharaRadioButton.Name = "SaharaRadioButton"
        Me.SaharaRadioButton.Size = New System.Drawing.Size(78, 18)
        Me.SaharaRadioButton.TabIndex = 19
        Me.SaharaRadioButton.Text = "Sahara"
        Me.SaharaRadioButton.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PanelFonction)
        Me.GroupBox2.Controls.Add(Me.PanelOp)
        Me.GroupBox2.Controls.Add(Me.PanelTous)
        Me.GroupBox2.Location = New System.Drawing.Point(135, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(221, 284)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDISPLAY)
        Me.GroupBox3.Location = New System.Drawing.Point(135, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(221, 40)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PicShowHideList)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 32)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(106, 68)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        '
        'PicShowHideList
        '
        Me.PicShowHideList.Image = My.Resources.calc48
        Me.PicShowHideList.Location = New System.Drawing.Point(29, 14)
        Me.PicShowHideList.Name = "PicShowHideList"
        Me.PicShowHideList.Size = New System.Drawing.Size(48, 48)
        Me.PicShowHideList.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicShowHideList.TabIndex = 177
        Me.PicShowHideList.TabStop = False
        '
        'calculatrices
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.Gray
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(371, 370)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GBoxSkin)
        Me.Controls.Add(Me.GBoxOption)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "calculatrices"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculatrice"
        Me.GBoxOption.ResumeLayout(False)
        Me.PanelOp.ResumeLayout(False)
        Me.PanelFonction.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelTous.ResumeLayout(False)
        Me.GBoxSkin.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PicShowHideList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtDISPLAY As System.Windows.Forms.TextBox
    Friend WithEvents cmdEGAL As System.Windows.Forms.Button
    Friend WithEvents cmdCLEAR As System.Windows.Forms.Button
    Friend WithEvents cmdPLUS As System.Windows.Forms.Button
    Friend WithEvents cmdMOINS As System.Windows.Forms.Button
    Friend WithEvents cmdDIV As System.Windows.Forms.Button
    Friend WithEvents cmdMUL As System.Windows.Forms.Button
    Friend WithEvents GBoxOption As System.Windows.Forms.GroupBox
    Friend WithEvents rbHex As System.Windows.Forms.RadioButton
    Friend WithEvents rbDec As System.Windows.Forms.RadioButton
    Friend WithEvents rbOct As System.Windows.Forms.RadioButton
    Friend WithEvents rbbin As System.Windows.Forms.RadioButton
    Friend WithEvents PanelOp As System.Windows.Forms.Panel
    Friend WithEvents cmdcarre As System.Windows.Forms.Button
    Friend WithEvents cmdcube As System.Windows.Forms.Button
    Friend WithEvents cmdlog As System.Windows.Forms.Button
    Friend WithEvents cmdln As System.Windows.Forms.Button
    Friend WithEvents cmdabs As System.Windows.Forms.Button
    Friend WithEvents PanelFonction As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents cmdc As System.Windows.Forms.Button
    Friend WithEvents cmdd As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd0 As System.Windows.Forms.Button
    Friend WithEvents cmdf As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmdb As System.Windows.Forms.Button
    Friend WithEvents cmda As System.Windows.Forms.Button
    Friend WithEvents cmde As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmdPOINT As System.Windows.Forms.Button
    Friend WithEvents PanelTous As System.Windows.Forms.Panel
    Friend WithEvents GBoxSkin As System.Windows.Forms.GroupBox
    Friend WithEvents MetalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SteelBlueRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SaharaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PicShowHideList As System.Windows.Forms.PictureBox
    Friend WithEvents FichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OctToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MetalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SteelBlueToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaharaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend allresult As Microsoft.VisualBasic.Collection = New Microsoft.VisualBasic.Collection
    Friend WithEvents BtnBack As System.Windows.Forms.Button
End Class
