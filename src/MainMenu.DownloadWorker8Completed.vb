Imports System.IO
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office
Imports ADODB
Imports System.Threading.Thread
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Data.OracleClient
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whether the worker finished, failed or was cancelled, so the toolbar and loading panel
    ''' are always restored; a failure is shown and stops the log and report.
    ''' </summary>
    Private Sub BackgroundWorker8_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker8.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        ' Only an exact "back_report" setting opens the export.
        If My.Settings.back_report = "back_report" Then
            ' Skips opening when no export file was written.
            If File.Exists(ClassCon.myExportFile) Then
                System.Diagnostics.Process.Start(ClassCon.myExportFile)
            End If
        End If

    End Sub

End Class
