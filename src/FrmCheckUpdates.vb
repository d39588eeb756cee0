Imports System.Net
Imports System.Text.RegularExpressions

Public Class FrmCheckUpdates
    Private WithEvents wcCheck As WebClient

    Private Sub FrmCheckUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblCurrent.Text = My.Application.Info.Version.ToString
        LblAvailable.Text = vbNullString
        LblResult.Text = vbNullString
        BtnDownload.Enabled = False
    End Sub

    Private Sub FrmCheckUpdates_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BtnCheck_Click(Nothing, Nothing)
    End Sub

    ' Reads the text at str_link_check; the first version number found in it (e.g. "1.2.0.0") is the
    ' published version.
    Private Sub BtnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheck.Click
        If My.Settings.str_link_check = vbNullString Then
            LblResult.Text = "Aucun lien de vérification n'est défini"
            Exit Sub
        End If
        Try
            If wcCheck IsNot Nothing AndAlso wcCheck.IsBusy Then Exit Sub
            wcCheck = New WebClient
            BtnCheck.Enabled = False
            BtnDownload.Enabled = False
            LblAvailable.Text = vbNullString
            LblResult.ForeColor = System.Drawing.Color.Black
            LblResult.Text = "Vérification en cours..."
            Me.Cursor = Cursors.WaitCursor
            wcCheck.DownloadStringAsync(New Uri(My.Settings.str_link_check))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            BtnCheck.Enabled = True
            LblResult.Text = "Impossible de vérifier les mises à jour : " & ex.Message
        End Try
    End Sub

    Private Sub wcCheck_DownloadStringCompleted(ByVal sender As Object, ByVal e As DownloadStringCompletedEventArgs) Handles wcCheck.DownloadStringCompleted
        Me.Cursor = Cursors.Default
        BtnCheck.Enabled = True
        If e.Cancelled Then Exit Sub
        If e.Error IsNot Nothing Then
            LblResult.Text = "Impossible de vérifier les mises à jour : " & e.Error.Message
            Exit Sub
        End If
        Dim m As Match = Regex.Match(e.Result, "\d+(\.\d+){1,3}")
        If Not m.Success Then
            LblResult.Text = "Le fichier de vérification ne contient aucun numéro de version"
            Exit Sub
        End If
        Dim vNew As Version = Full_Version(New Version(m.Value))
        Dim vCur As Version = Full_Version(My.Application.Info.Version)
        LblAvailable.Text = vNew.ToString
        If vNew > vCur Then
            LblResult.Text = "Une nouvelle version est disponible"
            LblResult.ForeColor = System.Drawing.Color.Green
            BtnDownload.Enabled = True
            If MsgBox("Une nouvelle version (" & vNew.ToString & ") est disponible." & vbCrLf & "Voulez-vous la télécharger maintenant ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mise à jour") = MsgBoxResult.Yes Then
                BtnDownload_Click(Nothing, Nothing)
            End If
        Else
            LblResult.Text = "Votre version est à jour"
            LblResult.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ' 1.2 and 1.2.0.0 are the same version.
    Private Function Full_Version(ByVal v As Version) As Version
        Return New Version(v.Major, v.Minor, Math.Max(v.Build, 0), Math.Max(v.Revision, 0))
    End Function

    Private Sub BtnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownload.Click
        FrmDownloader.ShowDialog()
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmCheckUpdates_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If wcCheck IsNot Nothing AndAlso wcCheck.IsBusy Then wcCheck.CancelAsync()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
