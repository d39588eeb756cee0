''' <summary>
''' Lets a user list a person's clock records for a company over a date range, filtered by record
''' source, and add, change or delete manual records through the FrmSaveManualPnt dialog.
''' BtnAdd_Click and BtnEdit_Click fill that dialog and set its CmdSave Tag to ADD or EDIT.
''' Action_Save reads the dialog's values and that Tag, writes to TblPointages through the shared
''' ClassCon command, and updates the grid. Each change to the company, person, dates or source
''' empties the visible grid and turns Edit and Delete off, so a new search is needed before rows
''' can be changed.
''' </summary>
Public Class FrmManualPnt

    Private Sub FrmManualPnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' Only active employees of the selected company are listed. Companies are filled and the
        ' combo put on the binding's company first, so that SelectedValue is set.
        Me.TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        ' Under Mono a bound combo has no SelectedValue after a Fill though a person is shown, so it
        ' is put on the binding's person, which Recherche and Ajouter read.
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position
        ' Index 3 is the entry BtnSearch treats as every source, so the first search has no source
        ' filter.
        Me.CmbMouchard.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Reads the date, time and enroll id from FrmSaveManualPnt and branches on its CmdSave Tag; a
    ''' Tag other than ADD or EDIT does nothing. Any exception is shown in a message box, and the
    ''' dialog stays open because Close comes only after a successful write.
    ''' </summary>
    Public Sub Action_Save()
        Try
            Dim D1 As Date = FrmSaveManualPnt.DTP1.Value
            Dim D2 As Date = FrmSaveManualPnt.TxtTime1.Value
            ' The day code is the year followed by the day of the year padded to three digits, so
            ' day 7 becomes 007 and day 45 becomes 045. The seven digits sort in date order, and
            ' BtnSearch builds its range bounds the same way.
            Dim I As Integer = D1.Year & D1.DayOfYear.ToString.PadLeft(3, "0")
            Select Case FrmSaveManualPnt.CmdSave.Tag
                Case "ADD"
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        ' The ? markers are filled by position, so the parameters below must be
                        ' added in column order; num_point is always '0' and mouchard is always
                        ' 'M' for a manual record.
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,'0',?,'M')"
                        ' The command object is shared, so parameters left over from an earlier
                        ' call are cleared first.
                        .Parameters.Clear()
                        ' Appending "" turns a Nothing SelectedValue into an empty string.
                        .Parameters.AddWithValue("@cod_soc", Me.CmbCompany.SelectedValue & "")
                        .Parameters.AddWithValue("@enroll_id", FrmSaveManualPnt.LblIDPers.Text)
                        .Parameters.AddWithValue("@jour", D1.ToShortDateString)
                        .Parameters.AddWithValue("@heure", D2.ToShortTimeString)
                        .Parameters.AddWithValue("@cod_jour", CStr(I))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Pointage ajouté avec succès", "Pointage Manuel", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    FrmSaveManualPnt.Close()

                Case "EDIT"
                    ' The selected cells are read by position: 3 is the day, 4 the time, 5 the day
                    ' code, 6 the source and 7 the record id. If the day code and time are both
                    ' unchanged, nothing is written.
                    If V_POINTAGEDataGridView.SelectedCells(5).Value = I AndAlso _
                                            V_POINTAGEDataGridView.SelectedCells(4).Value = D2 Then

                        MessageBox.Show("Pas de changement", "Pointage Manuel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        .CommandText = "Update TblPointages set jour=?,heure=?,cod_jour=?,mouchard='M' where id_pnt=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@jour", D1.ToShortDateString)
                        .Parameters.AddWithValue("@heure", D2.ToShortTimeString)
                        .Parameters.AddWithValue("@cod_jour", CStr(I))
                        .Parameters.AddWithValue("@id_pnt", CInt(V_POINTAGEDataGridView.SelectedCells(7).Value))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    ' The grid row is updated in place rather than refilled, so it keeps its
                    ' position and selection.
                    V_POINTAGEDataGridView.SelectedCells(3).Value = D1.ToShortDateString
                    V_POINTAGEDataGridView.SelectedCells(4).Value = D2.ToShortTimeString
                    V_POINTAGEDataGridView.SelectedCells(5).Value = I
                    V_POINTAGEDataGridView.SelectedCells(6).Value = "M"
                    MessageBox.Show("Pointage modifié avec succès", "Pointage Manuel", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    FrmSaveManualPnt.Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub


    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' Both pickers are cut down to their date part before the comparison, so the times they
        ' hold cannot make an equal start and end date fail.
        If CDate(DTP1.Value.ToShortDateString) > CDate(DTP2.Value.ToShortDateString) Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        ' The criteria controls are locked while the fill runs and unlocked afterwards.
        Me.Cursor = Cursors.WaitCursor
        Me.DTP1.Enabled = False
        Me.DTP2.Enabled = False
        Me.Pnl1.Enabled = False
        Dim D1 As Date = DTP1.Value
        Dim D2 As Date = DTP2.Value
        Dim DD1 As Integer = D1.Year & D1.DayOfYear.ToString.PadLeft(3, "0")
        Dim DD2 As Integer = D2.Year & D2.DayOfYear.ToString.PadLeft(3, "0")

        Dim mouchard As String = ""

        If Me.CmbMouchard.SelectedIndex = 0 Then
            mouchard = "A"
        ElseIf Me.CmbMouchard.SelectedIndex = 1 Then
            mouchard = "I"
        ElseIf Me.CmbMouchard.SelectedIndex = 2 Then
            mouchard = "M"
        End If

        If Me.CmbMouchard.SelectedIndex = 3 Then
            ' The company and source are applied as a binding filter over the filled rows. The
            ' query itself receives only the day-code range and the person.
            V_POINTAGEBindingSource.Filter = "cod_soc='" & Me.CmbCompany.SelectedValue & "'"
        Else
            V_POINTAGEBindingSource.Filter = "cod_soc='" & Me.CmbCompany.SelectedValue & "'" & " AND mouchard='" & mouchard & "'"
        End If
        Me.V_POINTAGETableAdapter.Fill(EnrollPntDataSet.V_POINTAGE, DD1, DD2, Me.CmbPersonnel.SelectedValue)
        Me.DTP1.Enabled = True
        Me.DTP2.Enabled = True
        Me.Pnl1.Enabled = True
        ' Edit and Delete work on the selected grid row, so they are enabled only when the search
        ' returned rows.
        If Me.V_POINTAGEDataGridView.Rows.Count = 0 Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        Else
            BtnEdit.Enabled = True
            BtnDelete.Enabled = True
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        ' The filter mat_pers='-1' is used to empty the visible grid. This keeps rows from a
        ' search under other criteria from being edited or deleted.
        V_POINTAGEBindingSource.Filter = "mat_pers='-1'"
        BtnEdit.Enabled = False
        BtnDelete.Enabled = False
        ' The person list is reloaded for the new company, with the same filter the Load handler
        ' uses.
        Me.TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
    End Sub


    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        ' Changing the person resets the grid in the same way as a company change.
        V_POINTAGEBindingSource.Filter = "mat_pers='-1'"
        BtnEdit.Enabled = False
        BtnDelete.Enabled = False
    End Sub

    Private Sub DTP1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        ' Changing the start date resets the grid in the same way.
        V_POINTAGEBindingSource.Filter = "mat_pers='-1'"
        BtnEdit.Enabled = False
        BtnDelete.Enabled = False
    End Sub


    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged
        ' Changing the end date resets the grid in the same way.
        V_POINTAGEBindingSource.Filter = "mat_pers='-1'"
        BtnEdit.Enabled = False
        BtnDelete.Enabled = False
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        FrmSaveManualPnt.CmdSave.Tag = "ADD"
        FrmSaveManualPnt.Icon = New Icon(Application.StartupPath & "\addico.ico")
        FrmSaveManualPnt.LblMatPers.Text = Me.CmbPersonnel.SelectedValue
        ' The enroll id written by Action_Save comes from LblIDPers.Tag, not from the person
        ' combo.
        FrmSaveManualPnt.LblIDPers.Text = Me.LblIDPers.Tag
        FrmSaveManualPnt.LblPers.Text = Me.CmbPersonnel.Text
        ' A new record defaults to today's date and the current time.
        FrmSaveManualPnt.DTP1.Value = Today.ToShortDateString
        FrmSaveManualPnt.TxtTime1.Value = Now
        FrmSaveManualPnt.Text = "Ajouter"
        ' The dialog is modal, so this handler returns only after the dialog closes.
        FrmSaveManualPnt.ShowDialog()
    End Sub


    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        FrmSaveManualPnt.Icon = New Icon(Application.StartupPath & "\editico.ico")
        FrmSaveManualPnt.LblMatPers.Text = Me.CmbPersonnel.SelectedValue
        FrmSaveManualPnt.LblIDPers.Text = Me.LblIDPers.Tag
        FrmSaveManualPnt.LblPers.Text = Me.CmbPersonnel.Text
        With V_POINTAGEDataGridView
            ' The dialog is prefilled from the selected row's day and time cells. Action_Save
            ' compares against these same cells to detect no change.
            FrmSaveManualPnt.DTP1.Value = .SelectedCells(3).Value
            FrmSaveManualPnt.TxtTime1.Value = .SelectedCells(4).Value
        End With
        FrmSaveManualPnt.CmdSave.Tag = "EDIT"
        FrmSaveManualPnt.Text = "Modifier"
        FrmSaveManualPnt.ShowDialog()
    End Sub


    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If MsgBox("Êtes-vous sûr que vous voulez supprimer le pointage ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Pointage Manuel") = MsgBoxResult.Yes Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .CommandText = "Delete from TblPointages where id_pnt=?"
                    .Parameters.Clear()
                    ' Cell 7 of the selection holds the record id, as in the EDIT branch.
                    .Parameters.AddWithValue("@id_pnt", V_POINTAGEDataGridView.SelectedCells(7).Value)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                ' The row is removed from the grid only after the database delete succeeds,
                ' because an exception skips to the Catch.
                V_POINTAGEDataGridView.Rows.Remove(V_POINTAGEDataGridView.SelectedRows(0))
                If V_POINTAGEDataGridView.Rows.Count = 0 Then
                    BtnEdit.Enabled = False
                    BtnDelete.Enabled = False
                End If
                MsgBox("Pointage supprimé avec succès", MsgBoxStyle.Information, "Pointage Manuel")
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        ' Runs on both Activated and Deactivate, and any exception from SaveMemory is discarded.
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub V_POINTAGEDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles V_POINTAGEDataGridView.CellDoubleClick
        ' A double-click opens the edit dialog for the selected row, provided the grid has rows.
        If V_POINTAGEDataGridView.Rows.Count <> 0 Then
            BtnEdit_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub FrmManualPnt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The company can be changed only when the multi_cmp_mode setting is on.
        If My.Settings.multi_cmp_mode = False Then
            Me.CmbCompany.Enabled = False
        Else
            Me.CmbCompany.Enabled = True
        End If

        ' Adding needs a selected person, so Add is disabled when the company has no active
        ' employees.
        If Me.CmbPersonnel.Items.Count = 0 Then
            Me.BtnAdd.Enabled = False
        Else
            Me.BtnAdd.Enabled = True
        End If
    End Sub

    Private Sub CmbMouchard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMouchard.SelectedIndexChanged
        ' Changing the source filter resets the grid in the same way as the other criteria.
        V_POINTAGEBindingSource.Filter = "mat_pers='-1'"
        BtnEdit.Enabled = False
        BtnDelete.Enabled = False
    End Sub
End Class
