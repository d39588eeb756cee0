Public Class FrmChangePass

    Private Sub FrmChangePass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtUsername.Text = My.Forms.MainMenu.LblUsername.Text
        TxtOldPass.Clear()
        TxtNewPass.Clear()
        TxtConfirmPass.Clear()
    End Sub

    ' The logged-in user is the TblUser row whose IDUser LoginForm stored in MainMenu.LblUsername.Tag.
    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If TxtOldPass.Text = vbNullString Then
            MsgBox("Ajouter l'ancien mot de passe", MsgBoxStyle.Critical, "Changer mot de passe")
            TxtOldPass.Focus()
            Exit Sub
        ElseIf TxtNewPass.Text = vbNullString Then
            MsgBox("Ajouter le nouveau mot de passe", MsgBoxStyle.Critical, "Changer mot de passe")
            TxtNewPass.Focus()
            Exit Sub
        ElseIf TxtNewPass.Text <> TxtConfirmPass.Text Then
            MsgBox("Le nouveau mot de passe et sa confirmation ne correspondent pas", MsgBoxStyle.Critical, "Changer mot de passe")
            TxtConfirmPass.Focus()
            Exit Sub
        End If
        Try
            Dim IUser As Integer = CInt(My.Forms.MainMenu.LblUsername.Tag)
            Dim blOk As Boolean = False
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "select pass from TblUser where IDUser=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDUser", IUser)
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            ClassCon.mycommand.Parameters.Clear()
            While ClassCon.SQLread.Read
                If ClassCon.SQLread(0).ToString = TxtOldPass.Text Then blOk = True
            End While
            ClassCon.SQLread.Close()
            If blOk = False Then
                MsgBox("Verifier l'ancien mot de passe", MsgBoxStyle.Critical, "Changer mot de passe")
                TxtOldPass.Focus()
                Exit Sub
            End If
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "update TblUser set pass=? where IDUser=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@pass", TxtNewPass.Text)
                .Parameters.AddWithValue("@IDUser", IUser)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            MsgBox("Mot de passe modifié avec succès", MsgBoxStyle.Information, "Changer mot de passe")
            Me.Close()
        Catch ex As Exception
            ClassCon.mycommand.Parameters.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmChangePass_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtOldPass.Focus()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
