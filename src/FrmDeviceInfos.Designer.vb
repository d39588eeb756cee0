<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDeviceInfos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDeviceInfos))
        Me.TxtProductCode = New System.Windows.Forms.Label
        Me.TxtVender = New System.Windows.Forms.Label
        Me.TxtPlatform = New System.Windows.Forms.Label
        Me.TxtSDKVersion = New System.Windows.Forms.Label
        Me.TxtDevice = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.TxtSerialNumber = New System.Windows.Forms.Label
        Dim LblProductCode As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim LblVender As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim Platforme As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim LblSDKVersion As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim LblDevice As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Dim LblSerialNumber As System.Windows.Forms.Label = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LblProductCode
        '
        LblProductCode.AutoSize = True
        LblProductCode.BackColor = System.Drawing.Color.Transparent
        LblProductCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblProductCode.Location = New System.Drawing.Point(12, 40)
        LblProductCode.Name = "LblProductCode"
        LblProductCode.Size = New System.Drawing.Size(121, 18)
        LblProductCode.TabIndex = 2
        LblProductCode.Text = "&Code de produit :"
        '
        'LblVender
        '
        LblVender.AutoSize = True
        LblVender.BackColor = System.Drawing.Color.Transparent
        LblVender.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblVender.Location = New System.Drawing.Point(12, 68)
        LblVender.Name = "LblVender"
        LblVender.Size = New System.Drawing.Size(70, 18)
        LblVender.TabIndex = 4
        LblVender.Text = "&Vendeur :"
        '
        'Platforme
        '
        Platforme.AutoSize = True
        Platforme.BackColor = System.Drawing.Color.Transparent
        Platforme.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Platforme.Location = New System.Drawing.Point(12, 96)
        Platforme.Name = "Platforme"
        Platforme.Size = New System.Drawing.Size(88, 18)
        Platforme.TabIndex = 6
        Platforme.Text = "&Plateforme :"
        '
        'LblSDKVersion
        '
        LblSDKVersion.AutoSize = True
        LblSDKVersion.BackColor = System.Drawing.Color.Transparent
        LblSDKVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSDKVersion.Location = New System.Drawing.Point(12, 124)
        LblSDKVersion.Name = "LblSDKVersion"
        LblSDKVersion.Size = New System.Drawing.Size(101, 18)
        LblSDKVersion.TabIndex = 8
        LblSDKVersion.Text = "&Version SDK :"
        '
        'LblDevice
        '
        LblDevice.AutoSize = True
        LblDevice.BackColor = System.Drawing.Color.Transparent
        LblDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblDevice.Location = New System.Drawing.Point(12, 12)
        LblDevice.Name = "LblDevice"
        LblDevice.Size = New System.Drawing.Size(72, 18)
        LblDevice.TabIndex = 10
        LblDevice.Text = "&Machine :"
        '
        'TxtProductCode
        '
        Me.TxtProductCode.AutoSize = True
        Me.TxtProductCode.BackColor = System.Drawing.Color.Transparent
        Me.TxtProductCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProductCode.ForeColor = System.Drawing.Color.Blue
        Me.TxtProductCode.Location = New System.Drawing.Point(155, 40)
        Me.TxtProductCode.Name = "TxtProductCode"
        Me.TxtProductCode.Size = New System.Drawing.Size(106, 18)
        Me.TxtProductCode.TabIndex = 3
        Me.TxtProductCode.Text = "Non disponible"
        '
        'TxtVender
        '
        Me.TxtVender.AutoSize = True
        Me.TxtVender.BackColor = System.Drawing.Color.Transparent
        Me.TxtVender.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVender.Location = New System.Drawing.Point(155, 68)
        Me.TxtVender.Name = "TxtVender"
        Me.TxtVender.Size = New System.Drawing.Size(106, 18)
        Me.TxtVender.TabIndex = 5
        Me.TxtVender.Text = "Non disponible"
        '
        'TxtPlatform
        '
        Me.TxtPlatform.AutoSize = True
        Me.TxtPlatform.BackColor = System.Drawing.Color.Transparent
        Me.TxtPlatform.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPlatform.ForeColor = System.Drawing.Color.Blue
        Me.TxtPlatform.Location = New System.Drawing.Point(155, 96)
        Me.TxtPlatform.Name = "TxtPlatform"
        Me.TxtPlatform.Size = New System.Drawing.Size(106, 18)
        Me.TxtPlatform.TabIndex = 7
        Me.TxtPlatform.Text = "Non disponible"
        '
        'TxtSDKVersion
        '
        Me.TxtSDKVersion.AutoSize = True
        Me.TxtSDKVersion.BackColor = System.Drawing.Color.Transparent
        Me.TxtSDKVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSDKVersion.Location = New System.Drawing.Point(155, 124)
        Me.TxtSDKVersion.Name = "TxtSDKVersion"
        Me.TxtSDKVersion.Size = New System.Drawing.Size(106, 18)
        Me.TxtSDKVersion.TabIndex = 9
        Me.TxtSDKVersion.Text = "Non disponible"
        '
        'TxtDevice
        '
        Me.TxtDevice.AutoSize = True
        Me.TxtDevice.BackColor = System.Drawing.Color.Transparent
        Me.TxtDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDevice.Location = New System.Drawing.Point(155, 12)
        Me.TxtDevice.Name = "TxtDevice"
        Me.TxtDevice.Size = New System.Drawing.Size(106, 18)
        Me.TxtDevice.TabIndex = 11
        Me.TxtDevice.Text = "Non disponible"
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Image = My.Resources.Resources.exit32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(152, 180)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(110, 45)
        Me.BtnExit.TabIndex = 48
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'LblSerialNumber
        '
        LblSerialNumber.AutoSize = True
        LblSerialNumber.BackColor = System.Drawing.Color.Transparent
        LblSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSerialNumber.Location = New System.Drawing.Point(12, 152)
        LblSerialNumber.Name = "LblSerialNumber"
        LblSerialNumber.Size = New System.Drawing.Size(126, 18)
        LblSerialNumber.TabIndex = 49
        LblSerialNumber.Text = "&Numéro de série :"
        '
        'TxtSerialNumber
        '
        Me.TxtSerialNumber.AutoSize = True
        Me.TxtSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.TxtSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerialNumber.Location = New System.Drawing.Point(155, 152)
        Me.TxtSerialNumber.Name = "TxtSerialNumber"
        Me.TxtSerialNumber.Size = New System.Drawing.Size(106, 18)
        Me.TxtSerialNumber.TabIndex = 50
        Me.TxtSerialNumber.Text = "Non disponible"
        '
        'FrmDeviceInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(408, 233)
        Me.Controls.Add(LblSerialNumber)
        Me.Controls.Add(Me.TxtSerialNumber)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(LblDevice)
        Me.Controls.Add(Me.TxtDevice)
        Me.Controls.Add(LblSDKVersion)
        Me.Controls.Add(Me.TxtSDKVersion)
        Me.Controls.Add(Platforme)
        Me.Controls.Add(Me.TxtPlatform)
        Me.Controls.Add(LblVender)
        Me.Controls.Add(Me.TxtVender)
        Me.Controls.Add(LblProductCode)
        Me.Controls.Add(Me.TxtProductCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDeviceInfos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "À propos la machine"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtProductCode As System.Windows.Forms.Label
    Friend WithEvents TxtVender As System.Windows.Forms.Label
    Friend WithEvents TxtPlatform As System.Windows.Forms.Label
    Friend WithEvents TxtSDKVersion As System.Windows.Forms.Label
    Friend WithEvents TxtDevice As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents TxtSerialNumber As System.Windows.Forms.Label
End Class
