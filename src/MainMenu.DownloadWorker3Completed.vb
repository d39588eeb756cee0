' Finishes the third background job by restoring the toolbar and loading panel, showing any error
' and stopping, otherwise logging data and, when the report setting is set, opening the export
' file maximized.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.IO
Imports CloudCon.BVSoftware.CloudConnector
Imports System.Xml.XPath

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' Restored before the error check so the toolbar comes back even when the job failed.
        Me.ToolStrip2.Enabled = True
        Me.PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        ' Reached only when the job ended without an error.
        Call Auto_Log_Data()

        If My.Settings.back_report = "back_report" Then
            ' If the export file is missing, nothing is opened and no message is shown.
            If System.IO.File.Exists(myExportFile) Then
                System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(myExportFile) With {.UseShellExecute = True, .WindowStyle = System.Diagnostics.ProcessWindowStyle.Maximized})
            End If
        End If
    End Sub
End Class
