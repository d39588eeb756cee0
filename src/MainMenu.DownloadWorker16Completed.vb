Imports System.ComponentModel
Imports System.Data.OracleClient
Imports System.IO
Imports AxMSTSCLib
Imports CloudToolkitN6
Imports System.Xml.Serialization
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after DoWork ends, even if it threw or was cancelled, so the toolbar and panel are
    ''' restored either way; a failure is shown and stops the log and report.
    ''' </summary>
    Private Sub BackgroundWorker16_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker16.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        ' The export file opens only when the setting holds exactly "back_report".
        If My.Settings.back_report = "back_report" Then
            If System.IO.File.Exists(ClassCon.myExportFile) Then
                Process.Start(ClassCon.myExportFile)
            End If
        End If
    End Sub

End Class
