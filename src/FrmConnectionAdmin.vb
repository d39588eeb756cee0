''' <summary>
''' Password prompt that picks one of three outcomes by comparing the typed text with fixed strings.
''' One string closes this form and opens the admin form. The other two raise a settings counter by
''' 1 or by 5, clear another setting, store a fixed product key, and write global parameters to a
''' log file beside the executable. The validate button is enabled only while the box holds text,
''' and pressing Enter calls the same click handler directly.
''' </summary>
Public Class FrmConnectionAdmin
    Private Sub FrmConnection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtPassword.Clear()
    End Sub

    Private Sub TxtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPassword.TextChanged
        ' VB string comparison treats vbNullString as equal to "", so an empty box disables the
        ' button.
        If TxtPassword.Text = vbNullString Then
            BtnValider.Enabled = False
        Else
            BtnValider.Enabled = True
        End If
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try
            If TxtPassword.Text = "<ADMIN_PASSWORD>" Then
                ' This form closes first, then the admin form opens modally through its default
                ' instance, and the call blocks until the admin form is closed.
                Me.Close()
                FrmAdmin.ShowDialog()
            ElseIf TxtPassword.Text = "<SECURITY_PASSWORD>" Then
                ' The counter saves before the product key changes, so each of the two settings
                ' changes is persisted separately.
                My.Settings.str_security += 1
                My.Settings.str_init_sec = Nothing
                My.Settings.Save()
                My.Settings.product_key = "<PRODUCT_KEY>"
                My.Settings.Save()
                Try
                    ClassCon.Sauve_Param_Global()
                    ' StreamWriter opened with only a path overwrites the file, so the log keeps
                    ' just the latest save.
                    Dim SWpath As New System.IO.StreamWriter(System.AppDomain.CurrentDomain.BaseDirectory() & "SauveParam.log")

                    SWpath.Write(ClassCon.strSauveParam.ToString & Environment.NewLine)
                    SWpath.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                End Try
                ' The form closes even when saving or logging failed; the error is only shown in a
                ' message box.
                Me.Close()
            ElseIf TxtPassword.Text = "<SECURITY_PASSWORD_5>" Then
                ' This branch is the same as the one above, except that it adds 5 to the counter
                ' instead of 1.
                My.Settings.str_security += 5
                My.Settings.str_init_sec = Nothing
                My.Settings.Save()
                My.Settings.product_key = "<PRODUCT_KEY>"
                My.Settings.Save()
                Try
                    ClassCon.Sauve_Param_Global()
                    Dim SWpath As New System.IO.StreamWriter(System.AppDomain.CurrentDomain.BaseDirectory() & "SauveParam.log")

                    SWpath.Write(ClassCon.strSauveParam.ToString & Environment.NewLine)
                    SWpath.Close()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                End Try
                Me.Close()
            Else
                ' Any other text keeps the form open so the user can try again.
                MsgBox("Vérifier le mot de passe", MsgBoxStyle.Critical, "Administration")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Administration")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub FrmConnectionAdmin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtPassword.Focus()
    End Sub

    Private Sub TxtPassword_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtPassword.Text <> vbNullString Then
                    ' The handler ignores its arguments, so passing Nothing for both is harmless.
                    BtnValider_Click(Nothing, Nothing)
                Else
                    TxtPassword.Focus()
                End If
        End Select
    End Sub
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Exceptions are swallowed so that focus changes never raise an error dialog.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try

    End Sub
End Class
