' Finishes the background job: restores the UI, shows any error and stops, otherwise calls
' Auto_Log_Data and may open the export file.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker15_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker15.RunWorkerCompleted
        ' Runs before the error check, so the form is usable again even when the job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.GetBaseException.Message)
            Exit Sub
        End If
        Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            If System.IO.File.Exists(ClassCon.myExportFile) Then

                System.Diagnostics.Process.Start(ClassCon.myExportFile)

            End If
        End If
    End Sub

End Class
