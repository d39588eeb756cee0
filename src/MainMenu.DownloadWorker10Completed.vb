' Finishes a BackgroundWorker10 run by restoring the toolbar and loading panel, then logs data and
' may open the export file, but only after a successful run.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.IO
Imports Microsoft.WindowsAPICodePack.Dialogs

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker10_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker10.RunWorkerCompleted
        ' The UI is restored before the error and cancel checks so it is re-enabled on every
        ' outcome.
        ToolStrip2.Enabled = True

        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            ' The base exception's message is shown because the worker's error may wrap the real
            ' cause.
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If e.Cancelled Then Exit Sub
        Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            If File.Exists(ClassCon.myExportFile) Then
                ' The export file is opened only when this setting matches and the file exists.
                Process.Start(ClassCon.myExportFile)
            End If

        End If
    End Sub

End Class
