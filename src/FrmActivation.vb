Public Class FrmActivation

    Private Sub FrmActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtProductKey.Clear()
        Show_Version()
    End Sub

    ' Same status text as FrmAdmin shows for the stored key.
    Private Sub Show_Version()
        If My.Settings.product_key = Nothing Then
            LblVersion.Text = "Application non activée"
            LblVersion.ForeColor = System.Drawing.Color.Red
        ElseIf My.Settings.product_key.Contains("TR") Then
            LblVersion.Text = "Version d'essai"
            LblVersion.ForeColor = System.Drawing.Color.Red
        Else
            LblVersion.Text = "Version finale"
            LblVersion.ForeColor = System.Drawing.Color.Green
        End If
    End Sub

    Private Sub TxtProductKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProductKey.TextChanged
        If TxtProductKey.Text = Nothing Then
            BtnValider.Enabled = False
        Else
            BtnValider.Enabled = True
        End If
    End Sub

    ' Accepts only the keys that LoginForm.CmdConnect_Click and FrmAdmin.LinkProductKey_LinkClicked
    ' accept, and stores the key as they do.
    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try
            Dim InputText As String = Trim(TxtProductKey.Text)
            Dim res As String = Nothing
            If InputText = Nothing Then Exit Sub
            If InputText = "<TRIAL-PRODUCT-KEY>" Then
                res = 1
            ElseIf InputText = "<FULL-PRODUCT-KEY>" Then
                res = 1
            ElseIf InputText = "<PRODUCT_KEY_TRIAL>" Then
                res = 1
            ElseIf InputText = "<PRODUCT_KEY_FULL>" Then
                res = 1
            End If
            If res = "1" Then
                My.Settings.product_key = InputText
                My.Settings.Save()

                If My.Settings.product_key.Contains("TR") Then
                    MsgBox("Application activée,Version d'essai", MsgBoxStyle.Information, "Activation")
                    MainMenu.PicBeta.Image = My.Resources.Vbeta
                    MainMenu.LinkActivate.Show()
                    MainMenu.PicBetaActivation.Show()
                    MainMenu.PicPanelTitle.Dock = DockStyle.Top
                    MainMenu.PicPanelTitle.Height = 83
                Else
                    MsgBox("Application activée,Version finale", MsgBoxStyle.Information, "Activation")
                    MainMenu.PicBeta.Image = My.Resources.Logo_Priteno_new
                    MainMenu.LinkActivate.Hide()
                    MainMenu.PicBetaActivation.Hide()
                    MainMenu.PicPanelTitle.Dock = DockStyle.Fill
                End If
                Me.Close()
            Else
                MsgBox("vérifier la clé de produit !!!", MsgBoxStyle.Critical, "Activation")
                TxtProductKey.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub TxtProductKey_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProductKey.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtProductKey.Text <> Nothing Then BtnValider_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmActivation_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtProductKey.Focus()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
