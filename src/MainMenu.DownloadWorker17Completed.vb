' When the background job ends, the form re-enables its toolbar and hides the loading panel, shows
' any error and stops, otherwise logs data and may open the export file.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker17_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker17.RunWorkerCompleted
        ' The interface is restored before the error check, so the form stays usable even after a
        ' failed job.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        ' The file opens only if this setting holds exactly this text and the file exists.
        If My.Settings.back_report = "back_report" Then
            If System.IO.File.Exists(ClassCon.myExportFile) Then
                System.Diagnostics.Process.Start(ClassCon.myExportFile)
            End If
        End If
    End Sub

End Class
