' Form that closes itself when its exit button is clicked.
Imports System.Windows.Forms
Public Class FrmDeviceInfos

#Region " Controles évènementiels "

Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
    Me.Close()
End Sub

#End Region

End Class
