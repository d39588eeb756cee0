''' <summary>
''' Asks for the period of clock-ins to download from a terminal ("Télécharger les pointages par
''' date"). The callers pass sDateLogData1 and sDateLogData2 through CDate and send the first day
''' from 00:00:00 to the last day at 23:59:59 to ReadTimeGLogData.
''' </summary>
Public Class FrmReadLogDataDate

    ''' <summary>
    ''' Short dates in the current culture's format, as CDate reads them back.
    ''' </summary>
    Public Shared sDateLogData1 As String
    Public Shared sDateLogData2 As String

    Private Sub FrmReadLogDataDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every opening starts from the current month up to today.
        DTP1.Value = New Date(Today.Year, Today.Month, 1)
        DTP2.Value = Today
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If CDate(DTP1.Value.ToShortDateString) > CDate(DTP2.Value.ToShortDateString) Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        sDateLogData1 = DTP1.Value.ToShortDateString
        sDateLogData2 = DTP2.Value.ToShortDateString
        MainMenu.blCheck = True
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        MainMenu.blCheck = False
        Me.Close()
    End Sub

End Class
