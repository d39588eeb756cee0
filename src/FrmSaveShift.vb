''' <summary>
''' A dialog for entering or editing a work shift: a code, a name, twelve HH:mm time pickers, three
''' numeric tolerance boxes and a double-session checkbox. Pressing Enter moves focus from field to
''' field. The chain branches on the checkbox and ends by calling the same save routine as the Save
''' button. Saving checks that the code and name are filled in and puts "0" in any empty tolerance.
''' After a Yes confirmation it hands off to FrmShift.Action_Save. Validation state is shared by
''' ErrorProvider1 and the two PicMandatoryField markers: a marker is hidden while its field shows
''' an error, and shown again once the field gets text or the form closes.
''' </summary>
Public Class FrmSaveShift

    ''' <summary>
    ''' Load therefore runs twice, here and again on the real Load event. Every step in it only
    ''' assigns fixed values, so the second run repeats the first and also refreshes the enabled
    ''' states from the current Tag and checkbox.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' FrmShift sets the pickers' Text ("00:00", "08:00") before the first Load; Mono parses that Text
        ' with the picker's own format, so the HH:mm format is set from the start.
        FrmSaveShift_Load(Me, EventArgs.Empty)
    End Sub

    Private Sub FrmSaveShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "HH" is the 24-hour hour, so "08:00" and "20:00" stay distinct, and "mm" is minutes.
        Dim myDateCustomFormat As String = "HH:mm"

        ' Every picker gets the same three settings: a custom format, the HH:mm pattern, and
        ' ShowUpDown so the value changes with spin buttons rather than a calendar drop-down.
        With TxtEnt1
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        With TxtEnt2
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        With TxtSrt1
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        With TxtSrt2
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        'Horaire entree 1
        With TxtDebEnt1
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True

        End With

        With TxtFinEnt1
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        'Horaire sortie 1
        With TxtDebSrt1
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        With TxtFinSrt1
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        'Horaire entree 2
        With TxtDebEnt2
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        With TxtFinEnt2
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        'Horaire sortie 2
        With TxtDebSrt2
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        With TxtFinSrt2
            .Format = DateTimePickerFormat.Custom
            .CustomFormat = myDateCustomFormat
            .ShowUpDown = True
        End With

        ' In edit mode the code field is locked so the existing shift's key cannot be changed. A
        ' Tag of Nothing compares unequal to "EDIT", so a new shift keeps the field enabled.
        If CmdSave.Tag = "EDIT" Then TxtCodeShift.Enabled = False Else TxtCodeShift.Enabled = True
        ' Repeats the CheckedChanged logic so the second-session pickers match the checkbox when
        ' the form loads. The second session is the Ent2/Srt1 pair; the single session uses
        ' Ent1/Srt2.
        If DoubleSeanceCheckBox.Checked Then
            TxtEnt2.Enabled = True
            TxtSrt1.Enabled = True
            TxtDebEnt2.Enabled = True
            TxtFinEnt2.Enabled = True
            TxtDebSrt1.Enabled = True
            TxtFinSrt1.Enabled = True
        Else
            TxtEnt2.Enabled = False
            TxtSrt1.Enabled = False
            TxtDebEnt2.Enabled = False
            TxtFinEnt2.Enabled = False
            TxtDebSrt1.Enabled = False
            TxtFinSrt1.Enabled = False
        End If

    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Both values are trimmed before the check, so a field holding only spaces counts as empty
        ' here, even though the Enter-key checks accept it.
        Dim strCodeShift As String = Trim(TxtCodeShift.Text)
        Dim strShift As String = Trim(TxtShift.Text)

        ' Only the first missing field is reported: its marker is hidden, its error icon set and
        ' focus moved there before leaving. A missing name is only flagged on a later click.
        If strCodeShift = String.Empty Then
            PicMandatoryField1.Hide()
            ErrorProvider1.SetError(TxtCodeShift, "Ajouter le code shift")
            TxtCodeShift.Focus()
            Exit Sub
        End If
        If strShift = String.Empty Then
            PicMandatoryField2.Hide()
            ErrorProvider1.SetError(TxtShift, "Ajouter le shift de travail")
            TxtShift.Focus()
            Exit Sub
        End If
        ' Only a strictly empty tolerance is defaulted, which gives the save routine "0" rather
        ' than an empty string.
        If TxtTolRetard.Text = "" Then TxtTolRetard.Text = "0"
        If TxtTolPause.Text = "" Then TxtTolPause.Text = "0"
        If TxtTolSortie.Text = "" Then TxtTolSortie.Text = "0"

        ' Nothing is saved and the form stays open unless the user answers Yes. The dialog itself
        ' does not close after the call.
        If MsgBox("Êtes-vous sûr que vous voulez enregistrer le shift de travail ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Shifts de Travail") = MsgBoxResult.Yes Then
            FrmShift.Action_Save()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Undoes what validation changes: it clears every error icon and shows both mandatory markers
    ''' again.
    ''' </summary>
    Private Sub FrmSaveShift_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ErrorProvider1.Clear()
        PicMandatoryField1.Show()
        PicMandatoryField2.Show()
    End Sub

    Private Sub FrmSaveShift_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TxtCodeShift.Focus()
    End Sub

    ''' <summary>
    ''' A form-level KeyDown only receives keys typed in its child controls when KeyPreview is on.
    ''' In that case Escape closes the form from any field.
    ''' </summary>
    Private Sub FrmSaveShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl+A arrives as KeyChar 1. The handler selects the whole text and marks the key handled so
    ''' the control inserts nothing.
    ''' </summary>
    Private Sub TxtCodeShift_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodeShift.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtShift_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtShift.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCodeShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodeShift.TextChanged
        ' For a String, "<> Nothing" means not empty, so clearing the box leaves the error as it
        ' is. Only this field's error is removed; the other field keeps its own.
        If TxtCodeShift.Text <> Nothing Then
            ErrorProvider1.SetError(TxtCodeShift, "")
            PicMandatoryField1.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the code field, applied to the shift name and its own marker.
    ''' </summary>
    Private Sub TxtShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtShift.TextChanged
        If TxtShift.Text <> Nothing Then
            ErrorProvider1.SetError(TxtShift, "")
            PicMandatoryField2.Show()
        End If
    End Sub

    ''' <summary>
    ''' This check uses the raw text, so "  " moves on to the name. The trimmed check in
    ''' CmdSave_Click still rejects it.
    ''' </summary>
    Private Sub TxtCodeShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodeShift.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtCodeShift.Text <> Nothing Then
                    TxtShift.Focus()
                Else
                    PicMandatoryField1.Hide()
                    ErrorProvider1.SetError(TxtCodeShift, "Ajouter le code shift")
                    TxtCodeShift.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter on a non-empty name moves to the first entry time. An empty name gets the same marker
    ''' and error treatment as in CmdSave_Click.
    ''' </summary>
    Private Sub TxtShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtShift.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtShift.Text <> Nothing Then
                    TxtEnt1.Focus()
                Else
                    PicMandatoryField2.Hide()
                    ErrorProvider1.SetError(TxtShift, "Ajouter le shift de travail")
                    TxtShift.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter order for a single session: Ent1, Srt2, the three tolerances, DebEnt1, FinEnt1,
    ''' DebSrt2, FinSrt2, then save. With the checkbox ticked, Ent2 and Srt1 come between Srt2 and
    ''' the tolerances. DebEnt2, FinEnt2, DebSrt1 and FinSrt1 then replace the save at the end.
    ''' </summary>
    Private Sub TxtEnt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEnt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSrt2.Focus()
        End Select
    End Sub

    Private Sub TxtSrt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSrt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTolRetard.Focus()
        End Select
    End Sub

    Private Sub TxtTolRetard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTolRetard.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTolPause.Focus()
        End Select
    End Sub

    Private Sub TxtTolPause_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTolPause.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTolSortie.Focus()
        End Select
    End Sub

    Private Sub TxtTolSortie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTolSortie.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDebEnt1.Focus()
        End Select
    End Sub

    'Tolérance du retard
    Private Sub TxtTolRetard_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTolRetard.KeyPress
        Dim keyASC As Int16

        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If

        ' This runs even after Ctrl+A. Character 1 is not in the allowed list, so Handled stays
        ' True. Only digits and backspace reach the box.
        keyASC = Asc(e.KeyChar)
        ' InStr returns 0 when the character is not in the list. For example, "7" is found at
        ' position 8 and is typed normally, while "-" or "." returns 0 and is dropped.
        If InStr("0123456789" & vbBack, Chr(keyASC)) = 0 Then e.Handled = True
    End Sub

    'Tolérance de la pause
    Private Sub TxtTolPause_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTolPause.KeyPress
        ' Same Ctrl+A handling and digit-only filter as the late-arrival tolerance.
        Dim keyASC As Int16

        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If

        keyASC = Asc(e.KeyChar)
        If InStr("0123456789" & vbBack, Chr(keyASC)) = 0 Then e.Handled = True
    End Sub

    'Tolérance de la sortie
    Private Sub TxtTolSortie_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTolSortie.KeyPress
        ' Same Ctrl+A handling and digit-only filter as the late-arrival tolerance.
        Dim keyASC As Int16

        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If

        keyASC = Asc(e.KeyChar)
        If InStr("0123456789" & vbBack, Chr(keyASC)) = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs each time the form gains or loses focus. Any exception from SaveMemory is discarded so
    ''' it cannot interrupt switching windows.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate, MyBase.Activated
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles only TxtDebEnt1. TxtDebEnt2 has its own handler further down.
    ''' </summary>
    Private Sub TxtDebEnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDebEnt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtFinEnt1.Focus()
        End Select
    End Sub

    Private Sub TxtFinEnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFinEnt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDebSrt2.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Handles only TxtDebSrt1, which is in the second session, so it is reached only when the
    ''' checkbox is ticked.
    ''' </summary>
    Private Sub TxtDebSrt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDebSrt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtFinSrt1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' In the double-session order this is the last field. Enter runs the full save path, and
    ''' passing Nothing is harmless because the handler ignores sender and e.
    ''' </summary>
    Private Sub TxtFinSrt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFinSrt1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                CmdSave_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Disabling a picker only blocks input; any time it already holds stays in place.
    ''' </summary>
    Private Sub DoubleSeanceCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DoubleSeanceCheckBox.CheckedChanged
        If DoubleSeanceCheckBox.Checked Then
            TxtEnt2.Enabled = True
            TxtSrt1.Enabled = True
            TxtDebEnt2.Enabled = True
            TxtFinEnt2.Enabled = True
            TxtDebSrt1.Enabled = True
            TxtFinSrt1.Enabled = True
        Else
            TxtEnt2.Enabled = False
            TxtSrt1.Enabled = False
            TxtDebEnt2.Enabled = False
            TxtFinEnt2.Enabled = False
            TxtDebSrt1.Enabled = False
            TxtFinSrt1.Enabled = False
        End If
    End Sub

    Private Sub TxtEnt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEnt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSrt1.Focus()
        End Select
    End Sub

    Private Sub TxtDebSrt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDebSrt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtFinSrt2.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' This is the end of the single-session sequence. With the checkbox ticked, focus goes on to
    ''' the second session's ranges; otherwise Enter saves directly.
    ''' </summary>
    Private Sub TxtFinSrt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFinSrt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

                If DoubleSeanceCheckBox.Checked Then
                    TxtDebEnt2.Focus()
                    Exit Sub
                Else
                    CmdSave_Click(Nothing, Nothing)
                End If

        End Select
    End Sub

    Private Sub TxtDebEnt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDebEnt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtFinEnt2.Focus()
        End Select
    End Sub

    Private Sub TxtFinEnt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFinEnt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDebSrt1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter on the single-session exit time moves to the second session's entry time when the
    ''' checkbox is ticked. Otherwise it skips straight to the tolerances.
    ''' </summary>
    Private Sub TxtSrt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSrt2.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

                If DoubleSeanceCheckBox.Checked Then
                    TxtEnt2.Focus()
                    Exit Sub
                Else
                    TxtTolRetard.Focus()
                End If

        End Select
    End Sub

End Class
