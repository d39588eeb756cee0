''' <summary>
''' Contrôle ▸ Mise à jour des présences. Lists the calendar days (V_CALENDAR) of a company's active
''' staff over a period, optionally for one department and one service, and lets the user change the
''' absence reason (COD_MOTIF) and the shift (COD_SHIFT) of the listed days, one cell at a time or for
''' every listed row through FrmTotalUpdateMotif / FrmTotalUpdateShift. BtnSave writes the changed
''' days back to TblCalendar.
''' Grid columns by index (FrmTotalUpdateMotif and FrmTotalUpdateShift write them by index):
''' 0 mat_pers, 1 nom_pers, 2 lib_srv, 3 JOUR, 4 cod_jour, 5 COD_MOTIF, 6 LIB_MOTIF, 7 motif changed
''' flag ("1"), 8 cod_soc, 9 COD_SHIFT, 10 LIB_SHIFT, 11 shift changed flag ("2").
''' </summary>
Public Class FrmUpdatePresence

    Private Sub FrmUpdatePresence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        Me.TblMotifsTableAdapter.Fill(Me.EnrollPntDataSet.TblMotifs)
        Me.TblShiftTableAdapter.Fill(Me.EnrollPntDataSet.TblShift)
        ' The company shown in the main window is selected first when it is in the list.
        If MainMenu.LblCompany.Tag IsNot Nothing Then
            Dim Pos As Integer = TblSocieteBindingSource.Find("cod_soc", MainMenu.LblCompany.Tag)
            If Pos >= 0 Then TblSocieteBindingSource.Position = Pos
        End If
        TblDepartementsBindingSource.Filter = "cod_soc='" & SqlStr(CodSoc()) & "'"
        TblDepartementsBindingSource.Sort = "lib_dep asc"
        V_CALENDARBindingSource.Sort = "nom_pers asc, JOUR asc"
        DTP1.Value = New Date(Today.Year, Today.Month, 1)
        DTP2.Value = Today
        Clear_Grid()
    End Sub

    Private Sub FrmUpdatePresence_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The company can be changed only in multi-company mode.
        If Not My.Settings.multi_cmp_mode Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
        If CmbDepartement.Items.Count = 0 Then
            CheckBox1.Checked = True
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub

    Private Shared Function SqlStr(ByVal Value As Object) As String
        Return Convert.ToString(Value).Replace("'", "''")
    End Function

    ''' <summary>Company code of the selected company ("" when the list is empty).</summary>
    Private Function CodSoc() As String
        If TblSocieteBindingSource.Current Is Nothing Then Return ""
        Return Convert.ToString(CType(TblSocieteBindingSource.Current, DataRowView)("cod_soc"))
    End Function

    ''' <summary>Department code of the selected department ("" when the list is empty).</summary>
    Private Function CodDep() As String
        If TblDepartementsBindingSource.Current Is Nothing Then Return ""
        Return Convert.ToString(CType(TblDepartementsBindingSource.Current, DataRowView)("cod_dep"))
    End Function

    ''' <summary>
    ''' Empties the list after any change of criteria, as the other search forms do, so that a save
    ''' never mixes rows of old criteria with new ones.
    ''' </summary>
    Private Sub Clear_Grid()
        V_CALENDARBindingSource.Filter = "mat_pers='-1'"
        BtnSave.Enabled = False
        BtnMotif.Enabled = False
        BtnShift.Enabled = False
        LblCount.Text = "0 ligne(s)"
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        If DTP1.Value.Date > DTP2.Value.Date Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        If BtnSave.Enabled Then
            If MsgBox("Les modifications non enregistrées seront perdues." & vbCrLf & "Voulez vous continuer ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then Exit Sub
        End If
        If Not CheckBox2.Checked And BtnService.Tag Is Nothing Then
            MsgBox("Svp sélectionner un service", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Same day codes as TblCalendar.cod_jour: the year followed by the day of year on three
            ' digits.
            Dim Day1 As Integer = DTP1.Value.Year & DTP1.Value.DayOfYear.ToString.PadLeft(3, "0")
            Dim Day2 As Integer = DTP2.Value.Year & DTP2.Value.DayOfYear.ToString.PadLeft(3, "0")
            Dim StrFilter As String = "cod_soc='" & SqlStr(CodSoc()) & "' and activ_prv='Oui'"
            If Not CheckBox1.Checked Then
                StrFilter &= " and cod_dep='" & SqlStr(CodDep()) & "'"
                If Not CheckBox2.Checked Then StrFilter &= " and cod_srv='" & SqlStr(BtnService.Tag) & "'"
            End If
            V_CALENDARBindingSource.Filter = StrFilter
            Me.V_CALENDARTableAdapter.Fill(Me.EnrollPntDataSet.V_CALENDAR, Day1, Day2)
            LblCount.Text = V_CALENDARDataGridView.Rows.Count & " ligne(s)"
            BtnSave.Enabled = False
            BtnMotif.Enabled = V_CALENDARDataGridView.Rows.Count > 0
            BtnShift.Enabled = V_CALENDARDataGridView.Rows.Count > 0
            If V_CALENDARDataGridView.Rows.Count = 0 Then
                MsgBox("Aucun jour trouvé. Vérifier l'initialisation du calendrier.", MsgBoxStyle.Information, My.Application.Info.Title)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes every row flagged as changed (column 7 for the reason, column 11 for the shift) to
    ''' TblCalendar, then lists the period again.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        V_CALENDARDataGridView.EndEdit()
        V_CALENDARBindingSource.EndEdit()
        Dim Nbr As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each Row As DataGridViewRow In V_CALENDARDataGridView.Rows
                If Convert.ToString(Row.Cells(7).Value) = "1" Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Update TblCalendar set COD_MOTIF=? where cod_soc=? and mat_pers=? and cod_jour=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@COD_MOTIF", Convert.ToString(Row.Cells(5).Value))
                        .Parameters.AddWithValue("@cod_soc", Convert.ToString(Row.Cells(8).Value))
                        .Parameters.AddWithValue("@mat_pers", Convert.ToString(Row.Cells(0).Value))
                        .Parameters.AddWithValue("@cod_jour", CInt(Row.Cells(4).Value))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    Row.Cells(7).Value = Nothing
                    Nbr += 1
                End If
                If Convert.ToString(Row.Cells(11).Value) = "2" Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Update TblCalendar set COD_SHIFT=? where cod_soc=? and mat_pers=? and cod_jour=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@COD_SHIFT", Convert.ToString(Row.Cells(9).Value))
                        .Parameters.AddWithValue("@cod_soc", Convert.ToString(Row.Cells(8).Value))
                        .Parameters.AddWithValue("@mat_pers", Convert.ToString(Row.Cells(0).Value))
                        .Parameters.AddWithValue("@cod_jour", CInt(Row.Cells(4).Value))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    Row.Cells(11).Value = Nothing
                    Nbr += 1
                End If
            Next
            BtnSave.Enabled = False
            Me.Cursor = Cursors.Default
            MessageBox.Show("Mise à jour effectuée avec succès (" & Nbr & " modification(s))", "Mise à jour des présences", MessageBoxButtons.OK, MessageBoxIcon.Information)
            BtnSearch_Click(Nothing, Nothing)
        Catch ex As Exception
            mycommand.Parameters.Clear()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnMotif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMotif.Click
        FrmTotalUpdateMotif.ShowDialog()
    End Sub

    Private Sub BtnShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShift.Click
        FrmTotalUpdateShift.ShowDialog()
    End Sub

    ''' <summary>
    ''' A reason or shift code typed in a cell must exist in TblMotifs / TblShift; its label and the
    ''' changed flag are then set on that row.
    ''' </summary>
    Private Sub V_CALENDARDataGridView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles V_CALENDARDataGridView.CellValidating
        If Not V_CALENDARDataGridView.IsCurrentCellInEditMode Then Exit Sub
        If e.ColumnIndex <> 5 And e.ColumnIndex <> 9 Then Exit Sub
        Dim Code As String = Convert.ToString(e.FormattedValue).Trim
        If Code = Convert.ToString(V_CALENDARDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then Exit Sub
        Dim Found As DataRow() = Nothing
        If e.ColumnIndex = 5 Then
            Found = Me.EnrollPntDataSet.TblMotifs.Select("COD_MOTIF='" & SqlStr(Code) & "'")
        Else
            Found = Me.EnrollPntDataSet.TblShift.Select("COD_SHIFT='" & SqlStr(Code) & "'")
        End If
        If Found.Length = 0 Then
            MsgBox("Code introuvable : " & Code, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            e.Cancel = True
        End If
    End Sub

    Private Sub V_CALENDARDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles V_CALENDARDataGridView.CellEndEdit
        Dim Row As DataGridViewRow = V_CALENDARDataGridView.Rows(e.RowIndex)
        Dim Code As String = Convert.ToString(Row.Cells(e.ColumnIndex).Value).Trim
        If e.ColumnIndex = 5 Then
            Dim Found As DataRow() = Me.EnrollPntDataSet.TblMotifs.Select("COD_MOTIF='" & SqlStr(Code) & "'")
            If Found.Length = 0 Then Exit Sub
            Row.Cells(5).Value = Found(0)("COD_MOTIF")
            Row.Cells(6).Value = Found(0)("LIB_MOTIF")
            Row.Cells(7).Value = "1"
            BtnSave.Enabled = True
        ElseIf e.ColumnIndex = 9 Then
            Dim Found As DataRow() = Me.EnrollPntDataSet.TblShift.Select("COD_SHIFT='" & SqlStr(Code) & "'")
            If Found.Length = 0 Then Exit Sub
            Row.Cells(9).Value = Found(0)("COD_SHIFT")
            Row.Cells(10).Value = Found(0)("LIB_SHIFT")
            Row.Cells(11).Value = "2"
            BtnSave.Enabled = True
        End If
    End Sub

    ' Same colours as the clock-in lists: PR white, RH light yellow, JF light green, DB light blue,
    ' any other reason light red.
    Private Sub V_CALENDARDataGridView_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles V_CALENDARDataGridView.CellFormatting
        If e.ColumnIndex <> 6 Or e.RowIndex < 0 Then Exit Sub
        Select Case Convert.ToString(V_CALENDARDataGridView.Rows(e.RowIndex).Cells(5).Value)
            Case "PR"
                e.CellStyle.BackColor = Color.White
            Case "RH"
                e.CellStyle.BackColor = ColorTranslator.FromHtml("#ffffc0")
            Case "JF"
                e.CellStyle.BackColor = ColorTranslator.FromHtml("#c0ffc0")
            Case "DB"
                e.CellStyle.BackColor = Color.LightBlue
            Case Else
                e.CellStyle.BackColor = ColorTranslator.FromHtml("#FFC0C0")
        End Select
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        TblDepartementsBindingSource.Filter = "cod_soc='" & SqlStr(CodSoc()) & "'"
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        Clear_Grid()
    End Sub

    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        ' A service picked under the previous department is dropped.
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        Clear_Grid()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Clear_Grid()
        CmbDepartement.Enabled = Not CheckBox1.Checked
        CheckBox2.Enabled = Not CheckBox1.Checked
        BtnService.Enabled = Not CheckBox1.Checked And Not CheckBox2.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Clear_Grid()
        BtnService.Enabled = Not CheckBox2.Checked
    End Sub

    Private Sub BtnService_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnService.Click
        FrmAddService.ShowDialog()
        Clear_Grid()
    End Sub

    Private Sub DTP_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged, DTP2.ValueChanged
        Clear_Grid()
    End Sub

    Private Sub FrmUpdatePresence_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F5 And BtnSearch.Enabled Then BtnSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub FrmUpdatePresence_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If BtnSave.Enabled Then
            If MsgBox("Les modifications ne sont pas enregistrées." & vbCrLf & "Voulez vous quitter ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                Clear_Grid()
            End If
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

End Class
