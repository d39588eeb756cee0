Imports System.Data.OleDb

''' <summary>
''' Asks again for the password of the user shown on MainMenu, leaving MainMenu.Checker True only if
''' the entered text matches the stored one.
''' </summary>
Public Class FrmConnection

    Private Sub FrmConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtUsername.Text = My.Forms.MainMenu.LblUsername.Text
        TxtPassword.Clear()
        ' Cleared on every load so an earlier success cannot carry over when the form closes
        ' without a match.
        MainMenu.Checker = False

    End Sub

    Private Sub TxtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPassword.TextChanged
        ' With VB string equality an empty box also equals Nothing, so clearing the text disables
        ' the button.
        If TxtPassword.Text = Nothing Then
            BtnValider.Enabled = False
        Else
            BtnValider.Enabled = True
        End If
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try

            ' The user ID comes from the label's Tag; CInt throws on an empty or non-numeric Tag,
            ' and the Catch reports that in a message box.
            Dim IUser As Integer = CInt(My.Forms.MainMenu.LblUsername.Tag)
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "select pass from TblUser Where IDUSer = " & CStr(IUser) & ""
            End With

            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            While ClassCon.SQLread.Read = True
                ' The comparison is exact and case-sensitive; with no matching row the loop never
                ' runs, Checker stays False and the form stays open.
                If ClassCon.SQLread.GetString(0) = TxtPassword.Text Then
                    MainMenu.Checker = True
                    Me.Close()


                Else
                    MsgBox("Verifier le mot de passe", MsgBoxStyle.Critical, My.Application.Info.Title)
                End If
            End While
            ClassCon.SQLread.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        Finally
            ' Also closes the shared reader when an exception skipped the earlier Close, since an
            ' OleDb connection allows one open reader at a time.
            If ClassCon.SQLread IsNot Nothing Then ClassCon.SQLread.Close()
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmConnection_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtPassword.Focus()
    End Sub

    Private Sub TxtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtPassword.Text <> Nothing Then
                    ' Reuses the click handler, whose body never reads its sender or event
                    ' arguments.
                    BtnValider_Click(Nothing, Nothing)

                Else
                    TxtPassword.Focus()

                End If

        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
