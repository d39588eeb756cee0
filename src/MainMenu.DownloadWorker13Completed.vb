' Runs when the background job finishes: it restores the toolbar and loading panel, reports a
' failure and stops, or otherwise logs data and may open the exported file.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker13_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker13.RunWorkerCompleted
        ' Restored before the error check, so the form is usable again whether the work failed or
        ' not.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            ' GetBaseException shows the innermost exception's message rather than any wrapper.
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            If File.Exists(ClassCon.myExportFile) Then
                ' UseShellExecute lets the system open the file with its associated program.
                Process.Start(New ProcessStartInfo(ClassCon.myExportFile) With {.UseShellExecute = True, .WindowStyle = ProcessWindowStyle.Maximized})
            End If
        End If
    End Sub

End Class
