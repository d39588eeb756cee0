' Finishes the second background worker's run by restoring the toolbar and loading panel,
' reporting any error, then logging and possibly opening the export file.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' Done before the error check, so the form is usable again even after a failed run.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        'Auto export report previuos after excute transaction
        If My.Settings.back_report = "back_report" Then
            ' The existence check ensures Process.Start is only given a file that is present.
            If System.IO.File.Exists(ClassCon.myExportFile) Then
                Process.Start(ClassCon.myExportFile)
            End If
        End If

    End Sub


End Class
