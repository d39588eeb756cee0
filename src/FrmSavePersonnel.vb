''' <summary>
''' Collects one personnel record for adding or editing. CmdSave.Tag holds the mode ("ADD" or
''' "EDIT"), and each combo's or button's Tag holds the database code behind the label it shows. On
''' load, the department, shift and privilege lists are read through the shared mycommand, sqlcon
''' and SQLread objects. For an edit, the fields are filled either from the selected row of
''' FrmPersInfos.lvPersInfos or from the selected cells of FrmPersonnel.V_PERSDEPDataGridView.
''' Change handlers keep each Tag in step with its label and clear error marks. Saving either writes
''' the values back into the list view row or hands off to FrmPersonnel.Action_Save, depending on
''' which caller form is visible.
''' </summary>
Public Class FrmSavePersonnel

    Private Sub FrmSavePersonnel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Loads the company table into the typed dataset. The department, shift and privilege
        ' combo lists below are filled by hand through mycommand instead.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        ' When editing from the FrmPersonnel grid, the company code (cell 0) and label (cell 1)
        ' must be in place before the department query below, because that query filters on
        ' CmbCompany.Tag.
        If FrmPersonnel.Visible = True Then
            If CmdSave.Tag = "EDIT" Then
                CmbCompany.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(0).Value
                CmbCompany.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(1).Value
            End If
        End If

        Me.TblPrivilegesTableAdapter.Fill(Me.EnrollPntDataSet.TblPrivileges)
        ' Department labels are limited to the current company code. In ADD mode this method has
        ' not set CmbCompany.Tag, so whatever code it already holds is used. Any exception is
        ' caught and ignored, leaving the list as it was.
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select lib_dep from TblDepartements where cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
            End With
            SQLread = mycommand.ExecuteReader()
            ' Clearing right after execution matters because the same command object is reused
            ' just below for queries that add no parameters of their own.
            mycommand.Parameters.Clear()
            CmbDepartement.Items.Clear()
            Do While SQLread.Read
                CmbDepartement.Items.Add(SQLread.Item(0).ToString)
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try
        ' Shift and privilege lists are not filtered by company; every row of each table is
        ' listed.
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select LIB_SHIFT from TblShift"

            End With
            SQLread = mycommand.ExecuteReader()
            CmbShift.Items.Clear()
            Do While SQLread.Read
                CmbShift.Items.Add(SQLread.Item(0).ToString)
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select lib_prv from TblPrivileges"

            End With
            SQLread = mycommand.ExecuteReader()
            CmbPrivilege.Items.Clear()
            Do While SQLread.Read
                CmbPrivilege.Items.Add(SQLread.Item(0).ToString)
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try

        ' The save button's icon and caption depend only on which caller is open: validating back
        ' into FrmPersInfos, or saving through FrmPersonnel.
        If FrmPersInfos.Visible = True Then
            CmdSave.Icon = My.Resources.valider64
            CmdSave.ControlText = "Valider"
        Else
            CmdSave.Icon = My.Resources.save64
            CmdSave.ControlText = "Enregistrer"
        End If
        ' Three ways to prepare the fields: edit from FrmPersInfos, edit from the FrmPersonnel
        ' grid, or a blank add.
        If CmdSave.Tag = "EDIT" Then
            If FrmPersInfos.Visible = True Then
                CmbCompany.Enabled = True
                TxtMatPers.Enabled = True
                ' Blanking first means a code that is empty or has no matching row leaves the
                ' field empty rather than showing an old label. A row must be selected in
                ' lvPersInfos, since SelectedIndices(0) throws when nothing is selected.
                CmbDepartement.Text = Nothing
                BtnService.Text = Nothing
                CmbShift.Text = Nothing
                ' Subitem 7 holds the department code, and the matching label is shown; if several
                ' rows match, the last one read wins. Setting CmbDepartement.Text raises its
                ' TextChanged handler, which clears BtnService, so the department has to be
                ' resolved before the service below.
                If FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(7).Text <> Nothing Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "select lib_dep from TblDepartements where cod_dep=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(7).Text)
                    End With
                    SQLread = mycommand.ExecuteReader()
                    mycommand.Parameters.Clear()
                    Do While SQLread.Read
                        CmbDepartement.Text = SQLread.Item(0).ToString
                    Loop
                    SQLread.Close()
                End If
                ' Subitem 8 holds the service code. Its label goes into the button text and the
                ' code into BtnService.Tag. Both are set inside the loop, so a code with no
                ' matching row leaves them as they were.
                If FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(8).Text <> Nothing Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "select lib_srv from TblServices where cod_srv=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(8).Text)
                    End With
                    SQLread = mycommand.ExecuteReader()
                    mycommand.Parameters.Clear()
                    Do While SQLread.Read
                        BtnService.Text = SQLread.Item(0).ToString
                        BtnService.Tag = FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(8).Text
                    Loop
                    SQLread.Close()
                End If
                ' Subitem 9 holds the shift code. Setting CmbShift.Text runs CmbShift_TextChanged,
                ' which looks the code up again from the selected item.
                If FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(9).Text <> Nothing Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "select LIB_SHIFT from TblShift where COD_SHIFT=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(9).Text)
                    End With
                    SQLread = mycommand.ExecuteReader()
                    mycommand.Parameters.Clear()
                    Do While SQLread.Read
                        CmbShift.Text = SQLread.Item(0).ToString
                    Loop
                    SQLread.Close()
                End If
                ' The privilege code is copied straight from subitem 11 before the label lookup,
                ' so the Tag holds the code even when no privilege row matches it.
                CmbPrivilege.Tag = FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(11).Text
                If FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(11).Text <> Nothing Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "select lib_prv from TblPrivileges where cod_prv=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(11).Text)
                    End With
                    SQLread = mycommand.ExecuteReader()
                    mycommand.Parameters.Clear()
                    Do While SQLread.Read
                        CmbPrivilege.Text = SQLread.Item(0).ToString
                    Loop
                    SQLread.Close()
                End If
            Else
                ' Editing from the grid locks company and matricule. Cells are read by fixed
                ' position in SelectedCells: 0 is the company code, 8/9 the department code/label,
                ' 10/11 the service code/label, 12/13 the shift code/label and 15/16 the privilege
                ' code/label. A different column layout or selection would feed the wrong values.
                CmbCompany.Enabled = False
                TxtMatPers.Enabled = False
                BtnService.Enabled = True
                CmbCompany.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(0).Value.ToString
                CmbDepartement.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(8).Value
                CmbShift.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(12).Value
                CmbPrivilege.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(15).Value
                ' The department text is set after its Tag and before the service.
                ' CmbDepartement's change handlers clear BtnService and may overwrite
                ' CmbDepartement.Tag with a lookup result, so assigning the service afterwards
                ' keeps the grid's values.
                CmbDepartement.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(9).Value.ToString
                BtnService.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(10).Value
                BtnService.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(11).Value.ToString
                CmbShift.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(13).Value
                CmbPrivilege.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(16).Value
            End If
        Else
            ' In add mode the fields start empty, and CmbRepos and CmbPrivilege default to their
            ' first item. SelectedIndex 0 throws if either combo has no items.
            CmbCompany.Enabled = True
            TxtMatPers.Enabled = True
            CmbDepartement.Text = Nothing
            BtnService.Text = Nothing
            CmbShift.Text = Nothing
            CmbRepos.SelectedIndex = 0
            CmbPrivilege.SelectedIndex = 0
        End If

    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Every value is trimmed, so a field holding only spaces counts as empty in the checks
        ' below.
        Dim company As String = Trim(CmbCompany.Text)
        Dim mat_pers As String = Trim(TxtMatPers.Text)
        Dim nom_pers As String = Trim(TxtNomPers.Text)
        Dim sex As String = Trim(CmbSex.Text)
        Dim departement As String = Trim(CmbDepartement.Text)
        Dim service As String = Trim(BtnService.Text)
        Dim shift As String = Trim(CmbShift.Text)
        Dim reposj As String = Trim(CmbRepos.Text)
        Dim privilege As String = Trim(CmbPrivilege.Text)
        ' Checks run in a fixed order and stop at the first empty field: its PicMandatoryField
        ' picture is hidden, an ErrorProvider message is attached and focus moves to it. The
        ' TextChanged handlers of the first eight fields re-show the picture and clear the message
        ' once text is entered, and FormClosing resets all of them.
        If company = String.Empty Then
            Me.PicMandatoryField1.Hide()
            ErrorProvider1.SetError(Me.CmbCompany, "Ajouter la société")
            CmbCompany.Focus()
            Exit Sub
        ElseIf mat_pers = String.Empty Then
            Me.PicMandatoryField2.Hide()
            ErrorProvider1.SetError(Me.TxtMatPers, "Ajouter le matricule personnel")
            TxtMatPers.Focus()
            Exit Sub
        ElseIf nom_pers = String.Empty Then
            Me.PicMandatoryField3.Hide()
            ErrorProvider1.SetError(Me.TxtNomPers, "Ajouter le nom personnel")
            TxtNomPers.Focus()
            Exit Sub
        ElseIf sex = String.Empty Then
            Me.PicMandatoryField4.Hide()
            ErrorProvider1.SetError(Me.CmbSex, "Ajouter le sexe")
            CmbSex.Focus()
            Exit Sub
        ElseIf departement = String.Empty Then
            Me.PicMandatoryField5.Hide()
            ErrorProvider1.SetError(Me.CmbDepartement, "Ajouter le département")
            CmbDepartement.Focus()
            Exit Sub
        ElseIf service = String.Empty Then
            Me.PicMandatoryField6.Hide()
            ErrorProvider1.SetError(Me.BtnService, "Ajouter le service")
            BtnService.Focus()
            Exit Sub
        ElseIf shift = String.Empty Then
            Me.PicMandatoryField7.Hide()
            ErrorProvider1.SetError(Me.CmbShift, "Ajouter le shift de travail")
            CmbShift.Focus()
            Exit Sub
        End If
        If reposj = String.Empty Then
            Me.PicMandatoryField8.Hide()
            ErrorProvider1.SetError(Me.CmbRepos, "Ajouter le jour de repos")
            CmbRepos.Focus()
            Exit Sub
        End If
        If privilege = String.Empty Then
            Me.PicMandatoryField9.Hide()
            ErrorProvider1.SetError(Me.CmbPrivilege, "Ajouter le privilège")
            CmbPrivilege.Focus()
            Exit Sub
        End If
        ' An empty card number is stored as "0", the same default that TxtNumCarte_LostFocus
        ' applies.
        If TxtNumCarte.Text = Nothing Then
            TxtNumCarte.Text = "0"
        End If
        ' When FrmPersInfos is open, the values go straight back into its selected list row, and
        ' the form closes without a database call or confirmation. Subitems 7, 8, 9 and 11 receive
        ' the Tag codes rather than the labels, which is why Load looks labels up from those same
        ' subitems.
        If FrmPersInfos.Visible = True Then
            FrmPersInfos.lvPersInfos.SelectedItems(0).Text = CmbCompany.Tag
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(1).Text = TxtMatPers.Text ' matric
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(2).Text = TxtEnrollID.Text
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(3).Text = TxtNomPers.Text
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(4).Text = CmbSex.Text ' sexe
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(5).Text = TxtCIN.Text ' CIN
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(6).Text = TxtNumCarte.Text ' numcarte
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(7).Text = CmbDepartement.Tag ' Dep
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(8).Text = BtnService.Tag ' Srv
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(9).Text = CmbShift.Tag ' shift
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(10).Text = CmbRepos.Text
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(11).Text = CmbPrivilege.Tag ' privilege
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(12).Text = TxtPassword.Text ' Password
            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(13).Text = CmbActivation.Text ' activation

            FrmPersInfos.lvPersInfos.Items(FrmPersInfos.lvPersInfos.SelectedIndices(0)).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            ' Exit Sub after Close keeps the FrmPersonnel save below from running for this caller.
            Me.Close()
            Exit Sub
        End If
        ' Otherwise the save is delegated to FrmPersonnel.Action_Save. Only EDIT mode asks for
        ' confirmation first, and answering No leaves the form open with its values.
        If CmdSave.Tag = "EDIT" Then


            If MsgBox("Êtes-vous sûr que vous voulez enregistrer le personnel ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Personnels") = MsgBoxResult.Yes Then
                FrmPersonnel.Action_Save()
            Else
                Exit Sub
            End If
        Else

            FrmPersonnel.Action_Save()

        End If

    End Sub
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears every ErrorProvider message and shows PicMandatoryField1 to 10 again, undoing
    ''' whatever the validation steps hid. This runs on every close: CmdCancel, Escape or the
    ''' FrmPersInfos save path.
    ''' </summary>
    Private Sub FrmSavePersonnel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ErrorProvider1.Clear()
        Me.PicMandatoryField1.Show()
        Me.PicMandatoryField2.Show()
        Me.PicMandatoryField3.Show()
        Me.PicMandatoryField4.Show()
        Me.PicMandatoryField5.Show()
        Me.PicMandatoryField6.Show()
        Me.PicMandatoryField7.Show()
        Me.PicMandatoryField8.Show()
        Me.PicMandatoryField9.Show()
        Me.PicMandatoryField10.Show()
    End Sub
    ''' <summary>
    ''' Typing or choosing a company removes the error mark set by CmdSave_Click or
    ''' CmbCompany_KeyDown; emptying the text does not re-add it.
    ''' </summary>
    Private Sub CmbCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.TextChanged
        If CmbCompany.Text <> Nothing Then
            ErrorProvider1.SetError(CmbCompany, "")
            Me.PicMandatoryField1.Show()
        End If

    End Sub
    ''' <summary>
    ''' Runs after Load, so its enablement choices override those made there. Focus goes to
    ''' TxtEnrollID when editing; in add mode it goes to the company combo only in multi-company
    ''' mode.
    ''' </summary>
    Private Sub FrmSavePersonnel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If CmdSave.Tag = "EDIT" Then
            TxtEnrollID.Focus()
        Else
            If My.Settings.multi_cmp_mode = False Then
                TxtMatPers.Focus()
            Else
                CmbCompany.Focus()
            End If
        End If
        ' The service button stays disabled until a department label is present, matching what the
        ' department change handlers do.
        If CmbDepartement.Text = Nothing Then
            BtnService.Enabled = False
        Else
            BtnService.Enabled = True
        End If
        ' With multi_cmp_mode off, the company can never be changed here. With it on, only ADD
        ' re-enables it, and EDIT keeps the state Load chose.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            If CmdSave.Tag = "ADD" Then
                CmbCompany.Enabled = True
            End If
        End If
    End Sub
    Private Sub FrmSavePersonnel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Enter advances only when a company is present. The Enter chain continues through TxtMatPers,
    ''' TxtEnrollID, TxtNomPers, CmbSex, TxtCIN, TxtNumCarte, CmbDepartement, BtnService (whose
    ''' click leads to CmbShift), CmbRepos, CmbPrivilege, TxtPassword and CmbActivation.
    ''' CmbActivation finally calls CmdSave_Click.
    ''' </summary>
    Private Sub CmbCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCompany.Text <> Nothing Then
                    TxtMatPers.Focus()
                Else
                    Me.PicMandatoryField1.Hide()
                    ErrorProvider1.SetError(Me.CmbCompany, "Ajouter la société")
                    CmbCompany.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Accepts only digits and backspace. Character code 1, produced by Ctrl+A, first selects all
    ''' the text. It is then suppressed like any character outside the allowed set, such as 'A' or
    ''' '-'.
    ''' </summary>
    Private Sub TxtMatPers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMatPers.KeyPress
        Dim valeur As Short
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        valeur = Asc(e.KeyChar)
        ' InStr returns 0 when the character is not in the allowed string. Chr(Keys.Back) is
        ' appended so deleting still works.
        If InStr("0123456789" & Chr(Keys.Back), Chr(valeur)) = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-backspace filter as TxtMatPers_KeyPress.
    ''' </summary>
    Private Sub TxtEnrollID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEnrollID.KeyPress
        Dim valeur As Short
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        valeur = Asc(e.KeyChar)
        If InStr("0123456789" & Chr(Keys.Back), Chr(valeur)) = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtMatPers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMatPers.TextChanged
        If TxtMatPers.Text <> Nothing Then
            ErrorProvider1.SetError(TxtMatPers, "")
            Me.PicMandatoryField2.Show()
        End If

    End Sub
    ''' <summary>
    ''' Enter on an empty matricule re-flags the field instead of moving on. Moving focus to
    ''' TxtEnrollID triggers TxtMatPers_LostFocus, which pads the value.
    ''' </summary>
    Private Sub TxtMatPers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMatPers.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtMatPers.Text <> Nothing Then
                    TxtEnrollID.Focus()
                Else
                    Me.PicMandatoryField2.Hide()
                    ErrorProvider1.SetError(Me.TxtMatPers, "Ajouter le matricule personnel")
                    TxtMatPers.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' TxtEnrollID is not among the required checks, so Enter always moves on.
    ''' </summary>
    Private Sub TxtEnrollID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEnrollID.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNomPers.Focus()
        End Select
    End Sub
    Private Sub CmbDepartement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbDepartement.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbDepartement.Text <> Nothing Then
                    BtnService.Focus()
                Else
                    Me.PicMandatoryField5.Hide()
                    ErrorProvider1.SetError(Me.CmbDepartement, "Ajouter le département")
                    CmbDepartement.Focus()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Any change to the department invalidates the chosen service, so the service code and label
    ''' are cleared, and the button is enabled only when a department label exists. The code is
    ''' looked up by SelectedItem, not Text, together with CmbCompany.Tag. When no row matches,
    ''' CmbDepartement.Tag keeps its previous value.
    ''' </summary>
    Private Sub CmbDepartement_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartement.TextChanged
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        If CmbDepartement.Text <> Nothing Then
            ErrorProvider1.SetError(CmbDepartement, "")
            Me.PicMandatoryField5.Show()
        End If
        If CmbDepartement.Text = Nothing Then
            BtnService.Enabled = False
        Else
            BtnService.Enabled = True
        End If
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select cod_dep from TblDepartements where lib_dep=?" & " and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.SelectedItem))
                .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                CmbDepartement.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Repeats the steps of CmbDepartement_TextChanged, then pre-fills a service. If the department
    ''' has no services, the button stays blank. Unlike the other lookups, a failure in the service
    ''' step is shown in a message box.
    ''' </summary>
    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        If CmbDepartement.Text <> Nothing Then
            ErrorProvider1.SetError(CmbDepartement, "")
            Me.PicMandatoryField5.Show()
        End If
        If CmbDepartement.Text = Nothing Then
            BtnService.Enabled = False
        Else
            BtnService.Enabled = True
        End If
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select cod_dep from TblDepartements where lib_dep=?" & " and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.SelectedItem))
                .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                CmbDepartement.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try
        ' Must run after the department-code lookup, because it filters on the CmbDepartement.Tag
        ' just set. TOP 1 without ORDER BY returns whichever matching service row the database
        ' yields first.
        Try
            BtnService.Tag = Nothing
            BtnService.Text = Nothing
            With mycommand
                .Connection = sqlcon
                .CommandText = "select TOP 1 cod_srv,lib_srv from TblServices where cod_dep =?" & " and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))
                .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                BtnService.Tag = SQLread.Item(0).ToString
                BtnService.Text = SQLread.Item(1).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' FrmAddService is shown modally. After it closes, a non-empty BtnService.Text moves focus to
    ''' the shift, and an empty one flags the service field.
    ''' </summary>
    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        FrmAddService.ShowDialog()
        If BtnService.Text <> Nothing Then
            CmbShift.Focus()
        Else
            Me.PicMandatoryField6.Hide()
            ErrorProvider1.SetError(Me.BtnService, "Ajouter le service")
            BtnService.Focus()
        End If
    End Sub
    Private Sub TxtNomPers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNomPers.TextChanged
        If TxtNomPers.Text <> Nothing Then
            ErrorProvider1.SetError(TxtNomPers, "")
            Me.PicMandatoryField3.Show()
        End If

    End Sub
    Private Sub CmbSex_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSex.TextChanged
        If CmbSex.Text <> Nothing Then
            ErrorProvider1.SetError(CmbSex, "")
            Me.PicMandatoryField4.Show()
        End If

    End Sub
    Private Sub BtnService_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.TextChanged
        If BtnService.Text <> Nothing Then
            ErrorProvider1.SetError(BtnService, "")
            Me.PicMandatoryField6.Show()
        End If

    End Sub
    Private Sub TxtNomPers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNomPers.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNomPers.Text <> Nothing Then
                    CmbSex.Focus()
                Else
                    Me.PicMandatoryField3.Hide()
                    ErrorProvider1.SetError(Me.TxtNomPers, "Ajouter le nom personnel")
                    TxtNomPers.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves on to TxtCIN, which, like TxtNumCarte, is not among the required checks.
    ''' </summary>
    Private Sub CmbSex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSex.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbSex.Text <> Nothing Then
                    TxtCIN.Focus()
                Else
                    Me.PicMandatoryField4.Hide()
                    ErrorProvider1.SetError(Me.CmbSex, "Ajouter le sexe")
                    CmbSex.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtCIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCIN.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNumCarte.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Leaving TxtNumCarte with Enter also triggers TxtNumCarte_LostFocus, which writes "0" into an
    ''' empty card number.
    ''' </summary>
    Private Sub TxtNumCarte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNumCarte.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                CmbDepartement.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Runs SaveMemory each time the form gains or loses activation; any exception from it is
    ''' caught and ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try

            SaveMemory() 'Call SaveMemory function
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Besides clearing the error mark, resolves COD_SHIFT into CmbShift.Tag from the selected
    ''' label, the same lookup CmbShift_SelectedIndexChanged does. CmdSave_Click and Init_Calendar
    ''' read the shift code from this Tag.
    ''' </summary>
    Private Sub CmbShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbShift.TextChanged
        If CmbShift.Text <> Nothing Then
            ErrorProvider1.SetError(CmbShift, "")
            Me.PicMandatoryField7.Show()
        End If

        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select COD_SHIFT from TblShift where LIB_SHIFT=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbShift.SelectedItem))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                CmbShift.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CmbShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbShift.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbShift.Text <> Nothing Then
                    CmbRepos.Focus()
                Else
                    Me.PicMandatoryField7.Hide()
                    ErrorProvider1.SetError(Me.CmbShift, "Ajouter le shift de travail")
                    CmbShift.Focus()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Empty card numbers become "0" when the box is left, the same default CmdSave_Click applies
    ''' before saving.
    ''' </summary>
    Private Sub TxtNumCarte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNumCarte.LostFocus
        If TxtNumCarte.Text = Nothing Then
            TxtNumCarte.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Same digit-only filter, so the CIN box accepts only digits and backspace.
    ''' </summary>
    Private Sub TxtCIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCIN.KeyPress
        Dim valeur As Short
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        valeur = Asc(e.KeyChar)
        If InStr("0123456789" & Chr(Keys.Back), Chr(valeur)) = 0 Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Same digit-only filter for the card number.
    ''' </summary>
    Private Sub TxtNumCarte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNumCarte.KeyPress
        Dim valeur As Short
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        valeur = Asc(e.KeyChar)
        If InStr("0123456789" & Chr(Keys.Back), Chr(valeur)) = 0 Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Left-pads a non-empty matricule with zeros to My.Settings.matricule_length; with a length of
    ''' 6, 42 becomes 000042. PadLeft never shortens, so longer entries stay as typed. An empty box
    ''' is left empty, so the required-field check still catches it.
    ''' </summary>
    Private Sub TxtMatPers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMatPers.LostFocus

        If TxtMatPers.Text <> Nothing Then
            TxtMatPers.Text = TxtMatPers.Text.PadLeft(My.Settings.matricule_length, "0")
        End If

    End Sub
    Private Sub CmbPrivilege_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrivilege.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbPrivilege.Text <> Nothing Then
                    TxtPassword.Focus()
                Else
                    Me.PicMandatoryField9.Hide()
                    ErrorProvider1.SetError(Me.CmbPrivilege, "Ajouter le privilège")
                    CmbPrivilege.Focus()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' The Enter guard tests CmbPrivilege rather than the password box, so an empty password still
    ''' advances whenever a privilege is chosen.
    ''' </summary>
    Private Sub TxtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbPrivilege.Text <> Nothing Then
                    CmbActivation.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter on a non-empty activation value saves directly. CmdSave_Click does not use its sender
    ''' or e, so passing Nothing is enough.
    ''' </summary>
    Private Sub CmbActivation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbActivation.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbActivation.Text <> Nothing Then
                    CmdSave_Click(Nothing, Nothing)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same digit-only filter, so the password can hold only digits.
    ''' </summary>
    Private Sub TxtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPassword.KeyPress
        Dim valeur As Short
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        valeur = Asc(e.KeyChar)
        If InStr("0123456789" & Chr(Keys.Back), Chr(valeur)) = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub CmbRepos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbRepos.TextChanged
        If CmbRepos.Text <> Nothing Then
            ErrorProvider1.SetError(CmbRepos, "")
            Me.PicMandatoryField8.Show()
        End If

    End Sub
    Private Sub CmbRepos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbRepos.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbRepos.Text <> Nothing Then
                    CmbPrivilege.Focus()
                Else
                    Me.PicMandatoryField8.Hide()
                    ErrorProvider1.SetError(Me.CmbRepos, "Ajouter le jour de repos")
                    CmbRepos.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes one TblCalendar row per day of the current year for this employee, in two passes.
    ''' First, a ListView is filled with company code, matricule, date, motif and shift code for
    ''' each day; then each row is inserted. It reads CmbCompany.Tag, TxtMatPers.Text, CmbRepos.Tag
    ''' and CmbShift.Tag, so those must hold the intended values when it is called.
    ''' </summary>
    Public Sub Init_Calendar()
        Cursor = Cursors.WaitCursor
        Dim lvCalendar As ListView
        ' The ListView is never added to the form; it only buffers rows between the two passes.
        lvCalendar = New ListView
        lvCalendar.Items.Clear()
        Dim DA As DateTime
        Dim DD As DateTime
        ' The first and last days of the current year.
        DD = New DateTime(Today.Year, 1, 1)
        DA = New DateTime(Today.Year, 12, 31)
        Dim it As System.Windows.Forms.ListViewItem
        Dim codjour As Integer
        Dim motif As String
        ' Runs from the first to the last day inclusive: 365 or 366 iterations depending on the
        ' year.
        Do Until DD > DA
            ' Subitem order per row is company code, matricule, date, motif and shift code; the
            ' insert pass reads them back by these positions.
            lvCalendar.Items.Add(CmbCompany.Tag) ' code société
            lvCalendar.Items(lvCalendar.Items.Count - 1).SubItems.Add(TxtMatPers.Text) 'matricule perso
            lvCalendar.Items(lvCalendar.Items.Count - 1).SubItems.Add(DD.Date)
            ' Every day starts as "PR". A match with CmbRepos.Tag turns it into "RH", and a hit in
            ' TblFeries then overrides either with "JF".
            motif = "PR"
            ' CmbRepos.Tag holds the combo's SelectedIndex, compared with DayOfWeek, where Sunday
            ' is 0 and Saturday 6. Index 0 therefore matches Sundays and index 3 Wednesdays.
            If DD.Date.DayOfWeek = CmbRepos.Tag Then
                motif = "RH"
            End If
            ' The day code is the four-digit year followed by the day-of-year padded to three
            ' digits. Day 5 gives the suffix 005 and day 300 gives 300, so every code has seven
            ' digits; CInt turns the joined string into an integer.
            codjour = CInt(DD.Date.Year & DD.Date.DayOfYear.ToString.PadLeft(3, "0"))
            With mycommand
                .Connection = sqlcon
                .CommandText = "select count('x') from TblFeries where cod_jour=" & codjour
            End With
            SQLread = mycommand.ExecuteReader()
            Do While SQLread.Read
                ' Any non-zero count marks the day "JF", whatever the weekly check decided.
                If CDbl(SQLread.Item(0).ToString) <> 0 Then
                    motif = "JF"
                End If
            Loop
            SQLread.Close()
            lvCalendar.Items(lvCalendar.Items.Count - 1).SubItems.Add(motif)
            lvCalendar.Items(lvCalendar.Items.Count - 1).SubItems.Add(CmbShift.Tag)
            DD = DD.AddDays(1)
        Loop
        ' Second pass: one INSERT per buffered row. The sixth value recomputes the seven-digit day
        ' code from the stored date, so it equals the codjour used above. A row whose insert fails
        ' is skipped, and the loop continues with the next day.
        For Each it In lvCalendar.Items
            ' Subitem 2 holds the date as text from the implicit conversion in the first pass.
            ' Assigning it to a Date parses it back with the same current culture.
            Dim dt As Date = it.SubItems(2).Text
            Try
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour)values(?,?,?,?,?,?)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", it.SubItems(0).Text)
                    .Parameters.AddWithValue("?", it.SubItems(1).Text)
                    .Parameters.AddWithValue("?", it.SubItems(2).Text)
                    .Parameters.AddWithValue("?", it.SubItems(3).Text)
                    .Parameters.AddWithValue("?", it.SubItems(4).Text)
                    .Parameters.AddWithValue("?", dt.Year & dt.DayOfYear.ToString.PadLeft(3, "0"))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

            Catch ex As Exception

            End Try
        Next
        ' The busy cursor is restored only after both passes finish.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Stores the index, not the label, because Init_Calendar compares this Tag with DayOfWeek.
    ''' </summary>
    Private Sub CmbRepos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbRepos.SelectedIndexChanged
        CmbRepos.Tag = CmbRepos.SelectedIndex
    End Sub
    ''' <summary>
    ''' Runs the same COD_SHIFT lookup as CmbShift_TextChanged. Either event leaves CmbShift.Tag
    ''' holding the selected label's code, and if nothing matches, the previous code is kept.
    ''' </summary>
    Private Sub CmbShift_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbShift.SelectedIndexChanged
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select COD_SHIFT from TblShift where LIB_SHIFT=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbShift.SelectedItem))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                CmbShift.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Resolves cod_prv for the selected privilege label into CmbPrivilege.Tag, which CmdSave_Click
    ''' copies into lvPersInfos subitem 11.
    ''' </summary>
    Private Sub CmbPrivilege_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrivilege.SelectedIndexChanged
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select cod_prv from TblPrivileges where lib_prv=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbPrivilege.SelectedItem))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                CmbPrivilege.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same lookup on text change. Unlike the other required fields' TextChanged handlers, it
    ''' leaves the privilege error mark and PicMandatoryField9 as they are; FormClosing resets them.
    ''' </summary>
    Private Sub CmbPrivilege_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrivilege.TextChanged
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select cod_prv from TblPrivileges where lib_prv=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(CmbPrivilege.SelectedItem))
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            Do While SQLread.Read
                CmbPrivilege.Tag = SQLread.Item(0).ToString
            Loop
            SQLread.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs whenever LblCodSoc's text changes. The service is cleared and disabled, and the
    ''' department list is reloaded for the company code in LblCodSoc.Text rather than
    ''' CmbCompany.Tag, which Load uses. In EDIT mode the department and service are then restored
    ''' from the selected FrmPersonnel grid row.
    ''' </summary>
    Private Sub LblCodSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        BtnService.Tag = ""
        BtnService.Text = ""
        BtnService.Enabled = False
        If FrmPersonnel.Visible = True Then
            If CmdSave.Tag = "EDIT" Then
                ' Company code and label come from grid cells 0 and 1 only when editing from a
                ' visible FrmPersonnel.
                CmbCompany.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(0).Value
                CmbCompany.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(1).Value
            End If
        End If


        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select lib_dep from TblDepartements where cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", LblCodSoc.Text)
            End With
            SQLread = mycommand.ExecuteReader()
            mycommand.Parameters.Clear()
            CmbDepartement.Items.Clear()
            Do While SQLread.Read
                CmbDepartement.Items.Add(SQLread.Item(0).ToString)
            Loop
            SQLread.Close()

        Catch ex As Exception

        End Try
        ' Assigning the department text raises CmbDepartement_TextChanged, which clears
        ' BtnService, so the service code and label from cells 10 and 11 are set after it. As in
        ' Load, cells are read by fixed position.
        If CmdSave.Tag = "EDIT" Then
            CmbDepartement.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(8).Value
            CmbDepartement.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(9).Value
            BtnService.Tag = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(10).Value
            BtnService.Text = FrmPersonnel.V_PERSDEPDataGridView.SelectedCells(11).Value.ToString
        End If
    End Sub
End Class
