' Searches punch records for a date range and shows them in a bound grid, filtered by company,
' with department and employee pickers whose lists follow the chosen company. BtnSearch_Click
' validates the dates, locks the inputs and starts BackgroundWorker1. DoWork runs Get_Pointages
' off the UI thread, and RunWorkerCompleted then sorts, filters and fills V_PointBrut before
' unlocking the same inputs. Nearly every criterion handler resets the grid filter to mat_pers
' '-1' and disables printing, so only results from the current criteria can be printed. The test
' routine works out worked time, lateness and overtime from the time columns of one ListViewItem.
Imports System.ComponentModel

Partial Public Class FrmTest
    Inherits System.Windows.Forms.Form

    Private Sub Get_Shift()


    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click

        ' Each value goes through ToShortDateString and back through CDate, which drops the time
        ' of day, so only calendar days are compared. For example, DTP1 at 15:00 and DTP2 at 09:00
        ' on the same day both become midnight, Compare returns 0, and the search goes ahead; only
        ' a start day after the end day is refused.
        If DateTime.Compare(CDate(DTP1.Value.ToShortDateString), CDate(DTP2.Value.ToShortDateString)) > 0 Then

            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)

            Exit Sub

        End If

        ' These inputs stay locked while the worker runs, and RunWorkerCompleted unlocks each of
        ' them under the same conditions.
        DTP1.Enabled = False
        DTP2.Enabled = False

        CmbSort.Enabled = False
        CmbSortType.Enabled = False

        ' A checked CheckBox1 or CheckBox3 has already disabled its combo, so only an unchecked
        ' box needs locking here; the completion handler likewise leaves a checked box's combo
        ' disabled.
        If Not CheckBox1.Checked Then : CmbDepartement.Enabled = False : End If

        If Not CheckBox3.Checked Then : CmbPersonnel.Enabled = False : End If

        'start loading :

        Pnl1.Enabled = False

        ' The marquee animates until RunWorkerCompleted sets the style back to Blocks.
        ProgressBar1.Style = ProgressBarStyle.Marquee

        'background worker : 

        BackgroundWorker1.RunWorkerAsync(0)

    End Sub

    Private Sub FrmTest_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' EstablishConnection comes before every Fill in this method.
        EstablishConnection()

        ' Get_Pointages runs on the worker thread and reads the search inputs there; with this check
        ' off those reads raise no cross-thread exception. Its one control change, the title, is
        ' handed to the UI thread.
        CheckForIllegalCrossThreadCalls = False

        ' Companies are filled first, because the two filters below read CmbCompany.SelectedValue.
        ' If no value is selected, the concatenation gives cod_soc=''.
        TblSocieteTableAdapter.Fill(EnrollPntDataSet.TblSociete)

        ' The filter is set before the Fill and stays on the binding source, so the rows loaded
        ' next are narrowed to the company's employees whose activ_prv is 'Oui'.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"

        TblPersonnelTableAdapter.Fill(EnrollPntDataSet.TblPersonnel)

        TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'"

        TblDepartementsTableAdapter.Fill(EnrollPntDataSet.TblDepartements)

        CmbSort.SelectedIndex = 0

        CmbSortType.SelectedIndex = 0

        ' CheckBox4 starts from the single_mode setting, and its CheckedChanged handler has an
        ' empty body.
        CheckBox4.Checked = My.Settings.single_mode

    End Sub

    Private Sub CmdPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click

        FrmReportPointagesBrutShift.ShowDialog()

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Maps the sort index to a column: 0 mat_pers, 1 nom_pers, 2 lib_dep, 3 lib_srv, and any other
    ''' value, including -1, jour. Direction index 0 gives ASC and anything else DESC, so index 1
    ''' with direction 1 gives "nom_pers DESC". Unlike RunWorkerCompleted, no secondary jour key is
    ''' added.
    ''' </summary>
    Private Sub CmbSort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSort.SelectedIndexChanged

        Dim SortColumn As String

        Dim SortWay As String

        If CmbSort.SelectedIndex = 0 Then

            SortColumn = "mat_pers"

        ElseIf CmbSort.SelectedIndex = 1 Then

            SortColumn = "nom_pers"

        ElseIf CmbSort.SelectedIndex = 2 Then

            SortColumn = "lib_dep"

        ElseIf CmbSort.SelectedIndex = 3 Then

            SortColumn = "lib_srv"

        Else

            SortColumn = "jour"

        End If

        If CmbSortType.SelectedIndex = 0 Then

            SortWay = "ASC"

        Else

            SortWay = "DESC"

        End If

        V_PointBrutBindingSource.Sort = SortColumn & " " & SortWay

    End Sub

    ''' <summary>
    ''' Uses the same mapping as the CmbSort handler, so changing either combo re-sorts the grid by
    ''' the pair of current selections.
    ''' </summary>
    Private Sub CmbSortType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSortType.SelectedIndexChanged

        Dim SortColumn As String

        Dim SortWay As String

        If CmbSort.SelectedIndex = 0 Then

            SortColumn = "mat_pers"

        ElseIf CmbSort.SelectedIndex = 1 Then

            SortColumn = "nom_pers"

        ElseIf CmbSort.SelectedIndex = 2 Then

            SortColumn = "lib_dep"

        ElseIf CmbSort.SelectedIndex = 3 Then

            SortColumn = "lib_srv"

        Else

            SortColumn = "jour"

        End If

        If CmbSortType.SelectedIndex = 0 Then

            SortWay = "ASC"

        Else

            SortWay = "DESC"

        End If

        V_PointBrutBindingSource.Sort = SortColumn & " " & SortWay

    End Sub
    ''' <summary>
    ''' SaveMemory runs on every focus gain and loss. Any exception it throws is swallowed, so
    ''' switching windows never shows an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(sender As Object, e As EventArgs) Handles Me.Activated, Me.Deactivate

        Try

            SaveMemory()

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Besides resetting the results, this keeps a rule: BtnService is enabled only when CheckBox1
    ''' and CheckBox2 are both unchecked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False
        If CheckBox1.Checked Then

            CmbDepartement.Enabled = False

            CheckBox2.Enabled = False

            BtnService.Enabled = False

        Else

            CmbDepartement.Enabled = True

            CheckBox2.Enabled = True

            If Not (CheckBox2.Checked) Then BtnService.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Shares the rule in CheckBox1's handler, but when this box is unchecked it enables BtnService
    ''' without checking CheckBox1.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

        If CheckBox2.Checked Then

            BtnService.Enabled = False

        Else

            BtnService.Enabled = True

        End If

    End Sub

    Private Sub BtnService_Click(sender As Object, e As EventArgs) Handles BtnService.Click

        FrmAddService.ShowDialog()

    End Sub

    ''' <summary>
    ''' Clearing Tag and Text on BtnService drops the service choice whenever the department
    ''' changes, so a stale choice cannot be used with a different department.
    ''' </summary>
    Private Sub CmbDepartement_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDepartement.SelectedIndexChanged

        BtnService.Tag = Nothing

        BtnService.Text = Nothing

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False
        If CheckBox3.Checked Then

            CmbPersonnel.Enabled = False

        Else

            CmbPersonnel.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Select Case True runs only the first case whose condition is true. Ctrl+P and F5 act only
    ''' while their buttons are enabled, and they pass Nothing because neither click handler reads
    ''' its arguments.
    ''' </summary>
    Private Sub FrmTest_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case True

            Case e.Control And e.KeyCode = Keys.P

                If CmdPrint.Enabled Then CmdPrint_Click(Nothing, Nothing)

            Case e.KeyCode = Keys.F5

                If BtnSearch.Enabled Then BtnSearch_Click(Nothing, Nothing)

        End Select

    End Sub

    Private Sub DTP1_ValueChanged(sender As Object, e As EventArgs) Handles DTP1.ValueChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

    End Sub

    Private Sub DTP2_ValueChanged(sender As Object, e As EventArgs) Handles DTP2.ValueChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

    End Sub

    Private Sub PgtsRDB_CheckedChanged(sender As Object, e As EventArgs) Handles PgtsRDB.CheckedChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

    End Sub

    Private Sub TotalityRDB_CheckedChanged(sender As Object, e As EventArgs) Handles TotalityRDB.CheckedChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

    End Sub

    ''' <summary>
    ''' Repeats the filter and refill steps from Load, so the employee and department lists always
    ''' match the selected company.
    ''' </summary>
    Private Sub CmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCompany.SelectedIndexChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"

        TblPersonnelTableAdapter.Fill(EnrollPntDataSet.TblPersonnel)

        TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'"

        TblDepartementsTableAdapter.Fill(EnrollPntDataSet.TblDepartements)

    End Sub

    Private Sub CmbPersonnel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPersonnel.SelectedIndexChanged

        V_PointBrutBindingSource.Filter = ("mat_pers='-1'")
        CmdPrint.Enabled = False

    End Sub

    Private Sub FrmTest_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The company choice is locked unless the multi_cmp_mode setting is on.
        If Not My.Settings.multi_cmp_mode Then

            CmbCompany.Enabled = False

        Else

            CmbCompany.Enabled = True

        End If

        ' In VB, a string compared with Nothing is treated as compared with "", so an empty combo
        ' text disables the matching "all" checkbox.
        If CmbDepartement.Text <> Nothing Then

            CheckBox1.Enabled = True

        Else

            CheckBox1.Enabled = False

        End If

        If CmbPersonnel.Text <> Nothing Then

            CheckBox3.Enabled = True

        Else

            CheckBox3.Enabled = False

        End If

    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged

    End Sub

    ''' <summary>
    ''' Every time any cell is formatted, this loop recolours cell 9 of every row by its code. A row
    ''' whose cell 9 holds no value throws on ToString, and the empty Catch ends that pass, leaving
    ''' the later rows as they were.
    ''' </summary>
    Private Sub V_PointBrutDataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles V_PointBrutDataGridView.CellFormatting

        Try

            For i = 0 To V_PointBrutDataGridView.Rows.Count - 1

                If V_PointBrutDataGridView.Rows(i).Cells(9).Value.ToString = "PR" Then

                    V_PointBrutDataGridView.Rows(i).Cells(9).Style.BackColor = Color.White

                ElseIf V_PointBrutDataGridView.Rows(i).Cells(9).Value.ToString = "RH" Then

                    V_PointBrutDataGridView.Rows(i).Cells(9).Style.BackColor = ColorTranslator.FromHtml("#ffffc0")

                ElseIf V_PointBrutDataGridView.Rows(i).Cells(9).Value.ToString = "JF" Then

                    V_PointBrutDataGridView.Rows(i).Cells(9).Style.BackColor = ColorTranslator.FromHtml("#c0ffc0")

                ElseIf V_PointBrutDataGridView.Rows(i).Cells(9).Value.ToString = "DB" Then

                    V_PointBrutDataGridView.Rows(i).Cells(9).Style.BackColor = Color.LightBlue

                Else

                    V_PointBrutDataGridView.Rows(i).Cells(9).Style.BackColor = ColorTranslator.FromHtml("#FFC0C0")

                End If

            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the number of items in ListViewPointages.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        MsgBox(ListViewPointages.Items.Count)

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. An exception from Get_Pointages is caught by the
    ''' BackgroundWorker and handed to RunWorkerCompleted as e.Error. The 500 ms sleep adds half a
    ''' second before completion fires. The BackgroundWorker passed below is a new instance, not
    ''' BackgroundWorker1.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim bw As BackgroundWorker = New BackgroundWorker()

        BackgroundProcessLogicMethod(bw)

        Get_Pointages()

        Threading.Thread.Sleep(500)

    End Sub
