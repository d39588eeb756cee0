''' <summary>
''' Shows two link settings for editing, filling the text boxes from My.Settings on load and writing
''' them back only when Save is clicked, while Escape and Cancel close without saving.
''' </summary>
Public Class FrmParamDownload
    Private Sub FrmParamDownload_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.TxtLinkCheck.Text = My.Settings.str_link_check
        Me.TxtLinkUpdate.Text = My.Settings.str_link_update
    End Sub


    Private Sub FrmParamDownload_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' Save runs after each assignment, so the check link is persisted before the update link
        ' is set.
        My.Settings.str_link_check = Me.TxtLinkCheck.Text
        My.Settings.Save()
        My.Settings.str_link_update = Me.TxtLinkUpdate.Text
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub CmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub
End Class
