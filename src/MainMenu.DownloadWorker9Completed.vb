' Handles the end of the BackgroundWorker9 job by restoring the toolbar and loading panel,
' reporting any error, then calling Auto_Log_Data and possibly opening the export file.
Imports System.ComponentModel
Imports System.Data.OracleClient
Imports System.Windows.Forms.ListView
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "BackgroundWorker9"
    Private Sub BackgroundWorker9_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker9.RunWorkerCompleted
        ' Runs before the error check, so the form becomes usable again even when the job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            ' If the file is absent, nothing opens and no message is shown.
            If System.IO.File.Exists(ClassCon.myExportFile) Then
                Dim psi As New ProcessStartInfo(ClassCon.myExportFile)
                psi.WindowStyle = ProcessWindowStyle.Maximized
                Process.Start(psi)
            End If
        End If
    End Sub
#End Region

End Class
