' Starts the background download from the menu: the handler resets both progress icons and line
' counters, launches BackgroundWorker1 with argument 0, then disables ToolStrip2 while the worker
' runs.
Imports CloudToolkit
Imports System.Threading.Thread
Imports System.ComponentModel
Imports Microsoft.Office.Interop.Excel
Imports System.Data.DataTable

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Pic1Loading.Image = My.Resources.arrowright24
        Pic2Loading.Image = Nothing
        Pic1A.Image = My.Resources.waitgif24
        Pic2B.Image = Nothing
        LblReadCount.Text = "0 ligne(s)"
        LblWriteCount.Text = "0/0 ligne(s)"
        BackgroundWorker1.RunWorkerAsync(0)
        ' Disabled so the toolbar cannot start the already busy worker again mid-run.
        ToolStrip2.Enabled = False

        If LblReadCount.Text = "0 ligne(s)" Then PnlLoading.Show()
    End Sub
End Class
