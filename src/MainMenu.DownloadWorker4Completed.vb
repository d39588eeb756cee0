' Completes BackgroundWorker4's run: restores the toolbar and loading panel, then either reports
' the error or calls Auto_Log_Data and may open the export file.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "BackgroundWorker"
    Private Sub BackgroundWorker4_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        ' The UI is restored before this check, so a failed run still leaves the toolbar usable.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        ' Opens the export file with its associated program only when this exact setting value is
        ' present.
        If My.Settings.back_report = "back_report" Then
            If File.Exists(ClassCon.myExportFile) Then
                Process.Start(ClassCon.myExportFile)
            End If
        End If
    End Sub
#End Region
End Class
