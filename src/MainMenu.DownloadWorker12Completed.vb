' Runs when a background job finishes: it re-enables the toolbar, hides the loading panel, reports
' any error and stops, and otherwise logs data and may open the exported file.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports MsaForm
Imports System.Security.Principal
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.ComponentModel.TypeConverter
Imports System.Xml.Serialization
Imports Excel = Microsoft.Office.Interop.Excel
Imports CloudToolkit

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker12_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker12.RunWorkerCompleted
        ' Restored before the error check, so the form is usable even if the job failed.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            ' GetBaseException shows the innermost cause, not a wrapping exception.
            MessageBox.Show(e.Error.GetBaseException.Message)
            Exit Sub
        End If

        Call Auto_Log_Data()
        If My.Settings.back_report = "back_report" Then
            If System.IO.File.Exists(myExportFile) = True Then
                ' Opens the export with its associated application, only when the back_report
                ' setting matches and the file exists.
                Process.Start(myExportFile)
            End If
        End If

    End Sub
End Class
