Public Class FrmAbout

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "À propos de " & My.Application.Info.Title
        LblTitle.Text = My.Application.Info.Title
        LblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        LblCopyright.Text = My.Application.Info.Copyright
        LblCompany.Text = My.Application.Info.CompanyName
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
