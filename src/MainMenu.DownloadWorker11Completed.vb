' Finishes a background job on the main menu: it restores the toolbar and hides the loading panel,
' shows any error from the worker, and otherwise logs and opens the exported file when the report
' setting asks for it.
Imports Microsoft.Office
Imports System.IO
Imports StaffManager.WMS_PIS_PF_Class
Imports System.Math
Imports StaffManager.EvilDTLCA
Imports System.ComponentModel
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports System.Security.Cryptography
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker11_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker11.RunWorkerCompleted
        ' Re-enabled before the error check, so the toolbar works again even when the job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            ' GetBaseException shows the innermost cause rather than any wrapping exception.
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            ' The file is only opened if it exists on disk, because Process.Start throws on a
            ' missing path.
            If System.IO.File.Exists(ClassCon.myExportFile) Then
                Process.Start(ClassCon.myExportFile)
            End If
        End If
    End Sub
End Class
