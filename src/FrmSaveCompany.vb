Public Class FrmSaveCompany

#Region "Enregistrer"
    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        Dim Cod_Soc As String = Trim(Cod_socTextBox.Text)
        Dim Lib_Soc As String = Trim(Lib_SocTextBox.Text)

        ErrorProvider1.Clear()
        ' Fields are checked in order and the first wrong one stops the save.
        If Cod_Soc = String.Empty Then
            ErrorProvider1.SetError(Me.Cod_socTextBox, "Ajouter le code société")
            Cod_socTextBox.Focus()
            Exit Sub
        End If

        If Lib_Soc = String.Empty Then
            ErrorProvider1.SetError(Me.Lib_SocTextBox, "Ajouter la société")
            Lib_SocTextBox.Focus()
            Exit Sub
        End If

        ' The attendance period runs from day Deb_Pnt to day Fin_Pnt (26 to 25 by default).
        If Not Valid_Day(TxtDebPnt.Text) Then
            ErrorProvider1.SetError(Me.TxtDebPnt, "Ajouter le jour de début de période (1 à 31)")
            TxtDebPnt.Focus()
            Exit Sub
        End If

        If Not Valid_Day(TxtFinPnt.Text) Then
            ErrorProvider1.SetError(Me.TxtFinPnt, "Ajouter le jour de fin de période (1 à 31)")
            TxtFinPnt.Focus()
            Exit Sub
        End If

        ' Saving is handed to FrmCompany.Action_Save, which closes this dialog on success; answering
        ' No leaves the dialog open with its input.
        If MsgBox("Êtes-vous sûr que vous voulez enregistrer la société ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Société") = vbYes Then
            FrmCompany.Action_Save()
        Else
            Exit Sub
        End If

    End Sub

    Private Function Valid_Day(ByVal Day As String) As Boolean
        Dim N As Integer
        Return Integer.TryParse(Trim(Day), N) AndAlso N >= 1 AndAlso N <= 31
    End Function
#End Region

#Region "Annuler"
    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Closing Form"
    Private Sub FrmSaveCompany_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ErrorProvider1.Clear()
    End Sub
#End Region

#Region "Init Fields"
    Private Sub FrmSaveCompany_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' FrmCompany locks the code while editing, so focus then starts on the name.
        If Cod_socTextBox.Enabled Then
            Cod_socTextBox.Focus()
        Else
            Lib_SocTextBox.Focus()
        End If
    End Sub

    Private Sub FrmSaveCompany_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
#End Region

#Region "Memoire"
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Key Press"
    Private Sub TxtPnt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDebPnt.KeyPress, TxtFinPnt.KeyPress
        ' Only digits and Backspace get through; MaxLength 2 keeps a day number.
        If InStr("0123456789" & vbBack, e.KeyChar) = 0 Then
            e.Handled = True
        End If
    End Sub
#End Region
End Class
