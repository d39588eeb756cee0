' Finishes BackgroundWorker18's run by restoring the toolbar and loading panel, reporting any
' error, then logging and possibly opening the exported file.
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Imports CloudToolkit.ConData
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker18_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker18.RunWorkerCompleted
        ' The UI is restored before the error check, so it comes back even when the work failed.
        Me.ToolStrip2.Enabled = True

        Me.PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            If System.IO.File.Exists(ClassCon.myExportFile) Then
                ' Process.Start on a file path opens it with the program associated to its type.
                System.Diagnostics.Process.Start(ClassCon.myExportFile)

            End If
        End If
    End Sub
End Class
