<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSavePersonnel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSavePersonnel))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PicMandatoryField8 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.CmbRepos = New System.Windows.Forms.ComboBox
        Me.PicMandatoryField10 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmbActivation = New System.Windows.Forms.ComboBox
        Me.TxtPassword = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.PicMandatoryField9 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CmbPrivilege = New System.Windows.Forms.ComboBox
        Me.PicMandatoryField7 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.CmbShift = New System.Windows.Forms.ComboBox
        Me.BtnService = New System.Windows.Forms.Button
        Me.PicMandatoryField6 = New System.Windows.Forms.PictureBox
        Me.TxtNumCarte = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCIN = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PicMandatoryField4 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbSex = New System.Windows.Forms.ComboBox
        Me.PicMandatoryField3 = New System.Windows.Forms.PictureBox
        Me.TxtNomPers = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PicMandatoryField5 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbDepartement = New System.Windows.Forms.ComboBox
        Me.PicMandatoryField1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmbCompany = New System.Windows.Forms.ComboBox
        Me.TblSocieteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.TxtEnrollID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtMatPers = New System.Windows.Forms.TextBox
        Me.LblLibelle = New System.Windows.Forms.Label
        Me.PicMandatoryField2 = New System.Windows.Forms.PictureBox
        Me.TblPrivilegesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblShiftBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TblDepartementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CmdCancel = New CloudToolkitN6.CloudDesktopButton
        Me.CmdSave = New CloudToolkitN6.CloudDesktopButton
        Me.TblSocieteTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TblDepartementsTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
        Me.TblShiftTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
        Me.TblPrivilegesTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblPrivilegesTableAdapter
        Me.LblCodSoc = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicMandatoryField8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblPrivilegesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblShiftBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField8)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.CmbRepos)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField10)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.CmbActivation)
        Me.GroupBox1.Controls.Add(Me.TxtPassword)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CmbPrivilege)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.CmbShift)
        Me.GroupBox1.Controls.Add(Me.BtnService)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField6)
        Me.GroupBox1.Controls.Add(Me.TxtNumCarte)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtCIN)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmbSex)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField3)
        Me.GroupBox1.Controls.Add(Me.TxtNomPers)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbDepartement)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CmbCompany)
        Me.GroupBox1.Controls.Add(Me.TxtEnrollID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtMatPers)
        Me.GroupBox1.Controls.Add(Me.LblLibelle)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 409)
        Me.GroupBox1.TabIndex = 677
        Me.GroupBox1.TabStop = False
        '
        'PicMandatoryField8
        '
        Me.PicMandatoryField8.Image = CType(resources.GetObject("PicMandatoryField8.Image"), System.Drawing.Image)
        Me.PicMandatoryField8.Location = New System.Drawing.Point(372, 296)
        Me.PicMandatoryField8.Name = "PicMandatoryField8"
        Me.PicMandatoryField8.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField8.TabIndex = 742
        Me.PicMandatoryField8.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField8, "Champ obligatoire")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(9, 296)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 14)
        Me.Label13.TabIndex = 741
        Me.Label13.Text = "&Jour de Repos"
        '
        'CmbRepos
        '
        Me.CmbRepos.DisplayMember = "Lib_Soc"
        Me.CmbRepos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRepos.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbRepos.FormattingEnabled = True
        Me.CmbRepos.Items.AddRange(New Object() {"Dimanche", "Lundi", "Mardi", "Mercredi", "Jeudi", "Vendredi", "Samedi"})
        Me.CmbRepos.Location = New System.Drawing.Point(117, 293)
        Me.CmbRepos.Name = "CmbRepos"
        Me.CmbRepos.Size = New System.Drawing.Size(250, 22)
        Me.CmbRepos.TabIndex = 11
        Me.CmbRepos.ValueMember = "Lib_Soc"
        '
        'PicMandatoryField10
        '
        Me.PicMandatoryField10.Image = CType(resources.GetObject("PicMandatoryField10.Image"), System.Drawing.Image)
        Me.PicMandatoryField10.Location = New System.Drawing.Point(372, 380)
        Me.PicMandatoryField10.Name = "PicMandatoryField10"
        Me.PicMandatoryField10.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField10.TabIndex = 739
        Me.PicMandatoryField10.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField10, "Champ obligatoire")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(9, 380)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 14)
        Me.Label12.TabIndex = 738
        Me.Label12.Text = "&Activation"
        '
        'CmbActivation
        '
        Me.CmbActivation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbActivation.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbActivation.FormattingEnabled = True
        Me.CmbActivation.Items.AddRange(New Object() {"Oui", "Non"})
        Me.CmbActivation.Location = New System.Drawing.Point(117, 377)
        Me.CmbActivation.Name = "CmbActivation"
        Me.CmbActivation.Size = New System.Drawing.Size(250, 22)
        Me.CmbActivation.TabIndex = 14
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.White
        Me.TxtPassword.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPassword.ForeColor = System.Drawing.Color.Black
        Me.TxtPassword.Location = New System.Drawing.Point(117, 349)
        Me.TxtPassword.MaxLength = 5
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Size = New System.Drawing.Size(250, 22)
        Me.TxtPassword.TabIndex = 13
        Me.TxtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(9, 352)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 14)
        Me.Label11.TabIndex = 736
        Me.Label11.Text = "&Mot de Passe"
        '
        'PicMandatoryField9
        '
        Me.PicMandatoryField9.Image = CType(resources.GetObject("PicMandatoryField9.Image"), System.Drawing.Image)
        Me.PicMandatoryField9.Location = New System.Drawing.Point(372, 324)
        Me.PicMandatoryField9.Name = "PicMandatoryField9"
        Me.PicMandatoryField9.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField9.TabIndex = 734
        Me.PicMandatoryField9.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField9, "Champ obligatoire")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 324)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 14)
        Me.Label10.TabIndex = 733
        Me.Label10.Text = "&Privilège"
        '
        'CmbPrivilege
        '
        Me.CmbPrivilege.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrivilege.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbPrivilege.FormattingEnabled = True
        Me.CmbPrivilege.Location = New System.Drawing.Point(117, 321)
        Me.CmbPrivilege.Name = "CmbPrivilege"
        Me.CmbPrivilege.Size = New System.Drawing.Size(250, 22)
        Me.CmbPrivilege.TabIndex = 12
        '
        'PicMandatoryField7
        '
        Me.PicMandatoryField7.Image = CType(resources.GetObject("PicMandatoryField7.Image"), System.Drawing.Image)
        Me.PicMandatoryField7.Location = New System.Drawing.Point(372, 268)
        Me.PicMandatoryField7.Name = "PicMandatoryField7"
        Me.PicMandatoryField7.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField7.TabIndex = 731
        Me.PicMandatoryField7.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField7, "Champ obligatoire")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(9, 268)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 14)
        Me.Label9.TabIndex = 730
        Me.Label9.Text = "&Shift de Travail"
        '
        'CmbShift
        '
        Me.CmbShift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbShift.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbShift.FormattingEnabled = True
        Me.CmbShift.Location = New System.Drawing.Point(117, 265)
        Me.CmbShift.Name = "CmbShift"
        Me.CmbShift.Size = New System.Drawing.Size(250, 22)
        Me.CmbShift.TabIndex = 10
        '
        'BtnService
        '
        Me.BtnService.Enabled = False
        Me.BtnService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BtnService.ForeColor = System.Drawing.Color.Black
        Me.BtnService.Location = New System.Drawing.Point(117, 238)
        Me.BtnService.Name = "BtnService"
        Me.BtnService.Size = New System.Drawing.Size(250, 22)
        Me.BtnService.TabIndex = 9
        Me.BtnService.Tag = ""
        Me.BtnService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnService.UseVisualStyleBackColor = True
        '
        'PicMandatoryField6
        '
        Me.PicMandatoryField6.Image = CType(resources.GetObject("PicMandatoryField6.Image"), System.Drawing.Image)
        Me.PicMandatoryField6.Location = New System.Drawing.Point(372, 241)
        Me.PicMandatoryField6.Name = "PicMandatoryField6"
        Me.PicMandatoryField6.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField6.TabIndex = 728
        Me.PicMandatoryField6.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField6, "Champ obligatoire")
        '
        'TxtNumCarte
        '
        Me.TxtNumCarte.BackColor = System.Drawing.Color.White
        Me.TxtNumCarte.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumCarte.ForeColor = System.Drawing.Color.Black
        Me.TxtNumCarte.Location = New System.Drawing.Point(117, 183)
        Me.TxtNumCarte.MaxLength = 30
        Me.TxtNumCarte.Name = "TxtNumCarte"
        Me.TxtNumCarte.Size = New System.Drawing.Size(250, 22)
        Me.TxtNumCarte.TabIndex = 7
        Me.TxtNumCarte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 186)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 14)
        Me.Label8.TabIndex = 726
        Me.Label8.Text = "&N° Carte"
        '
        'TxtCIN
        '
        Me.TxtCIN.BackColor = System.Drawing.Color.White
        Me.TxtCIN.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCIN.ForeColor = System.Drawing.Color.Black
        Me.TxtCIN.Location = New System.Drawing.Point(117, 155)
        Me.TxtCIN.MaxLength = 8
        Me.TxtCIN.Name = "TxtCIN"
        Me.TxtCIN.Size = New System.Drawing.Size(250, 22)
        Me.TxtCIN.TabIndex = 6
        Me.TxtCIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 14)
        Me.Label7.TabIndex = 723
        Me.Label7.Text = "&CIN"
        '
        'PicMandatoryField4
        '
        Me.PicMandatoryField4.Image = CType(resources.GetObject("PicMandatoryField4.Image"), System.Drawing.Image)
        Me.PicMandatoryField4.Location = New System.Drawing.Point(372, 130)
        Me.PicMandatoryField4.Name = "PicMandatoryField4"
        Me.PicMandatoryField4.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField4.TabIndex = 721
        Me.PicMandatoryField4.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField4, "Champ obligatoire")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 14)
        Me.Label6.TabIndex = 720
        Me.Label6.Text = "&Sexe"
        '
        'CmbSex
        '
        Me.CmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSex.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbSex.FormattingEnabled = True
        Me.CmbSex.Items.AddRange(New Object() {"Homme", "Femme"})
        Me.CmbSex.Location = New System.Drawing.Point(117, 127)
        Me.CmbSex.Name = "CmbSex"
        Me.CmbSex.Size = New System.Drawing.Size(250, 22)
        Me.CmbSex.TabIndex = 5
        '
        'PicMandatoryField3
        '
        Me.PicMandatoryField3.Image = CType(resources.GetObject("PicMandatoryField3.Image"), System.Drawing.Image)
        Me.PicMandatoryField3.Location = New System.Drawing.Point(372, 102)
        Me.PicMandatoryField3.Name = "PicMandatoryField3"
        Me.PicMandatoryField3.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField3.TabIndex = 718
        Me.PicMandatoryField3.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField3, "Champ obligatoire")
        '
        'TxtNomPers
        '
        Me.TxtNomPers.BackColor = System.Drawing.Color.White
        Me.TxtNomPers.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNomPers.ForeColor = System.Drawing.Color.Black
        Me.TxtNomPers.Location = New System.Drawing.Point(117, 99)
        Me.TxtNomPers.MaxLength = 100
        Me.TxtNomPers.Name = "TxtNomPers"
        Me.TxtNomPers.Size = New System.Drawing.Size(250, 22)
        Me.TxtNomPers.TabIndex = 4
        Me.TxtNomPers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 14)
        Me.Label5.TabIndex = 717
        Me.Label5.Text = "&Nom Personnel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 242)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 14)
        Me.Label3.TabIndex = 714
        Me.Label3.Text = "&Service"
        '
        'PicMandatoryField5
        '
        Me.PicMandatoryField5.Image = CType(resources.GetObject("PicMandatoryField5.Image"), System.Drawing.Image)
        Me.PicMandatoryField5.Location = New System.Drawing.Point(372, 214)
        Me.PicMandatoryField5.Name = "PicMandatoryField5"
        Me.PicMandatoryField5.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField5.TabIndex = 712
        Me.PicMandatoryField5.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField5, "Champ obligatoire")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 14)
        Me.Label2.TabIndex = 711
        Me.Label2.Text = "&Département"
        '
        'CmbDepartement
        '
        Me.CmbDepartement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDepartement.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbDepartement.FormattingEnabled = True
        Me.CmbDepartement.Location = New System.Drawing.Point(117, 211)
        Me.CmbDepartement.MaxDropDownItems = 10
        Me.CmbDepartement.Name = "CmbDepartement"
        Me.CmbDepartement.Size = New System.Drawing.Size(250, 22)
        Me.CmbDepartement.TabIndex = 8
        '
        'PicMandatoryField1
        '
        Me.PicMandatoryField1.Image = CType(resources.GetObject("PicMandatoryField1.Image"), System.Drawing.Image)
        Me.PicMandatoryField1.Location = New System.Drawing.Point(372, 18)
        Me.PicMandatoryField1.Name = "PicMandatoryField1"
        Me.PicMandatoryField1.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField1.TabIndex = 709
        Me.PicMandatoryField1.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField1, "Champ obligatoire")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 14)
        Me.Label4.TabIndex = 707
        Me.Label4.Text = "&Société"
        '
        'CmbCompany
        '
        Me.CmbCompany.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.CmbCompany.DataSource = Me.TblSocieteBindingSource
        Me.CmbCompany.DisplayMember = "Lib_Soc"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(117, 15)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(250, 22)
        Me.CmbCompany.TabIndex = 1
        Me.CmbCompany.ValueMember = "Lib_Soc"
        '
        'TblSocieteBindingSource
        '
        Me.TblSocieteBindingSource.DataMember = "TblSociete"
        Me.TblSocieteBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TxtEnrollID
        '
        Me.TxtEnrollID.BackColor = System.Drawing.Color.White
        Me.TxtEnrollID.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEnrollID.ForeColor = System.Drawing.Color.Black
        Me.TxtEnrollID.Location = New System.Drawing.Point(117, 71)
        Me.TxtEnrollID.MaxLength = 30
        Me.TxtEnrollID.Name = "TxtEnrollID"
        Me.TxtEnrollID.Size = New System.Drawing.Size(250, 22)
        Me.TxtEnrollID.TabIndex = 3
        Me.TxtEnrollID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 700
        Me.Label1.Text = "&ID Personnel"
        '
        'TxtMatPers
        '
        Me.TxtMatPers.BackColor = System.Drawing.Color.White
        Me.TxtMatPers.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMatPers.ForeColor = System.Drawing.Color.Black
        Me.TxtMatPers.Location = New System.Drawing.Point(117, 43)
        Me.TxtMatPers.MaxLength = 10
        Me.TxtMatPers.Name = "TxtMatPers"
        Me.TxtMatPers.Size = New System.Drawing.Size(250, 22)
        Me.TxtMatPers.TabIndex = 2
        Me.TxtMatPers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblLibelle
        '
        Me.LblLibelle.AutoSize = True
        Me.LblLibelle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLibelle.ForeColor = System.Drawing.Color.Black
        Me.LblLibelle.Location = New System.Drawing.Point(9, 46)
        Me.LblLibelle.Name = "LblLibelle"
        Me.LblLibelle.Size = New System.Drawing.Size(88, 14)
        Me.LblLibelle.TabIndex = 23
        Me.LblLibelle.Text = "&Matricule Pers."
        '
        'PicMandatoryField2
        '
        Me.PicMandatoryField2.Image = CType(resources.GetObject("PicMandatoryField2.Image"), System.Drawing.Image)
        Me.PicMandatoryField2.Location = New System.Drawing.Point(372, 46)
        Me.PicMandatoryField2.Name = "PicMandatoryField2"
        Me.PicMandatoryField2.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField2.TabIndex = 672
        Me.PicMandatoryField2.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField2, "Champ obligatoire")
        '
        'TblPrivilegesBindingSource
        '
        Me.TblPrivilegesBindingSource.DataMember = "TblPrivileges"
        Me.TblPrivilegesBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'TblShiftBindingSource
        '
        Me.TblShiftBindingSource.DataMember = "TblShift"
        Me.TblShiftBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'TblDepartementsBindingSource
        '
        Me.TblDepartementsBindingSource.DataMember = "TblDepartements"
        Me.TblDepartementsBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdCancel.AnimationSpeed = 5
        Me.CmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.CmdCancel.BackgroundOpacity = 100
        Me.CmdCancel.BackgroundOpacity_MouseDown = 250
        Me.CmdCancel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdCancel.BorderOpacity = 170
        Me.CmdCancel.BorderWidth = 3
        Me.CmdCancel.ControlText = "Annuler"
        Me.CmdCancel.CornerRadius = 20
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCancel.DrawBlackTextBackground = True
        Me.CmdCancel.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdCancel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ForeColor = System.Drawing.Color.Black
        Me.CmdCancel.Icon = CType(resources.GetObject("CmdCancel.Icon"), System.Drawing.Bitmap)
        Me.CmdCancel.Location = New System.Drawing.Point(215, 424)
        Me.CmdCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 96)
        Me.CmdCancel.TabIndex = 676
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdSave.AnimationSpeed = 5
        Me.CmdSave.BackColor = System.Drawing.Color.Transparent
        Me.CmdSave.BackgroundOpacity = 100
        Me.CmdSave.BackgroundOpacity_MouseDown = 250
        Me.CmdSave.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdSave.BorderOpacity = 170
        Me.CmdSave.BorderWidth = 2
        Me.CmdSave.ControlText = "Enregistrer"
        Me.CmdSave.CornerRadius = 20
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSave.DrawBlackTextBackground = True
        Me.CmdSave.FillColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.Black
        Me.CmdSave.Icon = My.Resources.Resources.save64
        Me.CmdSave.Location = New System.Drawing.Point(111, 424)
        Me.CmdSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(96, 96)
        Me.CmdSave.TabIndex = 675
        '
        'TblSocieteTableAdapter
        '
        Me.TblSocieteTableAdapter.ClearBeforeFill = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TblDepartementsTableAdapter
        '
        Me.TblDepartementsTableAdapter.ClearBeforeFill = True
        '
        'TblShiftTableAdapter
        '
        Me.TblShiftTableAdapter.ClearBeforeFill = True
        '
        'TblPrivilegesTableAdapter
        '
        Me.TblPrivilegesTableAdapter.ClearBeforeFill = True
        '
        'LblCodSoc
        '
        Me.LblCodSoc.AutoSize = True
        Me.LblCodSoc.BackColor = System.Drawing.SystemColors.Control
        Me.LblCodSoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSocieteBindingSource, "cod_soc", True))
        Me.LblCodSoc.ForeColor = System.Drawing.SystemColors.Control
        Me.LblCodSoc.Location = New System.Drawing.Point(353, 507)
        Me.LblCodSoc.Name = "LblCodSoc"
        Me.LblCodSoc.Size = New System.Drawing.Size(59, 13)
        Me.LblCodSoc.TabIndex = 679
        Me.LblCodSoc.Text = "LblCodSoc"
        '
        'FrmSavePersonnel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 528)
        Me.Controls.Add(Me.LblCodSoc)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSavePersonnel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicMandatoryField8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSocieteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblPrivilegesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblShiftBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblDepartementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents TxtEnrollID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtMatPers As System.Windows.Forms.TextBox
    Friend WithEvents LblLibelle As System.Windows.Forms.Label
    Friend WithEvents PicMandatoryField2 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdCancel As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdSave As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents PicMandatoryField1 As System.Windows.Forms.PictureBox
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents TblSocieteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSocieteTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblSocieteTableAdapter
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PicMandatoryField5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbDepartement As System.Windows.Forms.ComboBox
    Friend WithEvents TblDepartementsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblDepartementsTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblDepartementsTableAdapter
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PicMandatoryField3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNomPers As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PicMandatoryField4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCIN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNumCarte As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnService As System.Windows.Forms.Button
    Friend WithEvents PicMandatoryField6 As System.Windows.Forms.PictureBox
    Friend WithEvents PicMandatoryField7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbShift As System.Windows.Forms.ComboBox
    Friend WithEvents TblShiftBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblShiftTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblShiftTableAdapter
    Friend WithEvents PicMandatoryField9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbPrivilege As System.Windows.Forms.ComboBox
    Friend WithEvents TblPrivilegesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblPrivilegesTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblPrivilegesTableAdapter
    Friend WithEvents PicMandatoryField10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CmbActivation As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CmbRepos As System.Windows.Forms.ComboBox
    Friend WithEvents PicMandatoryField8 As System.Windows.Forms.PictureBox
    Friend WithEvents LblCodSoc As System.Windows.Forms.Label
End Class
