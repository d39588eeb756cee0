Public Class FrmSaveManualPnt

    Private Sub FrmSaveManualPnt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the error provider and showing the mandatory-field marker again leaves no
        ' validation error icons behind after closing.
        Call ErrorProvider1.Clear()
        PicMandatoryField1.Show()
    End Sub

    'Set properties of the time picker
    Private Sub FrmSaveManualPnt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The "HH:mm" format shows a 24-hour time with no date part, so 2:05 PM appears as 14:05.
        Dim TimePickFormat As String = "HH:mm"
        Me.TxtTime1.Format = DateTimePickerFormat.Custom
        Me.TxtTime1.CustomFormat = TimePickFormat
        ' Show the up-down control to change the time
        Me.TxtTime1.ShowUpDown = True
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The save runs only when the user answers Yes; answering No leaves the form open and
        ' unchanged. The save itself is handed to FrmManualPnt.Action_Save.
        If MsgBox("Êtes-vous sûr que vous voulez enregistrer le pointage ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Pointage Manuel") = MsgBoxResult.Yes Then
            Call FrmManualPnt.Action_Save()
        End If
    End Sub
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    'Shortcuts
    Private Sub FrmSaveManualPnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Escape closes the form the same way the Cancel button does.
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    'Optimize RAM memory when the form is activated or deactivated
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        ' Any exception from SaveMemory is swallowed, so a failure there never stops the form from
        ' activating or deactivating.
        Try
            SaveMemory()
        Catch ex As System.Exception
        End Try
    End Sub

End Class