#Region "Background worker logic code"

    ''' <summary>
    ''' Sleeps one millisecond and returns 0. DoWork ignores the return value, and bw is not used.
    ''' </summary>
    Public Function BackgroundProcessLogicMethod(ByVal bw As BackgroundWorker) As Short

        Threading.Thread.Sleep(1)

        Return 0

    End Function

#End Region 'Background worker logic code

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, so it can change controls directly.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted


        Dim SortColumn As String

        Dim SortWay As String

        If CmbSort.SelectedIndex = 0 Then

            ' In a DataView sort each column takes its own direction, and the default is ASC, so
            ' the chosen direction is applied to every key.
            SortColumn = "mat_pers,jour"

        ElseIf CmbSort.SelectedIndex = 1 Then

            SortColumn = "nom_pers,jour"

        ElseIf CmbSort.SelectedIndex = 2 Then

            SortColumn = "lib_dep,jour"

        ElseIf CmbSort.SelectedIndex = 3 Then

            SortColumn = "lib_srv,jour"

        Else

            SortColumn = "jour"

        End If

        If CmbSortType.SelectedIndex = 0 Then

            SortWay = "ASC"

        Else

            SortWay = "DESC"

        End If

        ' Puts the direction after every key. For index 1 with DESC, "nom_pers,jour" becomes
        ' "nom_pers DESC,jour" and then "nom_pers DESC,jour DESC". "jour" has no comma and simply
        ' becomes "jour DESC".
        V_PointBrutBindingSource.Sort = SortColumn.Replace(",", " " & SortWay & ",") & " " & SortWay

        ' Setting the filter replaces the empty-result filter, so only the selected company's rows
        ' appear once the Fill completes. When Get_Pointages threw, its message is shown and the
        ' grid is left empty instead.
        V_PointBrutBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" ' pour ne pas charger tout !

        ' On failure the table is cleared instead of refilled, so the row count below is zero and
        ' printing stays disabled.
        If e.Error IsNot Nothing Then
            EnrollPntDataSet.V_PointBrut.Clear()
            MsgBox(e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            V_PointBrutTableAdapter.Fill(EnrollPntDataSet.V_PointBrut)
        End If

        ' Printing is allowed only when the filled, filtered grid shows at least one row.
        If V_PointBrutDataGridView.RowCount <= 0 Then

            CmdPrint.Enabled = False

        Else

            CmdPrint.Enabled = True

        End If

        DTP1.Enabled = True
        DTP2.Enabled = True

        CmbSort.Enabled = True

        CmbSortType.Enabled = True

        If Not CheckBox1.Checked Then : CmbDepartement.Enabled = True : End If

        If Not CheckBox3.Checked Then : CmbPersonnel.Enabled = True : End If

        Pnl1.Enabled = True

        ProgressBar1.Style = ProgressBarStyle.Blocks


    End Sub

    ''' <summary>
    ''' Fills the result columns of one punch row: 21 total worked, 22 lateness and 23 overtime.
    ''' Subitem 5 is checked against 25, 7 against 27, and 8 against 28, and 24 is a number of
    ''' minutes taken off lateness. Each time cell must parse as a TimeSpan, and the string
    ''' comparisons order times correctly only when both sides are zero-padded HH:mm, for example
    ''' "07:55" &lt; "08:00".
    ''' </summary>
    Private Sub test(ByVal lvi As ListViewItem)

        Dim Heure1 As TimeSpan
        Dim Heure2 As TimeSpan
        Dim AP_min As TimeSpan
        Dim AP_max As TimeSpan
        Dim HeureSP1 As TimeSpan
        Dim HeureSP2 As TimeSpan
        Dim tot_travail As TimeSpan
        Dim tot_retard As TimeSpan
        Dim MinRetard As TimeSpan
        Dim MaxRetard As TimeSpan
        Dim HeureSortieSP As TimeSpan
        Dim HeureSortie As TimeSpan
        Dim Diff As TimeSpan
        Dim DiffMns As TimeSpan
        Dim DiffMax As TimeSpan
        ' The value is 1 only when both middle punches, 6 and 7, are present. The Integer is then
        ' tested as a Boolean, where any nonzero value counts as true.
        Dim HasBreakPunches As Integer = If(lvi.SubItems(6).Text = "" OrElse lvi.SubItems(7).Text = "", 0, 1)

        If HasBreakPunches Then

            'verifier s'il y a des pointage Entre Min et max ou pas ( pour calculer retard et tot travaill)

            Dim Calculated As Integer = If(lvi.SubItems(5).Text = "" OrElse lvi.SubItems(8).Text = "", 0, 1)

            ' Nothing is computed unless both the first punch (5) and the last punch (8) are
            ' present.
            If Calculated Then

                'tot travail :

                If RDBCalcStatic.Checked Then

                    ' In static mode the raw punch is used. In dynamic mode Heure1 is the later of
                    ' punch 5 and subitem 25, so a 07:50 punch against 08:00 counts from 08:00.
                    Heure1 = TimeSpan.Parse(lvi.SubItems(5).Text)

                Else

                    If lvi.SubItems(5).Text >= lvi.SubItems(25).Text Then

                        Heure1 = TimeSpan.Parse(lvi.SubItems(5).Text)

                    Else

                        Heure1 = TimeSpan.Parse(lvi.SubItems(25).Text)

                    End If

                End If

                ' Subitem 6 is the end of the first work span and 7 the start of the second, so
                ' worked time is (6 − Heure1) + (Heure2 − 7).
                HeureSP1 = TimeSpan.Parse(lvi.SubItems(6).Text)
                HeureSP2 = TimeSpan.Parse(lvi.SubItems(7).Text)
                ' The dynamic case takes the earlier of punch 8 and subitem 28, so a 17:30 punch
                ' against 17:00 counts until 17:00.
                If RDBCalcStatic.Checked Then

                    Heure2 = TimeSpan.Parse(lvi.SubItems(8).Text)

                Else

                    If lvi.SubItems(8).Text <= lvi.SubItems(28).Text Then

                        Heure2 = TimeSpan.Parse(lvi.SubItems(8).Text)

                    Else

                        Heure2 = TimeSpan.Parse(lvi.SubItems(28).Text)

                    End If

                End If
                ' A span whose Hours part is zero or negative gets 24 hours added, which handles
                ' midnight crossing: from 22:00 to 02:00 is −20 h, which becomes 4 h.
                Diff = HeureSP1 - Heure1
                DiffMax = Heure2 - HeureSP2
                If Diff.Hours <= 0 Then Diff += New TimeSpan(0, 24, 0, 0)
                If DiffMax.Hours <= 0 Then DiffMax += New TimeSpan(0, 24, 0, 0)
                ' Rebuilding each span from only Hours and Minutes drops the Days and seconds
                ' parts. For example, 1.00:30:15 becomes 00:30, which undoes the 24 hours added to
                ' a span shorter than an hour.
                AP_min = TimeSpan.Parse(Diff.Hours.ToString("00") & ":" & Diff.Minutes.ToString("00"))
                AP_max = TimeSpan.Parse(DiffMax.Hours.ToString("00") & ":" & DiffMax.Minutes.ToString("00"))
                tot_travail = AP_min + AP_max
                lvi.SubItems(21).Text = FormatDateTime(tot_travail.ToString, DateFormat.ShortTime)
                ' This branch applies when the person arrived late (Heure1 after 25) and also came
                ' back from the break late (7 after 27). If either late part is below the
                ' tolerance, it is clamped to zero.
                Calculated = If(Heure1 > TimeSpan.Parse(lvi.SubItems(25).Text) AndAlso HeureSP2 > TimeSpan.Parse(lvi.SubItems(27).Text), 1, 0)

                If Calculated Then

                    Diff = Heure1 - TimeSpan.Parse(lvi.SubItems(25).Text)
                    DiffMns = HeureSP2 - TimeSpan.Parse(lvi.SubItems(27).Text)
                    ' Worked example with a tolerance of 10 minutes: in at 08:20 against 08:00
                    ' gives 10 min; back at 13:05 against 13:00 gives −5, clamped to 0; the total
                    ' lateness is 00:10.
                    Diff = Diff.Subtract(TimeSpan.FromMinutes(CDbl(lvi.SubItems(24).Text)))
                    DiffMns = DiffMns.Subtract(TimeSpan.FromMinutes(CDbl(lvi.SubItems(24).Text)))
                    If Diff < TimeSpan.Zero Then Diff = TimeSpan.Zero
                    If DiffMns < TimeSpan.Zero Then DiffMns = TimeSpan.Zero
                    tot_retard = Diff + DiffMns

                    ' A zero result leaves column 22 blank instead of showing 00:00.
                    If tot_retard.ToString.Contains("-") Or tot_retard.ToString = "00:00:00" Then

                        lvi.SubItems(22).Text = ""

                    Else

                        lvi.SubItems(22).Text = FormatDateTime(tot_retard.ToString, DateFormat.ShortTime)

                    End If

                Else

                    'ou il est venu en retard ou bien il est sortit en avance

                    Calculated = If(Heure1 > TimeSpan.Parse(lvi.SubItems(25).Text) AndAlso HeureSP2 < TimeSpan.Parse(lvi.SubItems(27).Text), 1, 0)

                    ' Late in but back from the break early: only the arrival side, minus the
                    ' tolerance, is counted.
                    If Calculated Then

                        Diff = Heure1 - TimeSpan.Parse(lvi.SubItems(25).Text)
                        Diff = Diff.Subtract(TimeSpan.FromMinutes(CDbl(lvi.SubItems(24).Text)))

                        If Diff.ToString.Contains("-") Or Diff.ToString = "00:00:00" Then

                            lvi.SubItems(22).Text = ""

                        Else

                            lvi.SubItems(22).Text = FormatDateTime(Diff.ToString, DateFormat.ShortTime)

                        End If

                    Else

                        ' On time in but late back from the break: only the break side is counted.
                        ' If neither side is late, column 22 is left unchanged.
                        Calculated = If(Heure1 < TimeSpan.Parse(lvi.SubItems(25).Text) AndAlso HeureSP2 > TimeSpan.Parse(lvi.SubItems(27).Text), 1, 0)

                        If Calculated Then

                            DiffMns = HeureSP2 - TimeSpan.Parse(lvi.SubItems(27).Text)
                            DiffMns = DiffMns.Subtract(TimeSpan.FromMinutes(CDbl(lvi.SubItems(24).Text)))

                            If DiffMns.ToString.Contains("-") Or DiffMns.ToString = "00:00:00" Then

                                lvi.SubItems(22).Text = ""

                            Else

                                lvi.SubItems(22).Text = FormatDateTime(DiffMns.ToString, DateFormat.ShortTime)

                            End If

                        End If

                    End If

                End If
                'heures supp :

                If HourSuppCheckBox.Checked Then

                    ' Overtime is recorded only when punch 8 is after 28 and column 21, just
                    ' written above, is not below "08:00". It uses the raw exit punch rather than
                    ' the clamped Heure2: out at 18:15 against 17:00 with 08:30 worked gives
                    ' 01:15.
                    Calculated = If(lvi.SubItems(8).Text <= lvi.SubItems(28).Text OrElse lvi.SubItems(21).Text < "08:00", 0, 1)

                    If Calculated Then

                        HeureSortieSP = TimeSpan.Parse(lvi.SubItems(28).Text) : HeureSortie = TimeSpan.Parse(lvi.SubItems(8).Text)

                        With lvi

                            Dim dt As TimeSpan = HeureSortie - HeureSortieSP

                            .SubItems(23).Text = FormatDateTime(dt.ToString, DateFormat.ShortTime)

                        End With

                    End If

                End If

            End If

        Else

            ' pointages simple (imparaire)

            Dim Calculated As Integer = If(lvi.SubItems(5).Text = "" OrElse lvi.SubItems(8).Text = "", 0, 1)

            ' Without middle punches, worked time is one span from Heure1 to Heure2, clamped in
            ' the same way as the break case in dynamic mode.
            If Calculated Then

                If RDBCalcStatic.Checked Then

                    Heure1 = TimeSpan.Parse(lvi.SubItems(5).Text)
                    Heure2 = TimeSpan.Parse(lvi.SubItems(8).Text)

                Else

                    If lvi.SubItems(5).Text >= lvi.SubItems(25).Text Then

                        Heure1 = TimeSpan.Parse(lvi.SubItems(5).Text)


                    Else

                        Heure1 = TimeSpan.Parse(lvi.SubItems(25).Text)

                    End If

                    If lvi.SubItems(8).Text <= lvi.SubItems(28).Text Then

                        Heure2 = TimeSpan.Parse(lvi.SubItems(8).Text)

                    Else

                        Heure2 = TimeSpan.Parse(lvi.SubItems(28).Text)

                    End If

                End If

                'tot travail :

                Diff = Heure2 - Heure1
                ' Same rule as the break case: a span whose Hours part is zero or negative gets a
                ' day added. Only Hours and Minutes are written, so a span of 24:30 shows as
                ' 00:30.
                If Diff.Hours <= 0 Then Diff += New TimeSpan(0, 24, 0, 0)

                ' Column 21 is written as HH:mm here, not through FormatDateTime, which keeps it
                ' zero-padded for the "08:00" comparison below.
                lvi.SubItems(21).Text = Diff.Hours.ToString("00") & ":" & Diff.Minutes.ToString("00")


                'retard et depart en avance:

                If Heure1 > TimeSpan.Parse(lvi.SubItems(25).Text) Then

                    'retard

                    Diff = Heure1 - TimeSpan.Parse(lvi.SubItems(25).Text)
                    ' In this single-span case only late arrival is measured against 25; an early
                    ' exit is not computed.
                    Diff = Diff.Subtract(TimeSpan.FromMinutes(CDbl(lvi.SubItems(24).Text)))

                    If Diff.ToString.Contains("-") Or Diff.ToString = "00:00:00" Then

                        'retard(en min <=0 ) non incluss depart en avance

                        lvi.SubItems(22).Text = ""

                    Else

                        lvi.SubItems(22).Text = FormatDateTime(Diff.ToString, DateFormat.ShortTime)

                    End If

                End If
                'heures supp :

                If HourSuppCheckBox.Checked Then

                    ' Same overtime rule as the break case, applied to the single-span total.
                    Calculated = If(lvi.SubItems(8).Text <= lvi.SubItems(28).Text OrElse lvi.SubItems(21).Text < "08:00", 0, 1)

                    If Calculated Then

                        HeureSortieSP = TimeSpan.Parse(lvi.SubItems(28).Text) : HeureSortie = TimeSpan.Parse(lvi.SubItems(8).Text)

                        With lvi

                            Dim dt As TimeSpan = HeureSortie - HeureSortieSP

                            .SubItems(23).Text = FormatDateTime(dt.ToString, DateFormat.ShortTime)

                        End With

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' CalcCheckBox turns the calculation mode radios, the overtime box and the minutes combo on or
    ''' off together.
    ''' </summary>
    Private Sub CalcCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CalcCheckBox.CheckedChanged

        If CalcCheckBox.Checked Then

            RDBCalcStatic.Enabled = True
            RDBCalcDynamic.Enabled = True
            HourSuppCheckBox.Enabled = True
            CmbMinutes.Enabled = True

        Else

            RDBCalcStatic.Enabled = False
            RDBCalcDynamic.Enabled = False
            HourSuppCheckBox.Enabled = False
            CmbMinutes.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The state of CmbMinutes depends only on CalcCheckBox, so toggling the overtime box leaves
    ''' the combo enabled whenever the calculation is on.
    ''' </summary>
    Private Sub HourSuppCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles HourSuppCheckBox.CheckedChanged

        If CalcCheckBox.Checked Then

            ' reglage impaire

            CmbMinutes.Enabled = True

        Else

            CmbMinutes.Enabled = False

        End If

    End Sub

End Class
