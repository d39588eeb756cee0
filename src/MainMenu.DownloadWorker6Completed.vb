' Runs when a background job finishes: it restores the toolbar and hides the loading panel, shows
' any error, and otherwise logs data and may open the exported file.
Imports System.ComponentModel
Imports System.IO
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "SUPPORT METHIODS"

    Function BackgroundProcessLogicMethod(ByVal bw As BackgroundWorker) As Short
        ' Pauses for one millisecond, then always returns 0.
        Threading.Thread.Sleep(1)
        Return 0
    End Function

#End Region

#Region "SUPPORT EVENT HANDLERS"
    '----------------------------------------------------
    'This event handler tells what to do when the
    'BackgroundWorker is finished doing its job. 
    '-----------------------------------------------------
    Private Sub BackgroundWorker6_RunWorkerCompleted(ByVal sender As Object, _
                     ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker6.RunWorkerCompleted

        ' The UI is restored before the error check, so a failed job does not leave the toolbar
        ' disabled.
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If

        Call Auto_Log_Data()

        If My.Settings.back_report = "back_report" Then
            ' The file opens only when the setting holds that exact text and the file exists.
            If File.Exists(myExportFile) Then
                System.Diagnostics.Process.Start(myExportFile)
            End If

        End If
    End Sub

#End Region
End Class
