Imports System.IO
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Security.Principal
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.IO.Ports

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RunWorkerCompleted is raised on the UI thread, so controls are updated directly. The toolbar
    ''' and panel come back after success, failure or cancellation alike; a failure is shown and
    ''' stops the log and report.
    ''' </summary>
    Private Sub BackgroundWorker19_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker19.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()

        ' Only the exact value "back_report" opens the report.
        If My.Settings.back_report = "back_report" Then
            ' Checking first keeps Process.Start from throwing when no report was exported.
            If File.Exists(ClassCon.myExportFile) Then
                Process.Start(ClassCon.myExportFile)
            End If


        End If

    End Sub

End Class
