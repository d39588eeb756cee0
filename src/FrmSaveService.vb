' Adds or edits a service: it validates the company, service code, service name and department,
' then asks for confirmation and leaves the actual save to FrmService.Action_Save. The mode comes
' from CmdSave.Tag, which must be set before the form loads. "EDIT" locks company and code and
' copies company and department from the cells selected in FrmService's grid; any other value is
' treated as adding. The department list is filled from TblDepartements for a company code, and
' selecting a department name stores its code in CmbDepartement.Tag. Every query reuses mycommand,
' sqlcon and SQLread, so each handler clears the parameters and closes the reader when it is done.
Imports System.Data.OleDb
Imports StaffManager.ClassCon
Imports Microsoft.WindowsAPICodePack.Dialogs
Public Class FrmSaveService
    Private Sub FrmSaveService_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '-------DONNEES CONCERNANT LES SOCIETES-------
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        ' In EDIT mode the company and service code cannot be changed; only the service name and
        ' department stay editable.
        If CmdSave.Tag = "EDIT" Then
            CmbCompany.Enabled = False
            TxtCodeService.Enabled = False
        Else
            CmbCompany.Enabled = True
            TxtCodeService.Enabled = True
            Me.CmbDepartement.SelectedIndex = -1
        End If
        If CmdSave.Tag = "EDIT" Then
            ' Cell 0 goes into Tag and is used as the cod_soc parameter below; cell 1 is the text
            ' shown.
            CmbCompany.Tag = FrmService.V_SERVDEPDataGridView.SelectedCells(0).Value
            CmbCompany.Text = FrmService.V_SERVDEPDataGridView.SelectedCells(1).Value
        End If
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select lib_dep from TblDepartements where cod_soc=?"
                .Parameters.Clear()
                ' Prefixing "" turns a Tag of Nothing, as when adding, into a String so the
                ' parameter can still be bound.
                .Parameters.AddWithValue("@cod_soc", "" & CmbCompany.Tag)
            End With
            SQLread = mycommand.ExecuteReader
            ' The list is emptied first so it only ever holds the departments of one company.
            Me.CmbDepartement.Items.Clear()
            Do While SQLread.Read
                Me.CmbDepartement.Items.Add(SQLread.Item(0).ToString)
            Loop
            ' The reader must be closed before mycommand is executed again on the same connection
            ' by another handler.
            SQLread.Close()
            mycommand.Parameters.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Services")
        End Try

        If CmdSave.Tag = "EDIT" Then
            ' This is set only after the list is refilled. Setting Text raises
            ' CmbDepartement_TextChanged, which may overwrite this Tag with the code it looks up.
            CmbDepartement.Tag = FrmService.V_SERVDEPDataGridView.SelectedCells(4).Value
            CmbDepartement.Text = FrmService.V_SERVDEPDataGridView.SelectedCells(5).Value
        End If
    End Sub

    Private Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        Dim company As String
        Dim code_service As String
        Dim service As String
        Dim departement As String
        ' These trimmed values are used only for the empty checks below; nothing is passed to
        ' Action_Save.
        company = Trim(CmbCompany.Text)
        code_service = Trim(TxtCodeService.Text)
        service = Trim(TxtService.Text)
        departement = Trim(CmbDepartement.Text)

        ' The checks run in form order and stop at the first empty field. For example, with a
        ' company but no code, only the code is flagged, and the service and department are not
        ' checked. The mandatory picture is hidden while the error icon is shown.
        If company = String.Empty Then
            PicMandatoryField1.Hide()
            ErrorProvider1.SetError(CmbCompany, "Ajouter la société")
            CmbCompany.Focus() : Exit Sub
        End If

        If code_service = String.Empty Then
            PicMandatoryField2.Hide()
            ErrorProvider1.SetError(TxtCodeService, "Ajouter le code service")
            TxtCodeService.Focus() : Exit Sub
        End If

        If service = String.Empty Then
            PicMandatoryField3.Hide()
            ErrorProvider1.SetError(TxtService, "Ajouter le service")
            TxtService.Focus() : Exit Sub
        End If

        If departement = String.Empty Then
            PicMandatoryField4.Hide()
            ErrorProvider1.SetError(CmbDepartement, "Ajouter le département")
            CmbDepartement.Focus() : Exit Sub
        End If

        If MsgBox("Êtes-vous sûr que vous voulez enregistrer le service ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Services") = MsgBoxResult.Yes Then
            ' The record is only written if the user answers Yes; No leaves the form open with its
            ' values.
            FrmService.Action_Save()
        Else
            Exit Sub
        End If

    End Sub
    Private Sub CmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmSaveService_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears every error icon and shows all four mandatory pictures again, undoing what the
        ' validation hid.
        ErrorProvider1.Clear()
        PicMandatoryField1.Show()
        PicMandatoryField2.Show()
        PicMandatoryField3.Show()
        PicMandatoryField4.Show()
    End Sub

    Private Sub CmbCompany_TextChanged(sender As Object, e As System.EventArgs) Handles CmbCompany.TextChanged
        ' In VB a String compared with Nothing is compared with the empty string, so this test
        ' means "not empty". Only this control's error is removed; other flagged fields keep theirs.
        If CmbCompany.Text <> Nothing Then ErrorProvider1.SetError(CmbCompany, "") : PicMandatoryField1.Show()
    End Sub

    Private Sub FrmSaveService_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' In EDIT mode focus skips the locked fields. When adding, the company box only gets focus
        ' if several companies are allowed.
        If CmdSave.Tag = "EDIT" Then
            TxtService.Focus()
        Else
            If Not My.Settings.multi_cmp_mode Then
                TxtCodeService.Focus()
            Else
                CmbCompany.Focus()
            End If
        End If

        ' In single-company mode the company box is always disabled. Otherwise it is enabled only
        ' for "ADD", and EDIT keeps the state set in Load.
        If Not My.Settings.multi_cmp_mode Then
            CmbCompany.Enabled = False
        Else : If CmdSave.Tag = "ADD" Then CmbCompany.Enabled = True
        End If


    End Sub

    Private Sub FrmSaveService_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyCode)
            ' A form's KeyDown only receives keys pressed in its controls when KeyPreview is on.
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub CmbCompany_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Enter
                ' If the field is filled, Enter moves to the service code. If it is empty, Enter
                ' flags it the same way CmdSave_Click does.
                If CmbCompany.Text <> Nothing Then TxtCodeService.Focus() : Exit Sub
                PicMandatoryField1.Hide()
                ErrorProvider1.SetError(CmbCompany, "Ajouter la société")
                CmbCompany.Focus()
                Exit Sub

        End Select
    End Sub

    Private Sub TxtCodeService_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodeService.KeyPress
        ' Character 1 is what Ctrl+A produces. The text is selected by hand, and marking the key
        ' handled stops the character from being processed further.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtService_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtService.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub TxtCodeService_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCodeService.TextChanged
        If TxtCodeService.Text <> Nothing Then ErrorProvider1.SetError(TxtCodeService, "") : PicMandatoryField2.Show()
    End Sub


    Private Sub TxtService_TextChanged(sender As Object, e As System.EventArgs) Handles TxtService.TextChanged
        If TxtService.Text <> Nothing Then ErrorProvider1.SetError(TxtService, "") : PicMandatoryField3.Show()
    End Sub

    Private Sub TxtCodeService_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCodeService.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Enter
                ' Same Enter rule as the company box: go on to the service name if filled,
                ' otherwise flag the code.
                If TxtCodeService.Text <> Nothing Then TxtService.Focus() : Exit Sub
                PicMandatoryField2.Hide()
                ErrorProvider1.SetError(TxtCodeService, "Ajouter le code service")
                TxtCodeService.Focus()
                Exit Sub

        End Select
    End Sub

    Private Sub TxtService_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtService.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Enter
                ' Same Enter rule: go on to the department if filled, otherwise flag the service
                ' name.
                If TxtService.Text <> Nothing Then CmbDepartement.Focus() : Exit Sub
                PicMandatoryField3.Hide()
                ErrorProvider1.SetError(TxtService, "Ajouter le service")
                TxtService.Focus()
                Exit Sub

        End Select
    End Sub

    Private Sub CmbDepartement_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbDepartement.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Enter
                ' Enter on a filled department runs the full save. The Nothing arguments are
                ' harmless because CmdSave_Click does not use sender or e.
                If CmbDepartement.Text <> Nothing Then CmdSave_Click(Nothing, Nothing) : Exit Sub
                PicMandatoryField4.Hide()
                ErrorProvider1.SetError(CmbDepartement, "Ajouter le département")
                CmbDepartement.Focus()
                Exit Sub
        End Select
    End Sub

    Private Sub CmbDepartement_TextChanged(sender As Object, e As System.EventArgs) Handles CmbDepartement.TextChanged
        ' Only this control's error is removed, once the text is not empty.
        If CmbDepartement.Text <> Nothing Then ErrorProvider1.SetError(CmbDepartement, "") : PicMandatoryField4.Show()
        Try
            With mycommand
                .Connection = sqlcon
                ' The lookup is by department name and company, so Tag ends up with the code of the last
                ' row returned.
                .CommandText = "select cod_dep from TblDepartements where lib_dep=? and cod_soc=?"
                .Parameters.Clear()
                ' The lookup uses SelectedItem, not the typed Text. Text that matches no selection
                ' looks up the previous selection, or "" if there is none.
                .Parameters.AddWithValue("@lib_dep", "" & CmbDepartement.SelectedItem)
                ' The company code here comes from LblCodSoc, not CmbCompany.Tag as in Load.
                .Parameters.AddWithValue("@cod_soc", LblCodSoc.Text)
            End With
            SQLread = mycommand.ExecuteReader
            Do While SQLread.Read
                CmbDepartement.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
            mycommand.Parameters.Clear()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Activated_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' SaveMemory runs each time the form gains or loses activation, and any exception is
            ' discarded.
            Call SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbDepartement_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select cod_dep from TblDepartements where lib_dep=? and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@lib_dep", "" & CmbDepartement.SelectedItem)
                .Parameters.AddWithValue("@cod_soc", LblCodSoc.Text)
            End With

            SQLread = mycommand.ExecuteReader
            Do While SQLread.Read
                ' Each returned row overwrites Tag, so several departments with the same name
                ' leave the code of the last row.
                Me.CmbDepartement.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
            mycommand.Parameters.Clear()
        Catch ex As Exception
            ' On a failed lookup Tag is reset so an earlier department's code is not kept, and the
            ' error is shown.
            Me.CmbDepartement.Tag = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Services")
        End Try
    End Sub

    Private Sub LblCodSoc_TextChanged(sender As Object, e As System.EventArgs) Handles LblCodSoc.TextChanged
        ' In EDIT mode the company is restored from the grid before the list is reloaded.
        If CmdSave.Tag = "EDIT" Then
            CmbCompany.Tag = FrmService.V_SERVDEPDataGridView.SelectedCells(0).Value
            CmbCompany.Text = FrmService.V_SERVDEPDataGridView.SelectedCells(1).Value
        End If
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select lib_dep from TblDepartements where cod_soc=?"
                .Parameters.Clear()
                ' The departments are reloaded for the code now in the label, whatever company the
                ' combo shows.
                .Parameters.AddWithValue("@cod_soc", LblCodSoc.Text)
            End With
            SQLread = mycommand.ExecuteReader
            ' If the query fails after this Clear, the list stays empty because the exception is
            ' swallowed.
            Me.CmbDepartement.Items.Clear()
            Do While SQLread.Read
                Me.CmbDepartement.Items.Add(SQLread.Item(0).ToString)
            Loop
            SQLread.Close()
            mycommand.Parameters.Clear()

        Catch ex As Exception
        End Try

        If CmdSave.Tag = "EDIT" Then
            ' In EDIT mode the grid's department is put back after the reload, in the same order
            ' as in Load.
            CmbDepartement.Tag = FrmService.V_SERVDEPDataGridView.SelectedCells(4).Value
            CmbDepartement.Text = FrmService.V_SERVDEPDataGridView.SelectedCells(5).Value
        End If
    End Sub

End Class
