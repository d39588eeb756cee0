''' <summary>
''' Dialog for entering an absence reason's code and title, switching between add and edit modes
''' through the text in CmdSave.Tag, which the caller must set before the form loads. Saving checks
''' the trimmed fields in order and flags the first empty one with an ErrorProvider icon while
''' hiding that field's mandatory-marker picture. After a Yes confirmation, it hands off to
''' FrmMotif.Action_Save. The Enter key walks focus from code to title to the deductible combo and
''' then triggers the same save path. Closing, whether by Cancel or Escape, clears every flag and
''' restores the markers.
''' </summary>
Public Class FrmSaveMotif

    Private Sub FrmSaveMotif_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Edit mode locks the code box, so only the title and combo can change.
        If CmdSave.Tag = "EDIT" Then
            TxtCodeMotif.Enabled = False
        Else
            TxtCodeMotif.Enabled = True
        End If
    End Sub

#Region "Enregistrer"
    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' Trimming makes whitespace-only input count as empty; for example, "   " becomes "" and
        ' is rejected below.
        Dim Code_Motif As String = Trim(TxtCodeMotif.Text)
        Dim Title_Motif As String = Trim(TxtMotif.Text)

        ' Checks stop at the first failure, so if both fields are empty only the code box is
        ' flagged on this click.
        If Code_Motif = String.Empty Then
            PicMandatoryField1.Hide()
            ErrorProvider1.SetError(Me.TxtCodeMotif, "Ajouter le code motif")
            TxtCodeMotif.Focus()
            Exit Sub
        End If

        If Title_Motif = String.Empty Then
            PicMandatoryField2.Hide()
            ErrorProvider1.SetError(Me.TxtMotif, "Ajouter le motif d'absences")
            TxtMotif.Focus()
            Exit Sub
        End If

        ' Only a Yes answer reaches the save routine, and this handler does not close the form
        ' afterwards.
        If MsgBox("Êtes-vous sûr que vous voulez enregistrer le motif d'absences ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Motifs d'absences") = vbYes Then
            FrmMotif.Action_Save()
        Else
            Exit Sub
        End If

    End Sub
#End Region

#Region "Annuler"
    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Closing Form"
    Private Sub FrmSaveMotif_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ErrorProvider1.Clear()
        PicMandatoryField1.Show()
        PicMandatoryField2.Show()
    End Sub
#End Region

#Region "Init Fields"
    Private Sub FrmSaveMotif_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Any tag other than "ADD" focuses the title, while Load only locks the code for "EDIT".
        If CmdSave.Tag = "ADD" Then
            TxtCodeMotif.Focus()
        Else
            TxtMotif.Focus()
        End If
    End Sub

    Private Sub FrmSaveMotif_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
#End Region

#Region "Memoire"
    ''' <summary>
    ''' This runs on both activation and deactivation, and any exception is swallowed so the memory
    ''' call can never interrupt the form.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Key Press"
    Private Sub TxtCodeMotif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCodeMotif.KeyPress
        ' Character 1 is what Ctrl+A produces; marking it handled keeps the control character from
        ' being processed further once the text is selected.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtMotif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMotif.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Key Events"
    Private Sub TxtCodeMotif_TextChanged(sender As Object, e As EventArgs) Handles TxtCodeMotif.TextChanged
        ' In VB, an empty string equals Nothing, so only non-empty text clears the flag and
        ' restores the marker.
        If TxtCodeMotif.Text = Nothing Then : Else
            ' Only this box's error is removed; other flagged fields keep theirs.
            ErrorProvider1.SetError(TxtCodeMotif, "")
            PicMandatoryField1.Show()
        End If
    End Sub
    Private Sub TxtMotif_TextChanged(sender As Object, e As EventArgs) Handles TxtMotif.TextChanged
        If TxtMotif.Text = Nothing Then : Else
            ErrorProvider1.SetError(TxtMotif, "")
            PicMandatoryField2.Show()
        End If
    End Sub

    Private Sub TxtCodeMotif_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodeMotif.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

                ' Unlike the save button, this test does not trim, so spaces move focus on but
                ' still fail when saving.
                If TxtCodeMotif.Text <> Nothing Then
                    TxtMotif.Focus()
                Else
                    PicMandatoryField1.Hide()
                    ErrorProvider1.SetError(Me.TxtCodeMotif, "Ajouter le code motif")
                    TxtCodeMotif.Focus()
                    Exit Sub
                End If
        End Select
    End Sub
    Private Sub TxtMotif_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtMotif.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

                ' The combo's value is never validated in this form.
                If TxtMotif.Text <> Nothing Then
                    CmbDeductible.Focus()
                Else
                    PicMandatoryField2.Hide()
                    ErrorProvider1.SetError(Me.TxtMotif, "Ajouter le motif d'absences")
                    TxtMotif.Focus()
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub CmbDeductible_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbDeductible.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Passing Nothing is harmless because the save handler never reads its arguments.
                Call CmdSave_Click(Nothing, Nothing)
        End Select
    End Sub
#End Region
End Class
