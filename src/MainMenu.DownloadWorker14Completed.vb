' Finishes a background job: restores the toolbar and hides the loading panel, shows any error and
' stops, otherwise runs Auto_Log_Data and may open the exported file.
Imports System.Security.Cryptography
Imports System.IO
Imports StaffManager.ClassCon
Imports System.Math
Imports System.Data.OracleClient
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ComponentModel
Imports System.Net.Mail
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Data.Odbc
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "BackgroundWorker14  증빙캡쳐"

    Private Sub BackgroundWorker14_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker14.RunWorkerCompleted
        ' Runs before the error check, so the form is usable again even when the job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()

        ' Opens myExportFile in its default program only when this setting holds exactly that text
        ' and the file exists.
        If My.Settings.back_report = "back_report" Then
            If File.Exists(myExportFile) Then
                Process.Start(myExportFile)
            End If
        End If

    End Sub

#End Region


End Class
