' Dialog for entering a privilege code and its label, which checks both before handing the save to
' FrmPrivilege.Action_Save. The string in CmdSave.Tag selects the mode: "EDIT" locks the code box,
' and "ADD" puts the cursor in it when the form is first shown. An empty field is flagged by
' hiding its mandatory marker picture and setting an ErrorProvider message. Typing into either
' box, or closing the form, clears all errors and shows both markers again. Enter moves from the
' code box to the label box, and from the label box it takes the same save path as the button.
Option Explicit On

Public Class FrmSavePrivilege

    Private Sub FrmSavePrivilege_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checked on Load, before the form is displayed; any Tag other than "EDIT" leaves the code
        ' box editable.
        If CmdSave.Tag = "EDIT" Then
            TxtCodePrivilege.Enabled = False
        Else
            TxtCodePrivilege.Enabled = True
        End If
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Both values are trimmed, so input of only spaces counts as empty here, although the
        ' Enter handlers below test the untrimmed text.
        Dim CodePrivilege As String = Trim(TxtCodePrivilege.Text)
        Dim Privilege As String = Trim(TxtPrivilege.Text)

        ' The code is checked first and only one error is shown at a time, so when both boxes are
        ' empty only the code is reported.
        If CodePrivilege = String.Empty Then
            Me.PicMandatoryField1.Hide()
            Me.ErrorProvider1.SetError(TxtCodePrivilege, "Ajouter le code privilège")
            TxtCodePrivilege.Focus()
            Exit Sub
        ElseIf Privilege = String.Empty Then
            Me.PicMandatoryField2.Hide()
            Me.ErrorProvider1.SetError(TxtPrivilege, "Ajouter le privilège")
            TxtPrivilege.Focus()
            Exit Sub
        End If

        Dim Result As Integer
        Result = MsgBox("Êtes-vous sûr que vous voulez enregistrer le privilège ?", vbYesNo + vbQuestion, "Privilèges")

        ' On No nothing changes and the form stays open; on Yes, the save itself and any closing
        ' are left to Action_Save.
        If Result = vbYes Then
            FrmPrivilege.Action_Save()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmSavePrivilege_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resets the validation state so that the next showing of this form starts without
        ' leftover error icons or hidden markers.
        Me.ErrorProvider1.Clear()
        Me.PicMandatoryField1.Show()
        Me.PicMandatoryField2.Show()
    End Sub

    Private Sub FrmSavePrivilege_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Runs after Load and display, when focus can be set; edit mode starts on the label box
        ' because the code box is disabled.
        If CmdSave.Tag = "ADD" Then
            TxtCodePrivilege.Focus()
        Else
            TxtPrivilege.Focus()
        End If
    End Sub

    Private Sub FrmSavePrivilege_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Called on both activation and deactivation; any exception it raises is discarded.
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtCodePrivilege_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodePrivilege.KeyPress
        ' Character 1 is what KeyPress receives for Ctrl+A, so selecting all and marking the key
        ' handled gives the box a select-all shortcut.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub
    Private Sub TxtPrivilege_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPrivilege.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCodePrivilege_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodePrivilege.TextChanged
        ' Comparing Text to Nothing tests for a non-empty string; the clear removes the errors on
        ' both fields, not only this one.
        If TxtCodePrivilege.Text <> Nothing Then
            Me.ErrorProvider1.Clear()
            Me.PicMandatoryField1.Show()
            Me.PicMandatoryField2.Show()
        End If
    End Sub

    Private Sub TxtPrivilege_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrivilege.TextChanged
        If TxtPrivilege.Text <> Nothing Then
            Me.ErrorProvider1.Clear()
            Me.PicMandatoryField1.Show()
            Me.PicMandatoryField2.Show()
        End If
    End Sub

    Private Sub TxtCodePrivilege_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodePrivilege.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Enter
                ' This check is untrimmed, so a code made only of spaces passes here but is then
                ' rejected by CmdSave_Click.
                If TxtCodePrivilege.Text <> Nothing Then
                    TxtPrivilege.Focus()
                Else
                    Me.PicMandatoryField1.Hide()
                    Me.ErrorProvider1.SetError(TxtCodePrivilege, "Ajouter le code privilège")
                    TxtCodePrivilege.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtPrivilege_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrivilege.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Enter
                If TxtPrivilege.Text <> Nothing Then
                    ' Passes Nothing for sender and args, which CmdSave_Click does not use, so it
                    ' behaves like a button click, including the confirmation prompt.
                    Call CmdSave_Click(Nothing, Nothing)
                Else
                    Me.PicMandatoryField2.Hide()
                    Me.ErrorProvider1.SetError(TxtPrivilege, "Ajouter le privilège")
                    TxtPrivilege.Focus()
                End If
        End Select
    End Sub
End Class
