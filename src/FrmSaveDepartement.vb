' Collects a company, department code and department name, then passes the save to
' FrmDepartement.Action_Save after validation and a Yes/No confirmation. CmdSave.Tag selects the
' mode: with "EDIT", company and code are locked to the row selected in FrmDepartement's grid;
' otherwise both stay editable unless My.Settings.multi_cmp_mode is off. Each field pairs a
' PicMandatoryField marker with an ErrorProvider1 error. A failed check hides the marker and shows
' the error, typing in the field reverses it, and closing restores all three. Enter moves from
' company to code to name and then to save, running the empty-field check at each step.
Imports System.Windows.Forms
Imports System.Data.OracleClient
Public Class FrmSaveDepartement

    Private Sub FrmSaveDepartement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The company table is filled before the EDIT lookup below runs.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        If CmdSave.Tag = "EDIT" Then
            ' The edited row's company (cell 0 of FrmDepartement's grid) is selected, which puts
            ' its code in the Tag that Action_Save reads.
            CmbCompany.SelectedIndex = TblSocieteBindingSource.Find("cod_soc", FrmDepartement.V_DEPDataGridView.SelectedCells(0).Value)
            CmbCompany.Enabled = False
            TxtCodeDepartement.Enabled = False
        Else
            CmbCompany.Enabled = True
            TxtCodeDepartement.Enabled = True
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim CP As String = Trim(CmbCompany.Text)
        Dim DP As String = Trim(TxtCodeDepartement.Text)
        Dim NP As String = Trim(TxtDepartement.Text)
        ' Fields are checked in the order company, code, name, and only the first empty one is
        ' flagged. Values are trimmed, so a field of only spaces counts as empty.
        If CP = String.Empty Then
            PicMandatoryField1.Hide()
            ErrorProvider1.SetError(CmbCompany, "Ajouter la société")
            CmbCompany.Focus()
        ElseIf DP = String.Empty Then
            PicMandatoryField2.Hide()
            ErrorProvider1.SetError(TxtCodeDepartement, "Ajouter le code département")
            TxtCodeDepartement.Focus()
        ElseIf NP = String.Empty Then
            PicMandatoryField3.Hide()
            ErrorProvider1.SetError(TxtDepartement, "Ajouter le département")
            TxtDepartement.Focus()
        ElseIf MsgBox("Êtes-vous sûr que vous voulez enregistrer le département ?", _
       MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Départements") = MsgBoxResult.Yes Then
            ' The form is not closed here and stays open after Action_Save returns.
            FrmDepartement.Action_Save()
        Else
            ' Answering No leaves the form and every field as they are.
            Exit Sub
        End If
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmSaveDepartement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resetting on close means a reopened form starts with no errors and all three markers
        ' visible.
        ErrorProvider1.Clear()
        PicMandatoryField1.Show()
        PicMandatoryField2.Show()
        PicMandatoryField3.Show()
    End Sub

    Private Sub CmbCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.TextChanged
        ' In VB an empty string equals Nothing, so clearing the field never removes an error.
        ' Only this control's error is removed; other flagged fields keep theirs.
        If CmbCompany.Text <> Nothing Then
            ErrorProvider1.SetError(CmbCompany, "")
            PicMandatoryField1.Show()
        End If
    End Sub

    Private Sub FrmSaveDepartement_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Focus goes to the first editable field. EDIT focuses the name box. ADD with
        ' multi_cmp_mode off focuses the code box. ADD with it on focuses the company box.
        If CmdSave.Tag = "EDIT" Then
            TxtDepartement.Focus()
        Else
            If My.Settings.multi_cmp_mode = False Then
                TxtCodeDepartement.Focus()
            Else
                CmbCompany.Focus()
            End If
        End If
        ' Shown runs after Load, so this overrides Load's Enabled value. With multi_cmp_mode off,
        ' the company box is disabled even when adding. In EDIT with it on, neither branch runs
        ' and Load's lock stands.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        ElseIf CmdSave.Tag = "ADD" Then
            CmbCompany.Enabled = True
        End If
    End Sub


    Private Sub FrmSaveDepartement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub CmbCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' This test is untrimmed, so a company of only spaces moves on here but is still
                ' rejected by the trimmed check in CmdSave_Click.
                If CmbCompany.Text <> Nothing Then
                    TxtCodeDepartement.Focus()
                Else
                    PicMandatoryField1.Hide()
                    ErrorProvider1.SetError(CmbCompany, "Ajouter la société")
                    CmbCompany.Focus()
                End If
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Any exception from this call is caught and ignored, so activating or deactivating
            ' the form never fails because of it.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtCodeDepartement_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodeDepartement.KeyPress
        ' : Ctrl+A
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            ' Marking the key handled keeps the control character from reaching the text box.
            e.Handled = True
        End If
    End Sub

    Private Sub TxtDepartement_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDepartement.KeyPress
        ' : Ctrl+A
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCodeDepartement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodeDepartement.TextChanged
        ' This mirrors the company handler: typing clears only this field's error, and emptying
        ' the field leaves an error in place.
        If TxtCodeDepartement.Text <> Nothing Then
            ErrorProvider1.SetError(TxtCodeDepartement, "")
            PicMandatoryField2.Show()
        End If
    End Sub

    Private Sub TxtDepartement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDepartement.TextChanged
        If TxtDepartement.Text <> Nothing Then
            ErrorProvider1.SetError(TxtDepartement, "")
            PicMandatoryField3.Show()
        End If
    End Sub

    Private Sub TxtCodeDepartement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodeDepartement.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtCodeDepartement.Text <> Nothing Then
                    TxtDepartement.Focus()
                Else
                    PicMandatoryField2.Hide()
                    ErrorProvider1.SetError(TxtCodeDepartement, "Ajouter le code département")
                    TxtCodeDepartement.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtDepartement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDepartement.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtDepartement.Text <> Nothing Then
                    ' CmdSave_Click does not use sender or e, so Nothing is passed. The full
                    ' validation and confirmation then run as for a button click.
                    CmdSave_Click(Nothing, Nothing)
                Else
                    PicMandatoryField3.Hide()
                    ErrorProvider1.SetError(TxtDepartement, "Ajouter le département")
                    TxtDepartement.Focus()
                End If
        End Select
    End Sub

End Class
