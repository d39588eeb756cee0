<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSaveShift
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSaveShift))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TxtSrt2 = New System.Windows.Forms.DateTimePicker
        Me.TxtEnt2 = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtDebSrt1 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtFinEnt2 = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtDebEnt2 = New System.Windows.Forms.DateTimePicker
        Me.TxtFinSrt2 = New System.Windows.Forms.DateTimePicker
        Me.TxtDebSrt2 = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtFinSrt1 = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtFinEnt1 = New System.Windows.Forms.DateTimePicker
        Me.TxtDebEnt1 = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSrt1 = New System.Windows.Forms.DateTimePicker
        Me.TxtEnt1 = New System.Windows.Forms.DateTimePicker
        Me.TxtTolSortie = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTolPause = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtTolRetard = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PicMandatoryField2 = New System.Windows.Forms.PictureBox
        Me.TxtShift = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtCodeShift = New System.Windows.Forms.TextBox
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.PicMandatoryField1 = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.NightShiftCheckBox = New System.Windows.Forms.CheckBox
        Me.DoubleSeanceCheckBox = New System.Windows.Forms.CheckBox
        Me.CmdCancel = New CloudToolkitN6.CloudDesktopButton
        Me.CmdSave = New CloudToolkitN6.CloudDesktopButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicMandatoryField2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMandatoryField1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TxtSrt2)
        Me.GroupBox1.Controls.Add(Me.TxtEnt2)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TxtDebSrt1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TxtFinEnt2)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TxtDebEnt2)
        Me.GroupBox1.Controls.Add(Me.TxtFinSrt2)
        Me.GroupBox1.Controls.Add(Me.TxtDebSrt2)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TxtFinSrt1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TxtFinEnt1)
        Me.GroupBox1.Controls.Add(Me.TxtDebEnt1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtSrt1)
        Me.GroupBox1.Controls.Add(Me.TxtEnt1)
        Me.GroupBox1.Controls.Add(Me.TxtTolSortie)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtTolPause)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtTolRetard)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField2)
        Me.GroupBox1.Controls.Add(Me.TxtShift)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtCodeShift)
        Me.GroupBox1.Controls.Add(Me.Lbl1)
        Me.GroupBox1.Controls.Add(Me.PicMandatoryField1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 327)
        Me.GroupBox1.TabIndex = 677
        Me.GroupBox1.TabStop = False
        '
        'TxtSrt2
        '
        Me.TxtSrt2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtSrt2.Location = New System.Drawing.Point(307, 71)
        Me.TxtSrt2.Name = "TxtSrt2"
        Me.TxtSrt2.Size = New System.Drawing.Size(60, 22)
        Me.TxtSrt2.TabIndex = 5
        '
        'TxtEnt2
        '
        Me.TxtEnt2.Enabled = False
        Me.TxtEnt2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtEnt2.Location = New System.Drawing.Point(117, 99)
        Me.TxtEnt2.Name = "TxtEnt2"
        Me.TxtEnt2.Size = New System.Drawing.Size(60, 22)
        Me.TxtEnt2.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(199, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 14)
        Me.Label15.TabIndex = 738
        Me.Label15.Text = "&Sortie 2"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(9, 102)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 14)
        Me.Label16.TabIndex = 737
        Me.Label16.Text = "&Entrée 2"
        '
        'TxtDebSrt1
        '
        Me.TxtDebSrt1.Enabled = False
        Me.TxtDebSrt1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtDebSrt1.Location = New System.Drawing.Point(117, 295)
        Me.TxtDebSrt1.Name = "TxtDebSrt1"
        Me.TxtDebSrt1.Size = New System.Drawing.Size(60, 22)
        Me.TxtDebSrt1.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(9, 298)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 14)
        Me.Label10.TabIndex = 725
        Me.Label10.Text = "&Début sortie 1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(199, 270)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 14)
        Me.Label13.TabIndex = 730
        Me.Label13.Text = "&Fin entrée 2"
        '
        'TxtFinEnt2
        '
        Me.TxtFinEnt2.Enabled = False
        Me.TxtFinEnt2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtFinEnt2.Location = New System.Drawing.Point(307, 267)
        Me.TxtFinEnt2.Name = "TxtFinEnt2"
        Me.TxtFinEnt2.Size = New System.Drawing.Size(60, 22)
        Me.TxtFinEnt2.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(9, 270)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 14)
        Me.Label14.TabIndex = 729
        Me.Label14.Text = "&Début entrée 2"
        '
        'TxtDebEnt2
        '
        Me.TxtDebEnt2.Enabled = False
        Me.TxtDebEnt2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtDebEnt2.Location = New System.Drawing.Point(117, 267)
        Me.TxtDebEnt2.Name = "TxtDebEnt2"
        Me.TxtDebEnt2.Size = New System.Drawing.Size(60, 22)
        Me.TxtDebEnt2.TabIndex = 15
        '
        'TxtFinSrt2
        '
        Me.TxtFinSrt2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtFinSrt2.Location = New System.Drawing.Point(307, 239)
        Me.TxtFinSrt2.Name = "TxtFinSrt2"
        Me.TxtFinSrt2.Size = New System.Drawing.Size(60, 22)
        Me.TxtFinSrt2.TabIndex = 14
        '
        'TxtDebSrt2
        '
        Me.TxtDebSrt2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtDebSrt2.Location = New System.Drawing.Point(117, 239)
        Me.TxtDebSrt2.Name = "TxtDebSrt2"
        Me.TxtDebSrt2.Size = New System.Drawing.Size(60, 22)
        Me.TxtDebSrt2.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(199, 242)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 14)
        Me.Label11.TabIndex = 734
        Me.Label11.Text = "&Fin sortie 2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(9, 242)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 14)
        Me.Label12.TabIndex = 733
        Me.Label12.Text = "&Début sortie 2"
        '
        'TxtFinSrt1
        '
        Me.TxtFinSrt1.Enabled = False
        Me.TxtFinSrt1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtFinSrt1.Location = New System.Drawing.Point(307, 295)
        Me.TxtFinSrt1.Name = "TxtFinSrt1"
        Me.TxtFinSrt1.Size = New System.Drawing.Size(60, 22)
        Me.TxtFinSrt1.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(199, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 14)
        Me.Label9.TabIndex = 726
        Me.Label9.Text = "&Fin sortie 1"
        '
        'TxtFinEnt1
        '
        Me.TxtFinEnt1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtFinEnt1.Location = New System.Drawing.Point(307, 211)
        Me.TxtFinEnt1.Name = "TxtFinEnt1"
        Me.TxtFinEnt1.Size = New System.Drawing.Size(60, 22)
        Me.TxtFinEnt1.TabIndex = 12
        '
        'TxtDebEnt1
        '
        Me.TxtDebEnt1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtDebEnt1.Location = New System.Drawing.Point(117, 211)
        Me.TxtDebEnt1.Name = "TxtDebEnt1"
        Me.TxtDebEnt1.Size = New System.Drawing.Size(60, 22)
        Me.TxtDebEnt1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(199, 214)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 14)
        Me.Label4.TabIndex = 722
        Me.Label4.Text = "&Fin entrée 1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(9, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 14)
        Me.Label8.TabIndex = 721
        Me.Label8.Text = "&Début entrée 1"
        '
        'TxtSrt1
        '
        Me.TxtSrt1.Enabled = False
        Me.TxtSrt1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtSrt1.Location = New System.Drawing.Point(307, 99)
        Me.TxtSrt1.Name = "TxtSrt1"
        Me.TxtSrt1.Size = New System.Drawing.Size(60, 22)
        Me.TxtSrt1.TabIndex = 7
        '
        'TxtEnt1
        '
        Me.TxtEnt1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.TxtEnt1.Location = New System.Drawing.Point(117, 71)
        Me.TxtEnt1.Name = "TxtEnt1"
        Me.TxtEnt1.Size = New System.Drawing.Size(60, 22)
        Me.TxtEnt1.TabIndex = 4
        '
        'TxtTolSortie
        '
        Me.TxtTolSortie.BackColor = System.Drawing.Color.White
        Me.TxtTolSortie.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTolSortie.ForeColor = System.Drawing.Color.Black
        Me.TxtTolSortie.Location = New System.Drawing.Point(117, 183)
        Me.TxtTolSortie.MaxLength = 5
        Me.TxtTolSortie.Name = "TxtTolSortie"
        Me.TxtTolSortie.Size = New System.Drawing.Size(250, 22)
        Me.TxtTolSortie.TabIndex = 10
        Me.TxtTolSortie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 14)
        Me.Label5.TabIndex = 718
        Me.Label5.Text = "&Tolérance Sortie"
        '
        'TxtTolPause
        '
        Me.TxtTolPause.BackColor = System.Drawing.Color.White
        Me.TxtTolPause.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTolPause.ForeColor = System.Drawing.Color.Black
        Me.TxtTolPause.Location = New System.Drawing.Point(117, 155)
        Me.TxtTolPause.MaxLength = 5
        Me.TxtTolPause.Name = "TxtTolPause"
        Me.TxtTolPause.Size = New System.Drawing.Size(250, 22)
        Me.TxtTolPause.TabIndex = 9
        Me.TxtTolPause.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 14)
        Me.Label6.TabIndex = 716
        Me.Label6.Text = "&Tolérance Pause"
        '
        'TxtTolRetard
        '
        Me.TxtTolRetard.BackColor = System.Drawing.Color.White
        Me.TxtTolRetard.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTolRetard.ForeColor = System.Drawing.Color.Black
        Me.TxtTolRetard.Location = New System.Drawing.Point(117, 127)
        Me.TxtTolRetard.MaxLength = 5
        Me.TxtTolRetard.Name = "TxtTolRetard"
        Me.TxtTolRetard.Size = New System.Drawing.Size(250, 22)
        Me.TxtTolRetard.TabIndex = 8
        Me.TxtTolRetard.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 14)
        Me.Label7.TabIndex = 714
        Me.Label7.Text = "&Tolérance Retard"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(199, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 14)
        Me.Label3.TabIndex = 712
        Me.Label3.Text = "&Sortie 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 14)
        Me.Label2.TabIndex = 710
        Me.Label2.Text = "&Entrée 1"
        '
        'PicMandatoryField2
        '
        Me.PicMandatoryField2.Image = CType(resources.GetObject("PicMandatoryField2.Image"), System.Drawing.Image)
        Me.PicMandatoryField2.Location = New System.Drawing.Point(372, 45)
        Me.PicMandatoryField2.Name = "PicMandatoryField2"
        Me.PicMandatoryField2.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField2.TabIndex = 708
        Me.PicMandatoryField2.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField2, "Champ obligatoire")
        '
        'TxtShift
        '
        Me.TxtShift.BackColor = System.Drawing.Color.White
        Me.TxtShift.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtShift.ForeColor = System.Drawing.Color.Black
        Me.TxtShift.Location = New System.Drawing.Point(117, 43)
        Me.TxtShift.MaxLength = 50
        Me.TxtShift.Name = "TxtShift"
        Me.TxtShift.Size = New System.Drawing.Size(250, 22)
        Me.TxtShift.TabIndex = 3
        Me.TxtShift.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 14)
        Me.Label1.TabIndex = 700
        Me.Label1.Text = "&Shift de Travail"
        '
        'TxtCodeShift
        '
        Me.TxtCodeShift.BackColor = System.Drawing.Color.White
        Me.TxtCodeShift.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodeShift.ForeColor = System.Drawing.Color.Black
        Me.TxtCodeShift.Location = New System.Drawing.Point(117, 15)
        Me.TxtCodeShift.MaxLength = 5
        Me.TxtCodeShift.Name = "TxtCodeShift"
        Me.TxtCodeShift.Size = New System.Drawing.Size(250, 22)
        Me.TxtCodeShift.TabIndex = 2
        Me.TxtCodeShift.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl1.ForeColor = System.Drawing.Color.Black
        Me.Lbl1.Location = New System.Drawing.Point(9, 18)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(61, 14)
        Me.Lbl1.TabIndex = 23
        Me.Lbl1.Text = "&Code Shift"
        '
        'PicMandatoryField1
        '
        Me.PicMandatoryField1.Image = CType(resources.GetObject("PicMandatoryField1.Image"), System.Drawing.Image)
        Me.PicMandatoryField1.Location = New System.Drawing.Point(372, 18)
        Me.PicMandatoryField1.Name = "PicMandatoryField1"
        Me.PicMandatoryField1.Size = New System.Drawing.Size(16, 16)
        Me.PicMandatoryField1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMandatoryField1.TabIndex = 672
        Me.PicMandatoryField1.TabStop = False
        Me.ToolTip.SetToolTip(Me.PicMandatoryField1, "Champ obligatoire")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.NightShiftCheckBox)
        Me.GroupBox2.Controls.Add(Me.DoubleSeanceCheckBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 48)
        Me.GroupBox2.TabIndex = 740
        Me.GroupBox2.TabStop = False
        '
        'NightShiftCheckBox
        '
        Me.NightShiftCheckBox.AutoSize = True
        Me.NightShiftCheckBox.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.NightShiftCheckBox.ForeColor = System.Drawing.Color.Black
        Me.NightShiftCheckBox.Location = New System.Drawing.Point(203, 18)
        Me.NightShiftCheckBox.Name = "NightShiftCheckBox"
        Me.NightShiftCheckBox.Size = New System.Drawing.Size(92, 18)
        Me.NightShiftCheckBox.TabIndex = 1
        Me.NightShiftCheckBox.Text = "Shift de nuit"
        Me.NightShiftCheckBox.UseVisualStyleBackColor = True
        '
        'DoubleSeanceCheckBox
        '
        Me.DoubleSeanceCheckBox.AutoSize = True
        Me.DoubleSeanceCheckBox.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.DoubleSeanceCheckBox.ForeColor = System.Drawing.Color.Black
        Me.DoubleSeanceCheckBox.Location = New System.Drawing.Point(9, 18)
        Me.DoubleSeanceCheckBox.Name = "DoubleSeanceCheckBox"
        Me.DoubleSeanceCheckBox.Size = New System.Drawing.Size(141, 18)
        Me.DoubleSeanceCheckBox.TabIndex = 0
        Me.DoubleSeanceCheckBox.Text = "Mode double séance"
        Me.DoubleSeanceCheckBox.UseVisualStyleBackColor = True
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
        Me.CmdCancel.Location = New System.Drawing.Point(215, 396)
        Me.CmdCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(96, 96)
        Me.CmdCancel.TabIndex = 20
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
        Me.CmdSave.Icon = CType(resources.GetObject("CmdSave.Icon"), System.Drawing.Bitmap)
        Me.CmdSave.Location = New System.Drawing.Point(111, 396)
        Me.CmdSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(96, 96)
        Me.CmdSave.TabIndex = 19
        '
        'FrmSaveShift
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 501)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSaveShift"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicMandatoryField2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMandatoryField1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PicMandatoryField2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtShift As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCodeShift As System.Windows.Forms.TextBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents PicMandatoryField1 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdCancel As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents CmdSave As CloudToolkitN6.CloudDesktopButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTolSortie As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTolPause As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtTolRetard As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtEnt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtSrt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtFinSrt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtDebSrt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtFinEnt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtDebEnt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSrt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtEnt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtFinSrt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtDebSrt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtFinEnt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtDebEnt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NightShiftCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DoubleSeanceCheckBox As System.Windows.Forms.CheckBox
End Class
