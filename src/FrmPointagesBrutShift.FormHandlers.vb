' Drives a form that loads rows from the V_PointBrut table adapter into a grid, filtered by
' company, sorted by a chosen column and direction, and printable afterwards. Changing company
' reloads the personnel and department lists. Every other criterion change hides the current rows
' behind the mat_pers='-1' filter and disables printing, so printing waits for a new search.
' BtnSearch locks the criteria and starts BackgroundWorker1, and the Marquee progress-bar style
' doubles as the busy marker that FormClosing reads. Button1 runs a search on the UI thread and
' unlocks the controls itself.
Imports System.Data.OracleClient
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Threading.Thread

Partial Public Class FrmPointagesBrutShift
    Inherits System.Windows.Forms.Form

    Private Sub Get_Shift()
       
    End Sub

    ''' <summary>
    ''' Checks the range, then locks the criteria controls before starting the worker. The
    ''' department and personnel combos are locked here only when their "all" box is unchecked,
    ''' because a checked box has already disabled them.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' Converting to a short date string and back drops the time of day, so two pickers on the
        ' same day compare equal; for example, 10:00 against 08:00 would otherwise be rejected as
        ' start after end.
        Dim d As Date = DTP1.Value.ToShortDateString
        Dim f As Date = DTP2.Value.ToShortDateString

        If d > f Then
            MsgBox("Vérifier la date", vbInformation + vbOKOnly, My.Application.Info.Title)
            Exit Sub
        End If


        DTP1.Enabled = False
        DTP2.Enabled = False
        CmbSort.Enabled = False
        CmbSortType.Enabled = False
        If CheckBox1.Checked = False Then
            CmbDepartement.Enabled = False
        End If
        If CheckBox3.Checked = False Then
            CmbPersonnel.Enabled = False
        End If
        Pnl1.Enabled = False
        BtnTotalUpdateMotif.Enabled = False
        BtnTotalUpdateShift.Enabled = False

        ' Marquee style marks the form as busy; FormClosing refuses to close while it is set, and
        ' RunWorkerAsync hands 0 to the worker as its argument.
        ProgressBar1.Style = ProgressBarStyle.Marquee
        BackgroundWorker1.RunWorkerAsync(0)


    End Sub

    ''' <summary>
    ''' Closing is cancelled, with a balloon on MainMenu's tray icon, as long as the progress bar is
    ''' still in Marquee style.
    ''' </summary>
    Private Sub FrmPointagesBrutShift_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ProgressBar1.Style = ProgressBarStyle.Marquee Then
            MainMenu.NotifyIcon1.ShowBalloonTip(100, "Attention", "Vous pouvez pas annuler l'opération", ToolTipIcon.Warning)
            e.Cancel = True
        Else

        End If
    End Sub

    Private Sub FrmPointagesBrutShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        ' Companies are loaded first because the personnel and department filters below are built
        ' from CmbCompany.SelectedValue.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position

        ' The filter is set before Fill so the combo lists only this company's staff with
        ' activ_prv 'Oui'; the value is concatenated directly into the filter expression.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position

        TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        ' Under Mono a bound DropDownList shows no row after a Fill: it is put on the binding's department.
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position

        ' If these assignments change the indexes, they raise the sort handlers. CmbSort goes
        ' first, while CmbSortType may still be unselected and fall to DESC; the following
        ' CmbSortType assignment then settles the sort on "mat_pers ASC".
        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0

    End Sub


    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click

        FrmReportPointagesBrutShift.ShowDialog()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sorts on a single key. Indexes 0 to 3 pick mat_pers, nom_pers, lib_dep and lib_srv, and any
    ''' other index, including -1, picks jour. CmbSortType index 0 means ascending and anything else
    ''' descending.
    ''' </summary>
    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged
        Dim C_ord, C_ord_T As String

        If CmbSort.SelectedIndex = 0 Then
            C_ord = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then
            C_ord = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then
            C_ord = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then
            C_ord = "lib_srv"
        Else
            C_ord = "jour"
        End If

        If CmbSortType.SelectedIndex = 0 Then
            C_ord_T = "ASC"
        Else
            C_ord_T = "DESC"
        End If

        ' For example, CmbSort 2 with CmbSortType 1 gives "lib_dep DESC". Unlike Button1, no
        ' secondary jour key is added here.
        V_PointBrutBindingSource.Sort = C_ord & " " & C_ord_T
    End Sub

    ''' <summary>
    ''' Repeats CmbSort's mapping, so a change of either combo rebuilds the same sort string; keep
    ''' the two in step.
    ''' </summary>
    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged
        Dim C_ord, C_ord_T As String

        If CmbSort.SelectedIndex = 0 Then
            C_ord = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then
            C_ord = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then
            C_ord = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then
            C_ord = "lib_srv"
        Else
            C_ord = "jour"
        End If

        If CmbSortType.SelectedIndex = 0 Then
            C_ord_T = "ASC"
        Else
            C_ord_T = "DESC"
        End If

        V_PointBrutBindingSource.Sort = C_ord & " " & C_ord_T
    End Sub

    ''' <summary>
    ''' Runs SaveMemory on every activation and deactivation; any exception is discarded, so a
    ''' change of focus never shows an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The mat_pers='-1' filter hides every loaded row whose mat_pers is not '-1', and
        ' disabling CmdPrint keeps results from the previous criteria from being printed.
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox1.Checked Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            ' When "all departments" is checked, the service checkbox and button are locked (no
            ' service is a criterion). Unchecking restores BtnService only without "all services".
            BtnService.Enabled = False
        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True
            If Not CheckBox2.Checked Then
                BtnService.Enabled = True
            End If
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox2.Checked Then
            BtnService.Enabled = False

        Else
            BtnService.Enabled = True

        End If
    End Sub

    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        FrmAddService.ShowDialog()
    End Sub

    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        ' Clears BtnService's Tag and Text so that no value chosen under the previous department
        ' remains after the department changes.
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox3.Checked Then
            CmbPersonnel.Enabled = False

        Else
            CmbPersonnel.Enabled = True
        End If
    End Sub

    Private Sub FrmPointagesBrutShift_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Select Case True runs the first case whose condition is true. Each shortcut acts only
        ' while its button is enabled, so a key cannot start a print or search the UI currently
        ' forbids.
        Select Case True

            Case e.Control And e.KeyCode = Keys.P


                If CmdPrint.Enabled = True Then
                    CmdPrint_Click(Nothing, Nothing)
                End If

            Case e.KeyCode = Keys.F5

                If BtnSearch.Enabled = True Then
                    BtnSearch_Click(Nothing, Nothing)

                End If
        End Select

    End Sub

    Private Sub DTP1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub PgtsRDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PgtsRDB.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub TotalityRDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalityRDB.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the personnel and department combos for the new company in the same
    ''' filter-then-Fill order as Load, after hiding the old results.
    ''' </summary>
    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False

        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"
        TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position

        TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'"
        TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        CmbDepartement.SelectedIndex = TblDepartementsBindingSource.Position

    End Sub

    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub FrmPointagesBrutShift_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' With multi_cmp_mode off, the company stays fixed at the selection made during Load.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If

        ' An "all" box can be ticked only when its combo shows a value; an empty department or
        ' personnel list leaves CheckBox1 or CheckBox3 disabled.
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

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each formatting event recolours column 9 of every grid row, not just the cell being
    ''' formatted. The column is picked by position, so reordering the grid's columns changes which
    ''' value is coloured.
    ''' </summary>
    Private Sub V_PointBrutDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles V_PointBrutDataGridView.CellFormatting
        Try
            For i As Integer = 0 To V_PointBrutDataGridView.Rows.Count - 1
                ' PR is white, RH light yellow, JF light green and DB light blue. Any other value,
                ' including an empty string, gets the pink "#FFC0C0".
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
            ' A cell holding Nothing throws on ToString and lands here, which stops the loop, so
            ' rows after it keep their previous colour.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Performs the whole search on the UI thread under a wait cursor, locking the same controls as
    ''' BtnSearch and unlocking them at the end.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d As Date = DTP1.Value.ToShortDateString
        Dim f As Date = DTP2.Value.ToShortDateString

        If d > f Then
            MsgBox("Vérifier la date", vbInformation + vbOKOnly, My.Application.Info.Title)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        DTP1.Enabled = False
        DTP2.Enabled = False
        CmbSort.Enabled = False
        CmbSortType.Enabled = False
        If CheckBox1.Checked = False Then
            CmbDepartement.Enabled = False
        End If
        If CheckBox3.Checked = False Then
            CmbPersonnel.Enabled = False
        End If
        Pnl1.Enabled = False
        BtnTotalUpdateMotif.Enabled = False
        BtnTotalUpdateShift.Enabled = False

        Dim C_cod_f, C_cod_f_T As String
        ' Sleep blocks the UI thread for one second after Get_Pointages_BETA returns, before the
        ' grid is sorted and refilled.
        Get_Pointages_BETA()
        Sleep(1000)
        ' "jour" is a secondary key, so each person's days stay in date order. The direction
        ' applies to every column: "mat_pers DESC,jour DESC" sorts mat_pers descending and jour
        ' descending.
        If CmbSort.SelectedIndex = 0 Then
            C_cod_f = "mat_pers,jour"

        ElseIf CmbSort.SelectedIndex = 1 Then
            C_cod_f = "nom_pers,jour"
        ElseIf CmbSort.SelectedIndex = 2 Then
            C_cod_f = "lib_dep,jour"
        ElseIf CmbSort.SelectedIndex = 3 Then
            C_cod_f = "lib_srv,jour"
        Else
            C_cod_f = "jour"
        End If

        If CmbSortType.SelectedIndex = 0 Then
            C_cod_f_T = "ASC"
        Else
            C_cod_f_T = "DESC"
        End If

        ' Each comma gets the direction inserted before it and the direction is also appended. For
        ' example, "nom_pers,jour" with DESC becomes "nom_pers DESC,jour DESC", and a bare "jour"
        ' becomes "jour DESC".
        V_PointBrutBindingSource.Sort = C_cod_f.Replace(",", " " & C_cod_f_T & ",") & " " & C_cod_f_T
        ' This replaces the mat_pers='-1' placeholder, so the grid shows again, limited to the
        ' selected company. Sort and Filter are set before Fill, so the new rows arrive already
        ' ordered.
        V_PointBrutBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'"
        V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)

        ' Printing is enabled only when the filtered grid holds at least one row.
        If V_PointBrutDataGridView.RowCount <= 0 Then
            CmdPrint.Enabled = False

        Else
            CmdPrint.Enabled = True

        End If
        ' Unlocking mirrors the locking above, and again leaves the department and personnel
        ' combos disabled while their "all" box is checked.
        DTP1.Enabled = True
        DTP2.Enabled = True
        CmbSort.Enabled = True
        CmbSortType.Enabled = True
        If CheckBox1.Checked = False Then
            CmbDepartement.Enabled = True
        End If
        If CheckBox3.Checked = False Then
            CmbPersonnel.Enabled = True
        End If
        Pnl1.Enabled = True
        BtnTotalUpdateMotif.Enabled = True
        BtnTotalUpdateShift.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

End Class
