' Runs when the background job finishes: it restores the toolbar and hides the loading panel, then
' either shows the job's error or logs the run and opens the exported file.
Imports System.Security.Principal
Imports System.Net.Mail
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.CompilerServices
Imports System.IO
Imports System.Data.OracleClient
Imports System.ComponentModel


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' This runs before the error check, so the toolbar and panel are restored even when the
        ' job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If

        ' Logging only happens on success, because the error branch exits first.
        Auto_Log_Data()

        If My.Settings.back_report = "back_report" Then
            ' The existence check keeps Process.Start from being handed a path with no file behind
            ' it.
            If IO.File.Exists(ClassCon.myExportFile) Then
                Process.Start(ClassCon.myExportFile)
            End If
        End If
    End Sub

End Class
