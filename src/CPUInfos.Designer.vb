<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CPUInfos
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
        Me.ListInfos = New System.Windows.Forms.ListView
        Me.ColLib = New System.Windows.Forms.ColumnHeader
        Me.ColValue = New System.Windows.Forms.ColumnHeader
        Me.PnlFoot = New System.Windows.Forms.Panel
        Me.BtnExit = New System.Windows.Forms.Button
        Me.PnlFoot.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListInfos
        '
        Me.ListInfos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColLib, Me.ColValue})
        Me.ListInfos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListInfos.FullRowSelect = True
        Me.ListInfos.GridLines = True
        Me.ListInfos.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListInfos.Location = New System.Drawing.Point(7, 7)
        Me.ListInfos.Name = "ListInfos"
        Me.ListInfos.Size = New System.Drawing.Size(460, 260)
        Me.ListInfos.TabIndex = 0
        Me.ListInfos.UseCompatibleStateImageBehavior = False
        Me.ListInfos.View = System.Windows.Forms.View.Details
        '
        'ColLib
        '
        Me.ColLib.Text = "Propriété"
        Me.ColLib.Width = 190
        '
        'ColValue
        '
        Me.ColValue.Text = "Valeur"
        Me.ColValue.Width = 250
        '
        'PnlFoot
        '
        Me.PnlFoot.BackColor = System.Drawing.SystemColors.Control
        Me.PnlFoot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlFoot.Controls.Add(Me.BtnExit)
        Me.PnlFoot.Location = New System.Drawing.Point(7, 273)
        Me.PnlFoot.Name = "PnlFoot"
        Me.PnlFoot.Size = New System.Drawing.Size(460, 47)
        Me.PnlFoot.TabIndex = 1
        '
        'BtnExit
        '
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = My.Resources.exit16
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(185, 9)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(85, 25)
        Me.BtnExit.TabIndex = 0
        Me.BtnExit.Text = "&Quitter"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'CPUInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(474, 326)
        Me.Controls.Add(Me.PnlFoot)
        Me.Controls.Add(Me.ListInfos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CPUInfos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informations du processeur"
        Me.PnlFoot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListInfos As System.Windows.Forms.ListView
    Friend WithEvents ColLib As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents PnlFoot As System.Windows.Forms.Panel
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
