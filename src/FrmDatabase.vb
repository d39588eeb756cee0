Public Class FrmDatabase
    ' Values stored when the window opened; put back if the window closes without saving.
    Private strOldServer, strOldUser, strOldPass As String
    Private blTested, blSaved As Boolean

    Private Sub FrmDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strOldServer = My.Settings.db_server
        strOldUser = My.Settings.db_user
        strOldPass = My.Settings.db_pass
        blTested = False
        blSaved = False
        TxtServer.Text = My.Settings.db_server
        TxtUser.Text = My.Settings.db_user
        TxtPass.Text = My.Settings.db_pass
        LblResult.Text = vbNullString
    End Sub

    ' EstablishORAConnection reads db_server, db_user and db_pass, so the typed values are put in
    ' the settings (not saved) before the test.
    Private Sub BtnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTest.Click
        My.Settings.db_server = Trim(TxtServer.Text)
        My.Settings.db_user = Trim(TxtUser.Text)
        My.Settings.db_pass = TxtPass.Text
        blTested = True
        Me.Cursor = Cursors.WaitCursor
        Try
            If ClassCon.EstablishORAConnection() = True Then
                LblResult.ForeColor = System.Drawing.Color.Green
                LblResult.Text = "Connexion réussie"
                MsgBox("Connexion à la base de données réussie", MsgBoxStyle.Information, "Base de données")
            Else
                LblResult.ForeColor = System.Drawing.Color.Red
                LblResult.Text = "Échec de la connexion"
            End If
        Catch ex As Exception
            LblResult.ForeColor = System.Drawing.Color.Red
            LblResult.Text = "Échec de la connexion"
            MsgBox("Échec de la connexion à la base de données :" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Base de données")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        My.Settings.db_server = Trim(TxtServer.Text)
        My.Settings.db_user = Trim(TxtUser.Text)
        My.Settings.db_pass = TxtPass.Text
        My.Settings.Save()
        blSaved = True
        ' The HR connection in use follows the saved settings.
        If My.Settings.plat_form <> 0 Then
            Try
                ClassCon.EstablishORAConnection()
            Catch ex As Exception
                MsgBox("Échec de la connexion à la base de données :" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Base de données")
            End Try
        End If
        MsgBox("Paramètres de la base de données enregistrés", MsgBoxStyle.Information, "Base de données")
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmDatabase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blSaved = False Then
            My.Settings.db_server = strOldServer
            My.Settings.db_user = strOldUser
            My.Settings.db_pass = strOldPass
            ' A test replaced the shared connection; go back to the saved server.
            If blTested = True And My.Settings.plat_form <> 0 Then
                Try
                    ClassCon.EstablishORAConnection()
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
