<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmScreensaver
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PnlDateTime = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TxtCompany = New System.Windows.Forms.Label
        Me.TxtTime = New System.Windows.Forms.Label
        Me.TxtDate = New System.Windows.Forms.Label
        Me.LBlHighlight = New System.Windows.Forms.Label
        Me.PnlLastEnroll = New System.Windows.Forms.Panel
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pic1 = New System.Windows.Forms.PictureBox
        Me.Pic3 = New System.Windows.Forms.PictureBox
        Me.Pic2 = New System.Windows.Forms.PictureBox
        Me.PicExit = New System.Windows.Forms.PictureBox
        Me.pictureBox = New System.Windows.Forms.PictureBox
        Me.PnlDateTime.SuspendLayout()
        Me.PnlLastEnroll.SuspendLayout()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'PnlDateTime
        '
        Me.PnlDateTime.BackColor = System.Drawing.Color.Transparent
        Me.PnlDateTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PnlDateTime.Controls.Add(Me.Button1)
        Me.PnlDateTime.Controls.Add(Me.TextBox1)
        Me.PnlDateTime.Controls.Add(Me.Pic1)
        Me.PnlDateTime.Controls.Add(Me.TxtCompany)
        Me.PnlDateTime.Controls.Add(Me.Pic3)
        Me.PnlDateTime.Controls.Add(Me.TxtTime)
        Me.PnlDateTime.Controls.Add(Me.Pic2)
        Me.PnlDateTime.Controls.Add(Me.TxtDate)
        Me.PnlDateTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDateTime.Location = New System.Drawing.Point(0, 0)
        Me.PnlDateTime.Name = "PnlDateTime"
        Me.PnlDateTime.Size = New System.Drawing.Size(1024, 270)
        Me.PnlDateTime.TabIndex = 897
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(890, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 869
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(877, 59)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 870
        Me.TextBox1.Visible = False
        '
        'TxtCompany
        '
        Me.TxtCompany.BackColor = System.Drawing.Color.Transparent
        Me.TxtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCompany.ForeColor = System.Drawing.Color.Blue
        Me.TxtCompany.Location = New System.Drawing.Point(91, 16)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(773, 74)
        Me.TxtCompany.TabIndex = 872
        Me.TxtCompany.Text = "Company"
        Me.TxtCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTime
        '
        Me.TxtTime.BackColor = System.Drawing.Color.Transparent
        Me.TxtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTime.ForeColor = System.Drawing.Color.Red
        Me.TxtTime.Location = New System.Drawing.Point(91, 178)
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.Size = New System.Drawing.Size(773, 74)
        Me.TxtTime.TabIndex = 868
        Me.TxtTime.Text = "Heure"
        Me.TxtTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDate
        '
        Me.TxtDate.BackColor = System.Drawing.Color.Transparent
        Me.TxtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDate.ForeColor = System.Drawing.Color.Black
        Me.TxtDate.Location = New System.Drawing.Point(91, 97)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(773, 74)
        Me.TxtDate.TabIndex = 866
        Me.TxtDate.Text = "Date"
        Me.TxtDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBlHighlight
        '
        Me.LBlHighlight.BackColor = System.Drawing.Color.Transparent
        Me.LBlHighlight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBlHighlight.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBlHighlight.ForeColor = System.Drawing.Color.Black
        Me.LBlHighlight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBlHighlight.Location = New System.Drawing.Point(0, 0)
        Me.LBlHighlight.Name = "LBlHighlight"
        Me.LBlHighlight.Size = New System.Drawing.Size(1024, 70)
        Me.LBlHighlight.TabIndex = 898
        Me.LBlHighlight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlLastEnroll
        '
        Me.PnlLastEnroll.BackColor = System.Drawing.Color.Gainsboro
        Me.PnlLastEnroll.Controls.Add(Me.PicExit)
        Me.PnlLastEnroll.Controls.Add(Me.LBlHighlight)
        Me.PnlLastEnroll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlLastEnroll.Location = New System.Drawing.Point(0, 698)
        Me.PnlLastEnroll.Name = "PnlLastEnroll"
        Me.PnlLastEnroll.Size = New System.Drawing.Size(1024, 70)
        Me.PnlLastEnroll.TabIndex = 900
        '
        'Timer2
        '
        '
        'ToolTip1
        '
        '
        'Pic1
        '
        Me.Pic1.BackColor = System.Drawing.Color.Transparent
        Me.Pic1.Image = My.Resources.Resources.companyblack64
        Me.Pic1.Location = New System.Drawing.Point(16, 16)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(69, 74)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic1.TabIndex = 871
        Me.Pic1.TabStop = False
        '
        'Pic3
        '
        Me.Pic3.BackColor = System.Drawing.Color.Transparent
        Me.Pic3.Image = My.Resources.Resources.time64
        Me.Pic3.Location = New System.Drawing.Point(16, 178)
        Me.Pic3.Name = "Pic3"
        Me.Pic3.Size = New System.Drawing.Size(69, 74)
        Me.Pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic3.TabIndex = 867
        Me.Pic3.TabStop = False
        '
        'Pic2
        '
        Me.Pic2.BackColor = System.Drawing.Color.Transparent
        Me.Pic2.Image = My.Resources.Resources.date64
        Me.Pic2.Location = New System.Drawing.Point(16, 97)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(69, 74)
        Me.Pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Pic2.TabIndex = 865
        Me.Pic2.TabStop = False
        '
        'PicExit
        '
        Me.PicExit.BackColor = System.Drawing.Color.Transparent
        Me.PicExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.PicExit.Image = My.Resources.Resources.exit48
        Me.PicExit.Location = New System.Drawing.Point(954, 0)
        Me.PicExit.Name = "PicExit"
        Me.PicExit.Size = New System.Drawing.Size(70, 70)
        Me.PicExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicExit.TabIndex = 901
        Me.PicExit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicExit, "Quitter")
        '
        'pictureBox
        '
        Me.pictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pictureBox.BackColor = System.Drawing.Color.Transparent
        Me.pictureBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictureBox.Image = My.Resources.Resources.screensaverlogo2
        Me.pictureBox.Location = New System.Drawing.Point(0, 276)
        Me.pictureBox.Name = "pictureBox"
        Me.pictureBox.Size = New System.Drawing.Size(1024, 416)
        Me.pictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox.TabIndex = 892
        Me.pictureBox.TabStop = False
        '
        'FrmScreensaver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlDateTime)
        Me.Controls.Add(Me.PnlLastEnroll)
        Me.Controls.Add(Me.pictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmScreensaver"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlDateTime.ResumeLayout(False)
        Me.PnlDateTime.PerformLayout()
        Me.PnlLastEnroll.ResumeLayout(False)
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PnlDateTime As System.Windows.Forms.Panel
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtDate As System.Windows.Forms.Label
    Friend WithEvents Pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LBlHighlight As System.Windows.Forms.Label
    Friend WithEvents PnlLastEnroll As System.Windows.Forms.Panel
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtCompany As System.Windows.Forms.Label
    Friend WithEvents PicExit As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
