Imports System.Net
Imports System.IO

Public Class FrmDownloader
    Private WithEvents wcDownload As WebClient
    Private strFile As String

    Private Sub FrmDownloader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblLink.Text = My.Settings.str_link_update
        LblStatus.Text = vbNullString
        ProgressBar1.Value = 0
        BtnDownload.Enabled = True
        BtnExit.Text = "&Quitter"
    End Sub

    Private Sub FrmDownloader_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BtnDownload_Click(Nothing, Nothing)
    End Sub

    ' The file keeps the name it has in str_link_update and goes to the program's folder.
    Private Sub BtnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownload.Click
        Try
            If wcDownload IsNot Nothing AndAlso wcDownload.IsBusy Then Exit Sub
            Dim uriUpdate As New Uri(My.Settings.str_link_update)
            Dim strName As String = Path.GetFileName(uriUpdate.LocalPath)
            If strName = vbNullString Then
                MsgBox("Le lien de mise à jour ne désigne aucun fichier", MsgBoxStyle.Critical, "Mise à jour")
                Exit Sub
            End If
            Dim strFolder As String = My.Settings.str_startup_path
            If strFolder = vbNullString Then strFolder = Application.StartupPath
            strFile = Path.Combine(strFolder, strName)
            LblFile.Text = strFile
            ProgressBar1.Value = 0
            LblStatus.Text = "Téléchargement en cours..."
            BtnDownload.Enabled = False
            BtnExit.Text = "&Annuler"
            wcDownload = New WebClient
            wcDownload.DownloadFileAsync(uriUpdate, strFile)
        Catch ex As Exception
            BtnDownload.Enabled = True
            BtnExit.Text = "&Quitter"
            LblStatus.Text = vbNullString
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mise à jour")
        End Try
    End Sub

    Private Sub wcDownload_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles wcDownload.DownloadProgressChanged
        ProgressBar1.Value = Math.Min(Math.Max(e.ProgressPercentage, 0), 100)
        If e.TotalBytesToReceive > 0 Then
            LblStatus.Text = String.Format("{0} Ko / {1} Ko", e.BytesReceived \ 1024, e.TotalBytesToReceive \ 1024)
        Else
            LblStatus.Text = String.Format("{0} Ko", e.BytesReceived \ 1024)
        End If
    End Sub

    Private Sub wcDownload_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wcDownload.DownloadFileCompleted
        BtnDownload.Enabled = True
        BtnExit.Text = "&Quitter"
        If e.Cancelled Or e.Error IsNot Nothing Then
            ' A partial file is of no use.
            Try
                If File.Exists(strFile) Then File.Delete(strFile)
            Catch ex As Exception
            End Try
            ProgressBar1.Value = 0
            If e.Cancelled Then
                LblStatus.Text = "Téléchargement annulé"
            Else
                LblStatus.Text = "Échec du téléchargement"
                MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Mise à jour")
            End If
        Else
            ProgressBar1.Value = 100
            LblStatus.Text = "Téléchargement terminé"
            MsgBox("Mise à jour téléchargée dans :" & vbCrLf & strFile, MsgBoxStyle.Information, "Mise à jour")
        End If
    End Sub

    ' While a download runs the button cancels it; otherwise it closes the window.
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        If wcDownload IsNot Nothing AndAlso wcDownload.IsBusy Then
            wcDownload.CancelAsync()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub FrmDownloader_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If wcDownload IsNot Nothing AndAlso wcDownload.IsBusy Then wcDownload.CancelAsync()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
