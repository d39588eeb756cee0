' Finishes the job run by BackgroundWorker7: it restores the toolbar and loading panel, shows any
' error and stops, and otherwise calls Auto_Log_Data and may open the exported file.
Imports System.ComponentModel
Imports System.IO
Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System
Imports Microsoft.Office.Interop
Imports System.Data.OracleClient
Imports Microsoft.Reporting.WinForms
Imports App_Classless.Classless
Imports CloudToolkitNamespace


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker7_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker7.RunWorkerCompleted
        ' This runs before the error check, so the UI recovers even when the job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            ' GetBaseException shows the innermost exception's message rather than that of a
            ' wrapping exception.
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        ' The file opens only when this setting holds exactly this text and the file exists.
        ' UseShellExecute lets the system choose the program for the file type.
        If My.Settings.back_report = "back_report" Then
            If File.Exists(ClassCon.myExportFile) Then
                Process.Start(New ProcessStartInfo(ClassCon.myExportFile) With {.UseShellExecute = True, .WindowStyle = ProcessWindowStyle.Maximized})
            End If
        End If
    End Sub

End Class
