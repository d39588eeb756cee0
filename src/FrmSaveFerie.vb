''' <summary>
''' Dialog for entering a public holiday as a code, a year and a holiday text, used in add or edit
''' mode according to the string in CmdSave.Tag. The three text fields are checked in order; a
''' missing one gets an ErrorProvider message while its mandatory-field picture is hidden, and
''' typing in that field clears the message again. After confirmation, saving is delegated to
''' FrmFerie.Action_Save. The Enter key moves focus from code to year to holiday text to DTP1, and
''' Enter on DTP1 triggers the save. Closing resets every error and mandatory mark.
''' </summary>
Public Class FrmSaveFerie

#Region "Form Current"

    Private Sub FrmSaveFerie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any Tag other than "EDIT" counts as add mode, so code and year can only be typed in when
        ' adding.
        If CmdSave.Tag = "EDIT" Then
            TxtCodeFerie.Enabled = False
            TxtYear.Enabled = False

        Else 'Add
            TxtCodeFerie.Enabled = True
            TxtYear.Enabled = True
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Trimming makes input that is only spaces count as empty in the checks below.
        Dim CodeFerie As String = Trim(TxtCodeFerie.Text)
        Dim Year As String = Trim(TxtYear.Text)
        Dim Ferie As String = Trim(TxtJour.Text)

        ' The checks stop at the first missing field. For example, with both code and year empty,
        ' only the code is flagged and focused.
        If CodeFerie = String.Empty Then
            ' The mandatory picture is hidden while the error icon is set. The matching
            ' TextChanged handler shows it again once text is typed.
            PicMandatoryField1.Hide()
            ErrorProvider1.SetError(TxtCodeFerie, "Ajouter le code jour")
            TxtCodeFerie.Focus()
            Exit Sub
        End If

        If Year = String.Empty Then
            PicMandatoryField2.Hide()
            ErrorProvider1.SetError(TxtYear, "Ajouter l'année")
            TxtYear.Focus()
            Exit Sub
        End If

        If Ferie = String.Empty Then
            PicMandatoryField3.Hide()
            ErrorProvider1.SetError(TxtJour, "Ajouter le jour férié")
            TxtJour.Focus()
            Exit Sub
        End If

        ' The form stays open after saving. Action_Save is called without arguments, so nothing
        ' from these fields is passed in the call.
        If MsgBox("Êtes-vous sûr que vous voulez enregistrer le jour férié ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Jours Fériés") = MsgBoxResult.Yes Then
            FrmFerie.Action_Save()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Close()
    End Sub

    Private Sub FrmSaveFerie_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This resets every mark so the next showing of the form starts without errors left over
        ' from this one.
        ErrorProvider1.Clear()
        PicMandatoryField1.Show()
        PicMandatoryField2.Show()
        PicMandatoryField3.Show()
    End Sub


    Private Sub FrmSaveFerie_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' In add mode, a code that is already filled sends focus to the year. In edit mode, code
        ' and year are disabled, so focus goes to the holiday text.
        If CmdSave.Tag = "ADD" Then
            If TxtCodeFerie.Text = Nothing Then
                TxtCodeFerie.Focus()
            Else
                TxtYear.Focus()
            End If
        Else
            TxtJour.Focus()
        End If

    End Sub


    Private Sub FrmSaveFerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Any exception here is swallowed, so activating or deactivating the form never shows
            ' an error.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub


#End Region

#Region "Private Sub  KeyPress Event - TextChanged Event"

    Private Sub TxtCodeFerie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodeFerie.KeyPress
        ' Ctrl+A arrives as character 1. The text is selected and the character is kept out of the
        ' box.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub


    Private Sub TxtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtYear.KeyPress
        Dim keycode As Short
        ' After a Ctrl+A selection, the digit filter below also rejects character 1, so Handled
        ' stays True.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        keycode = Asc(e.KeyChar)
        ' Only digits and Backspace get through. Together with MaxLength 4, the year is
        ' at most four digits.
        If InStr("0123456789" & vbBack, Chr(keycode)) = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region " Private Sub TextChanged Envent"

    Private Sub TxtCodeFerie_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodeFerie.TextChanged
        ' Emptying the field again does not bring the error back. That happens only on Save or on
        ' Enter.
        If TxtCodeFerie.Text <> vbNullString Then
            ' Only this field's error mark is removed. Other flagged fields keep theirs.
            ErrorProvider1.SetError(TxtCodeFerie, "")
            PicMandatoryField1.Show()
        End If
    End Sub


    Private Sub TxtYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtYear.TextChanged
        If TxtYear.Text <> vbNullString Then
            ErrorProvider1.SetError(TxtYear, "")
            PicMandatoryField2.Show()
        End If
    End Sub


#End Region

#Region "Private Sub KeyDown Event"
    'Code Ferie
    Private Sub TxtCodeFerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodeFerie.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves on only from a filled field. Otherwise it flags the field just as
                ' Save does.
                If TxtCodeFerie.Text <> vbNullString Then
                    TxtYear.Focus()
                Else
                    PicMandatoryField1.Hide()
                    ErrorProvider1.SetError(TxtCodeFerie, "Ajouter le code jour")
                    TxtCodeFerie.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtJour_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtJour.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtJour.Text <> vbNullString Then
                    DTP1.Focus()
                Else
                    PicMandatoryField3.Hide()
                    ErrorProvider1.SetError(TxtJour, "Ajouter le jour férié")
                    TxtJour.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtYear.Text <> vbNullString Then
                    TxtJour.Focus()
                Else
                    PicMandatoryField2.Hide()
                    ErrorProvider1.SetError(TxtYear, "Ajouter l'année")
                    TxtYear.Focus()
                End If
        End Select
    End Sub

    Private Sub DTP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Both event arguments are Nothing because CmdSave_Click never reads them.
                CmdSave_Click(Nothing, Nothing)
        End Select
    End Sub
#End Region

    Private Sub TxtJour_TextChanged(sender As Object, e As EventArgs) Handles TxtJour.TextChanged
        ' As with the other fields, only non-empty text clears the error and shows the mandatory
        ' picture again.
        If TxtJour.Text <> vbNullString Then
            ErrorProvider1.SetError(TxtJour, "")
            PicMandatoryField3.Show()
        End If
    End Sub
End Class
