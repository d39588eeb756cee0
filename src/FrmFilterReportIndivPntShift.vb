' Builds one employee's day-by-day attendance rows for a chosen company and period, saves them to
' TblPointBrut and then opens FrmReportIndivPntShift. The load and change handlers keep the
' company combo, the employee combo and TxtMatPers in step, and they save the calculation options
' in My.Settings. BtnValider_Click checks the period, locks the panels and starts
' BackgroundWorker1. Its DoWork runs Get_Pointages, and RunWorkerCompleted unlocks the form and
' shows either the report or the error. Get_Pointages reads each day's schedule into a hidden
' ListView, places the day's punches into four slots, works out hours, lateness and overtime,
' inserts each day and leaves period totals in shared strings. Every query goes through the shared
' ClassCon command, reader and connection, so each step clears the parameters before adding its
' own and closes its reader before the command is reused.
Imports System.ComponentModel
Imports System.Threading
Imports System.Environment
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.Data.SqlClient
Imports System.Security.Permissions
Imports Excel = Microsoft.Office.Interop.Excel
Imports ReflectionDemo
Imports System.Globalization.DateTimeStyles
Public Class FrmFilterReportIndivPntShift
    ''' <summary>
    ''' The period totals are held as "HHH:mm" text such as "042:10". Get_Pointages sets them only
    ''' when calculation is switched on, and it sets strSupp to "000:00" when overtime is off. They
    ''' are Shared, so they outlive the call and the form instance that set them.
    ''' </summary>
    Public Shared strTotalHourWorked As String = ""
    Public Shared strRetard As String = ""
    Public Shared strSupp As String = ""
    ''' <summary>
    ''' Holds "department , service" taken from the first schedule row read. In this file it is
    ''' assigned only while it is empty, so once set it keeps that first value on later runs.
    ''' </summary>
    Public Shared strDepSrv As String = ""
    ''' <summary>
    ''' These eight fields hold the schedule window bounds of the punch row being read. They are
    ''' used only by Get_Pointages_OLD, which reassigns them for each row inside its matching loop.
    ''' </summary>
    Dim DebEnt1 As Date
    Dim FinEnt1 As Date
    Dim DebSrt1 As Date
    Dim FinSrt1 As Date
    Dim DebEnt2 As Date
    Dim FinEnt2 As Date
    Dim DebSrt2 As Date
    Dim FinSrt2 As Date
    Dim ShiftDate As Date
    ''' <summary>
    ''' Serves as an in-memory row table and is never shown. In Get_Pointages each item is one day:
    ''' 0 matricule, 1 name, 2 department, 3 service, 4 day, 5 to 8 the four punch slots (ent1,
    ''' srt1, ent2, srt2), 9 to 16 the window bounds DEB_ENT through FIN_SRT2, 17 DBL_SEANCE, 18
    ''' NIGHT_SHIFT, 19 COD_JOUR, 20 COD_SHIFT, 21 total, 22 lateness, 23 overtime, 24 TOL_RETARD,
    ''' 25 to 28 ENT01, SRT01, ENT02 and SRT02, and 29 TOL_PAUSE.
    ''' </summary>
    Dim ListViewPointages As New ListView
    Private Sub FrmFilterReportIndivPntShift_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The Marquee style works as the "worker running" flag. BtnValider_Click sets it and
        ' RunWorkerCompleted resets it, so while the worker runs a close is refused and a balloon
        ' tip is shown instead.
        If ProgressBar1.Style = ProgressBarStyle.Marquee Then
            MainMenu.NotifyIcon1.ShowBalloonTip(100, "Attention", "Vous pouvez pas annuler l'opération", ToolTipIcon.Warning)
            e.Cancel = True
        Else
        End If
    End Sub
    Private Sub FrmFilterReportIndivPntShift_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The company table must be filled before the combo index is read from its binding source,
        ' or there would be no row to select.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' The company combo is put on its binding's first row once filled, so the staff list starts
        ' filtered to active staff of that company.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"
        ' The filter is set before the fill, so the employee combo only ever lists active staff of
        ' the selected company. Its index then follows the binding's current position.
        TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position
        ' The options are stored as text, where empty or non-empty acts as false or true. Setting
        ' Checked here raises the CheckedChanged handlers further down whenever the value actually
        ' changes, and those handlers save the setting back and set which controls are enabled.
        If My.Settings.str_calc_activ = "" Then
            CalcCheckBox.Checked = False
        Else
            CalcCheckBox.Checked = True
        End If
        ' The sense of str_hour_supp is inverted: an empty value means overtime is on.
        ' HourSuppCheckBox_CheckedChanged stores it the same way.
        If My.Settings.str_hour_supp = "" Then
            HourSuppCheckBox.Checked = True
        Else
            HourSuppCheckBox.Checked = False
        End If
        ' An empty str_calc selects the dynamic mode. Any other value selects the static mode,
        ' whose handler also clears and disables the overtime box.
        If My.Settings.str_calc = "" Then
            RDBCalcDynamic.Checked = True
        Else
            RDBCalcStatic.Checked = True
        End If
        ' When nothing is saved, the overtime threshold defaults to "00", which Get_Pointages
        ' reads as no minimum.
        If My.Settings.str_minutes = "" Then
            CmbMinutes.Text = "00"
        Else
            CmbMinutes.Text = My.Settings.str_minutes
        End If
        ' The threshold combo only matters while overtime is counted, so its enabled state follows
        ' the overtime box.
        If HourSuppCheckBox.Checked = True Then
            CmbMinutes.Enabled = True
        Else
            CmbMinutes.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also reached through F7 from the KeyDown handler with Nothing arguments, which this method
    ''' never reads.
    ''' </summary>
    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        Dim StartDate As Date
        Dim EndDate As Date
        Dim DateDiff As Integer
        Try
            ' Converting through ToShortDateString drops the time of day, so the difference is a
            ' whole number of days. For example, the 1st to the 31st of a month gives 30 and is
            ' allowed, while a span of 31 days is refused.
            StartDate = DTP1.Value.ToShortDateString
            EndDate = DTP2.Value.ToShortDateString
            DateDiff = EndDate.Subtract(StartDate).TotalDays
            If DateDiff > 30 Then
                MsgBox("Vérifier la date,période maximale 31 jours", MsgBoxStyle.Information, My.Application.Info.Title)
                DTP1.Focus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        ' If the date check above throws, the error is ignored and the run still starts.
        Try

            ' The panels are disabled so the options cannot change while the worker reads them.
            ' The Marquee style is also what FormClosing tests, and RunWorkerCompleted undoes all
            ' three changes.
            Pnl1.Enabled = False
            Pnl2.Enabled = False
            ProgressBar1.Style = ProgressBarStyle.Marquee
            ' The argument 0 is never read by DoWork. RunWorkerAsync throws
            ' InvalidOperationException while the worker is still busy, and the catch below shows
            ' that message.
            BackgroundWorker1.RunWorkerAsync(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs each time the form gains or loses focus. Any exception from SaveMemory is ignored so
    ''' that focus changes never fail.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The parameters are positional: each call appends one, so calls must follow the order of the
    ''' "?" marks in CommandText. Callers clear the collection first.
    ''' </summary>
    Private Sub AddParameter(value As Object)
        Dim prm As System.Data.IDbDataParameter = ClassCon.mycommand.CreateParameter()
        ' Only Nothing is replaced by an empty string. A DBNull or any other value is passed
        ' through as it is.
        prm.Value = If(value, "")
        ClassCon.mycommand.Parameters.Add(prm)
    End Sub
    ''' <summary>
    ''' Keeps only the time of day as a fraction of a day and rebuilds a Date on the OLE Automation
    ''' base day. For example, "18:00" gives 0.75, a Date at 18:00. This lets the value be compared
    ''' with the time-only heure column in the night-shift queries.
    ''' </summary>
    Private Shared Function ToTimeOfDayValue(text As String) As Date
        Return Date.FromOADate(CDate(text).TimeOfDay.TotalDays)
    End Function
    ''' <summary>
    ''' Fills the 13 placeholders of the TblPointBrut insert in column order: the company, then
    ''' columns 0 to 8 (matricule, name, department, service, day and the four punch slots), then
    ''' the total, lateness and overtime columns whose indexes the caller passes.
    ''' </summary>
    Private Sub AddPointBrutParameters(item As ListViewItem, totalIndex As Integer, retardIndex As Integer, suppIndex As Integer)
        ClassCon.mycommand.Parameters.Clear()
        AddParameter(CmbCompany.SelectedValue)
        ' Columns 0 to 8 match mat_pers through srt2 in the insert list, so the first nine columns
        ' of the row layout must not move.
        For i As Integer = 0 To 8
            AddParameter(item.SubItems(i).Text)
        Next
        AddParameter(item.SubItems(totalIndex).Text)
        AddParameter(item.SubItems(retardIndex).Text)
        AddParameter(item.SubItems(suppIndex).Text)
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It first clears the company's TblPointBrut rows, then loads one
    ''' schedule row per day, fills the punch slots, optionally calculates each day, inserts it, and
    ''' finally sums the period. Every database error inside the per-row insert is swallowed, but
    ''' errors in the queries propagate to RunWorkerCompleted through e.Error.
    ''' </summary>
    Private Sub Get_Pointages()
        Dim pt_time As Date
        Dim total_min, total_min_retard, total_min_hour_supp As Integer
        Dim StartDate As Date = DTP1.Value
        Dim EndDate As Date = DTP2.Value
        Dim DtJour, DtJourDebut, DtJourFin As Integer
        ' A day code is the year followed by the three-digit day of the year, so the 33rd day of
        ' 2024 becomes 2024033. Codes compare numerically in date order, even across a new year,
        ' which lets "between" select the period.
        DtJourDebut = StartDate.Year & StartDate.DayOfYear.ToString.PadLeft(3, "0")
        DtJourFin = EndDate.Year & EndDate.DayOfYear.ToString.PadLeft(3, "0")
        '== SCRIPT SQL
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' This removes the rows of the whole company, not just those of the selected employee,
            ' so the table holds only the current run's days.
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            .Parameters.Clear()
            AddParameter(CmbCompany.SelectedValue)
            .ExecuteNonQuery()
        End With
        ListViewPointages.Items.Clear()
        '////////////
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' Returns one row per scheduled day of the period for the selected active employee,
            ' along with that day's windows, targets and tolerances.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02,TOL_PAUSE from V_CALENDAR where cod_soc=? and cod_jour between ? and ? and activ_prv='Oui' and mat_pers=?"
            .Parameters.Clear()
            AddParameter(CmbCompany.SelectedValue)
            AddParameter(DtJourDebut)
            AddParameter(DtJourFin)
            AddParameter(CmbPersonnel.SelectedValue)
        End With
        ' The reader shares the connection with the command, so it is closed once all rows have
        ' been copied into the ListView and before the command is reused.
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        While ClassCon.SQLread.Read
            ' Concatenation with & turns a DBNull department or service into empty text instead of
            ' throwing.
            If strDepSrv = "" Then strDepSrv = ClassCon.SQLread.Item(2) & " , " & ClassCon.SQLread.Item(3)
            With ListViewPointages
                .Items.Add(ClassCon.SQLread.Item(0).ToString)
                With .Items(.Items.Count - 1).SubItems
                    .Add(ClassCon.SQLread.Item(1).ToString)
                    .Add(ClassCon.SQLread.Item(2).ToString)
                    .Add(ClassCon.SQLread.Item(3).ToString)
                    ' The day is stored as short-date text. The year-end test further down parses
                    ' it back with CDate.
                    .Add(CDate(ClassCon.SQLread.Item(4).ToString).ToShortDateString)
                    ' These four empty subitems are the punch slots 5 to 8, filled from V_POINTAGE
                    ' below.
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add(ClassCon.SQLread.Item(5).ToString)
                    .Add(ClassCon.SQLread.Item(6).ToString)
                    .Add(ClassCon.SQLread.Item(7).ToString)
                    .Add(ClassCon.SQLread.Item(8).ToString)
                    .Add(ClassCon.SQLread.Item(9).ToString)
                    .Add(ClassCon.SQLread.Item(10).ToString)
                    .Add(ClassCon.SQLread.Item(11).ToString)
                    .Add(ClassCon.SQLread.Item(12).ToString)
                    .Add(ClassCon.SQLread.Item(13).ToString)
                    .Add(ClassCon.SQLread.Item(14).ToString)
                    .Add(ClassCon.SQLread.Item(15).ToString)
                    .Add(ClassCon.SQLread.Item(16).ToString)
                    ' These three empty subitems are the result columns 21 (total), 22 (lateness)
                    ' and 23 (overtime).
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add(ClassCon.SQLread.Item(17).ToString)
                    .Add(ClassCon.SQLread.Item(18).ToString)
                    .Add(ClassCon.SQLread.Item(19).ToString)
                    .Add(ClassCon.SQLread.Item(20).ToString)
                    .Add(ClassCon.SQLread.Item(21).ToString)
                    .Add(ClassCon.SQLread.Item(22).ToString)
                End With
            End With
        End While
        ClassCon.SQLread.Close()
        For Each item As ListViewItem In ListViewPointages.Items
            ' Resetting pt_time to Nothing lets the double-session step below tell whether this
            ' day had any punch at all.
            pt_time = Nothing
            ' A day shift reads every punch of that day code. A night shift reads the evening
            ' punches on its own day and the morning punches on the following day.
            If item.SubItems(18).Text = "False" Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .CommandText = "select heure from V_POINTAGE where cod_soc=? and cod_jour=? and mat_pers=?"
                    .Parameters.Clear()
                    AddParameter(CmbCompany.SelectedValue)
                    ' Column 19 holds COD_JOUR. CInt turns it into the same numeric day code the
                    ' view is filtered on.
                    AddParameter(CInt(item.SubItems(19).Text))
                    AddParameter(item.SubItems(0).Text)
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                While ClassCon.SQLread.Read
                    If ClassCon.SQLread.Item(0).ToString <> "" Then
                        pt_time = ClassCon.SQLread.Item(0).ToString
                        ' A punch inside DEB_ENT..FIN_ENT goes to slot 5, and one inside
                        ' DEB_SRT2..FIN_SRT2 goes to slot 8. Any other punch fills slot 6 first,
                        ' and later ones that differ go to slot 7. For windows 07:00-09:00 and
                        ' 16:00-19:00, punches at 07:52, 12:01, 12:58 and 17:10 give 07:52, 12:01,
                        ' 12:58 and 17:10. The comparisons are done on text, so they order
                        ' correctly only when both sides are zero-padded 24-hour strings.
                        If pt_time.ToShortTimeString >= item.SubItems(9).Text And pt_time.ToShortTimeString <= item.SubItems(10).Text Then
                            item.SubItems(5).Text = pt_time.ToShortTimeString
                        ElseIf pt_time.ToShortTimeString >= item.SubItems(15).Text And pt_time.ToShortTimeString <= item.SubItems(16).Text Then
                            item.SubItems(8).Text = pt_time.ToShortTimeString
                        ElseIf item.SubItems(6).Text = "" Then
                            item.SubItems(6).Text = pt_time.ToShortTimeString
                        ElseIf pt_time.ToShortTimeString <> item.SubItems(6).Text Then
                            item.SubItems(7).Text = pt_time.ToShortTimeString
                        End If
                    End If
                End While
                ClassCon.SQLread.Close()
            Else
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' The evening part runs from the shift's entry-window start to 23:59 on the
                    ' shift's own day. The #..# time literals bound the heure column.
                    .CommandText = "select heure from V_POINTAGE where cod_soc=? and cod_jour=? and mat_pers=? and heure between ? and #23:59#"
                    .Parameters.Clear()
                    AddParameter(CmbCompany.SelectedValue)
                    AddParameter(CInt(item.SubItems(19).Text))
                    AddParameter(item.SubItems(0).Text)
                    ' Column 9 (DEB_ENT) is converted to a time-only Date so that it compares with
                    ' heure in the same way as the #23:59# literal.
                    AddParameter(ToTimeOfDayValue(item.SubItems(9).Text))
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                While ClassCon.SQLread.Read
                    If ClassCon.SQLread.Item(0).ToString <> "" Then
                        ' This uses the same slot rules as the day shift, and pt_time keeps the
                        ' last punch read.
                        pt_time = ClassCon.SQLread.Item(0).ToString
                        If pt_time.ToShortTimeString >= item.SubItems(9).Text And pt_time.ToShortTimeString <= item.SubItems(10).Text Then
                            item.SubItems(5).Text = pt_time.ToShortTimeString
                        ElseIf pt_time.ToShortTimeString >= item.SubItems(15).Text And pt_time.ToShortTimeString <= item.SubItems(16).Text Then
                            item.SubItems(8).Text = pt_time.ToShortTimeString
                        ElseIf item.SubItems(6).Text = "" Then
                            item.SubItems(6).Text = pt_time.ToShortTimeString
                        ElseIf pt_time.ToShortTimeString <> item.SubItems(6).Text Then
                            item.SubItems(7).Text = pt_time.ToShortTimeString
                        End If
                    End If
                End While
                ClassCon.SQLread.Close()
                ' The day after 31 December is day 001 of the next year, while plain +1 would give
                ' a code such as 2024367 that no day has. The test reads the row's month and day,
                ' whatever the culture. BtnValider_Click limits the period to 31 days, so a 31
                ' December inside it belongs to the start year.
                If CDate(item.SubItems(4).Text).Month = 12 AndAlso CDate(item.SubItems(4).Text).Day = 31 Then
                    DtJour = (StartDate.Year + 1) & "001"
                Else
                    ' The string in column 19 plus 1 is a numeric addition, so "2024100" + 1 gives
                    ' 2024101, the next day's code.
                    DtJour = item.SubItems(19).Text + 1
                End If
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' The morning part runs from midnight to the end of the final-exit window on
                    ' the next day's code. This is how a shift that ends after midnight gets its
                    ' exit punch.
                    .CommandText = "select heure from V_POINTAGE where cod_soc=? and cod_jour=? and mat_pers=? and heure between #00:00# and ?"
                    .Parameters.Clear()
                    AddParameter(CmbCompany.SelectedValue)
                    AddParameter(DtJour)
                    AddParameter(item.SubItems(0).Text)
                    ' Column 16 (FIN_SRT2) is the upper bound, so morning punches after the exit
                    ' window are not read at all.
                    AddParameter(ToTimeOfDayValue(item.SubItems(16).Text))
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                While ClassCon.SQLread.Read
                    If ClassCon.SQLread.Item(0).ToString <> "" Then
                        pt_time = ClassCon.SQLread.Item(0).ToString
                        ' A morning punch such as 06:05, with an exit window of 05:30-07:30, lands
                        ' in slot 8 of the evening's row.
                        If pt_time.ToShortTimeString >= item.SubItems(9).Text And pt_time.ToShortTimeString <= item.SubItems(10).Text Then
                            item.SubItems(5).Text = pt_time.ToShortTimeString
                        ElseIf pt_time.ToShortTimeString >= item.SubItems(15).Text And pt_time.ToShortTimeString <= item.SubItems(16).Text Then
                            item.SubItems(8).Text = pt_time.ToShortTimeString
                        ElseIf item.SubItems(6).Text = "" Then
                            item.SubItems(6).Text = pt_time.ToShortTimeString
                        ElseIf pt_time.ToShortTimeString <> item.SubItems(6).Text Then
                            item.SubItems(7).Text = pt_time.ToShortTimeString
                        End If
                    End If
                End While
                ClassCon.SQLread.Close()
            End If
            ' pt_time holds the last punch read for this day (none on a day with no punch). For
            ' double-session days only that punch is re-placed: into slot 6 by the window in
            ' columns 11-12, or into slot 7 by columns 13-14.
            If item.SubItems(17).Text = "True" AndAlso pt_time <> Nothing Then
                If pt_time.ToShortTimeString >= item.SubItems(11).Text AndAlso pt_time.ToShortTimeString <= item.SubItems(12).Text Then
                    item.SubItems(6).Text = pt_time.ToShortTimeString
                ElseIf pt_time.ToShortTimeString >= item.SubItems(13).Text AndAlso pt_time.ToShortTimeString <= item.SubItems(14).Text Then
                    item.SubItems(7).Text = pt_time.ToShortTimeString
                End If
            End If
            ' With calculation off, nothing is computed: columns 21 to 23 stay empty and the
            ' period totals below are skipped.
            If CalcCheckBox.Checked = True Then
                ' When both middle slots are filled, the day is treated as two sessions.
                ' Otherwise, if the first entry and the final exit are both present, it is treated
                ' as a single span.
                If item.SubItems(6).Text <> "" AndAlso item.SubItems(7).Text <> "" Then
                    If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then
                        '=============
                        Dim tAEnt1, tASrt1, tAEnt2, tASrt2 As TimeSpan
                        Dim tAHrst1, tAHtrst2, t_In_1, t_Out_1 As TimeSpan
                        Dim tATotal As TimeSpan
                        '============
                        If RDBCalcStatic.Checked = True Then
                            tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                        Else
                            If item.SubItems(5).Text >= item.SubItems(25).Text Then
                                tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                            Else
                                tAEnt1 = TimeSpan.Parse(item.SubItems(25).Text)
                            End If
                        End If
                        tAHrst1 = TimeSpan.Parse(item.SubItems(6).Text)
                        tAHtrst2 = TimeSpan.Parse(item.SubItems(7).Text)
                        If RDBCalcStatic.Checked = True Then
                            tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                        Else
                            If item.SubItems(8).Text <= item.SubItems(28).Text Then
                                tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                            Else
                                tASrt1 = TimeSpan.Parse(item.SubItems(28).Text)
                            End If
                        End If
                        ' t_In_1 is the first session (first exit minus entry) and t_Out_1 is the
                        ' second (final exit minus return). For example, 08:00-12:00 and
                        ' 13:00-17:00 give 4 h + 4 h = 8 h.
                        t_In_1 = tAHrst1 - tAEnt1
                        t_Out_1 = tASrt1 - tAHtrst2
                        ' A negative span means the session crossed midnight, and adding one day
                        ' corrects it: 22:00 to 02:00 gives -20 h, plus 24 h, which is 4 h.
                        If t_In_1.Hours <= 0 Then
                            t_In_1 = t_In_1 + New TimeSpan(24, 0, 0)
                        End If
                        If t_Out_1.Hours <= 0 Then
                            t_Out_1 = t_Out_1 + New TimeSpan(24, 0, 0)
                        End If
                        ' Rebuilding from Hours and Minutes keeps only the hours and minutes and
                        ' drops any day and second parts before the two sessions are added.
                        tAEnt2 = TimeSpan.Parse(t_In_1.Hours.ToString("00") & ":" & t_In_1.Minutes.ToString("00"))
                        tASrt2 = TimeSpan.Parse(t_Out_1.Hours.ToString("00") & ":" & t_Out_1.Minutes.ToString("00"))
                        tATotal = tAEnt2 + tASrt2
                        Try
                            ' TOL_PAUSE (column 29) is in minutes. "0" means no deduction;
                            ' otherwise it is taken off the total, so 08:30 with 30 becomes 08:00.
                            ' If the conversion fails, the catch leaves column 21 empty.
                            If item.SubItems(29).Text = "0" Then
                                item.SubItems(21).Text = FormatDateTime(CDate(tATotal.ToString), DateFormat.ShortTime)
                            Else
                                item.SubItems(21).Text = CDate(FormatDateTime(CDate(tATotal.ToString), DateFormat.ShortTime)).AddMinutes(-item.SubItems(29).Text)
                            End If
                        Catch ex As Exception
                        End Try
                        ' Lateness is entry past ENT01 plus midday return past ENT02, with
                        ' TOL_RETARD minutes taken off each part separately. A part inside
                        ' tolerance counts as the tolerance, so it adds nothing: 5 and 30
                        ' minutes late with tolerance 10 give 0 + 20 = 20 minutes.
                        If tAEnt1 > TimeSpan.Parse(item.SubItems(25).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(27).Text) Then
                            Dim tAR1, tAR2, tARTotal As TimeSpan
                            tAR1 = tAEnt1 - TimeSpan.Parse(item.SubItems(25).Text)
                            tAR2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(27).Text)
                            If tAR1 < TimeSpan.FromMinutes(item.SubItems(24).Text) Then tAR1 = TimeSpan.FromMinutes(item.SubItems(24).Text)
                            If tAR2 < TimeSpan.FromMinutes(item.SubItems(24).Text) Then tAR2 = TimeSpan.FromMinutes(item.SubItems(24).Text)
                            tARTotal = tAR1.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text)) + tAR2.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))
                            ' A negative result shows a "-" in its text, and an exact zero is
                            ' "00:00:00". Both leave the lateness column empty.
                            If tARTotal.ToString.Contains("-") Or tARTotal.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(tARTotal.ToString), DateFormat.ShortTime)
                            End If
                        ElseIf tAEnt1 > TimeSpan.Parse(item.SubItems(25).Text) AndAlso tAHtrst2 <= TimeSpan.Parse(item.SubItems(27).Text) Then
                            Dim tAR1 As TimeSpan
                            tAR1 = tAEnt1 - TimeSpan.Parse(item.SubItems(25).Text)
                            tAR1 = tAR1.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))
                            If tAR1.ToString.Contains("-") Or tAR1.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(tAR1.ToString), DateFormat.ShortTime)
                            End If
                        ElseIf tAEnt1 <= TimeSpan.Parse(item.SubItems(25).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(27).Text) Then
                            Dim tAR2 As TimeSpan
                            tAR2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(27).Text)
                            tAR2 = tAR2.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))
                            If tAR2.ToString.Contains("-") Or tAR2.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(tAR2.ToString), DateFormat.ShortTime)
                            End If
                        End If
                        ' Overtime is counted when the raw exit text is past SRT02 and the day's
                        ' total is at least "08:00". It is then the raw exit minus SRT02, so SRT02
                        ' 17:00 with an exit at 18:20 gives 01:20. This path applies no CmbMinutes
                        ' threshold.
                        If HourSuppCheckBox.Checked = True Then
                            If item.SubItems(8).Text > item.SubItems(28).Text AndAlso item.SubItems(21).Text >= "08:00" Then
                                Dim tAS1, tAS2, tTS As TimeSpan
                                tAS1 = TimeSpan.Parse(item.SubItems(28).Text)
                                tAS2 = TimeSpan.Parse(item.SubItems(8).Text)
                                tTS = tAS2 - tAS1
                                item.SubItems(23).Text = FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime)
                            End If
                        End If
                    End If
                Else
                    ' The single-span day needs both the first entry (slot 5) and the final exit
                    ' (slot 8). A day with just one middle punch also ends up here.
                    If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then
                        Dim tAEnt1, tASrt1 As TimeSpan
                        Dim tATotal As TimeSpan
                        ' The entry and exit values are chosen the same way as in the two-session
                        ' path: as punched in static mode, and limited to ENT01 and SRT02 in
                        ' dynamic mode.
                        If RDBCalcStatic.Checked = True Then
                            tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                            tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                        Else
                            If item.SubItems(5).Text >= item.SubItems(25).Text Then
                                tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                            Else
                                tAEnt1 = TimeSpan.Parse(item.SubItems(25).Text)
                            End If
                            If item.SubItems(8).Text <= item.SubItems(28).Text Then
                                tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                            Else
                                tASrt1 = TimeSpan.Parse(item.SubItems(28).Text)
                            End If
                        End If
                        ' A night span gets one day added: entry 22:00 and exit 06:00 give -16 h,
                        ' plus 24 h, which is 8 h.
                        tATotal = tASrt1 - tAEnt1
                        If tATotal.Hours <= 0 Then
                            tATotal = tATotal + New TimeSpan(24, 0, 0)
                        End If
                        Try
                            If item.SubItems(29).Text = "0" Then
                                ' The total is written from Hours and Minutes directly. The pause
                                ' deduction goes through CDate and AddMinutes, so 09:00 minus 60
                                ' gives 08:00.
                                item.SubItems(21).Text = tATotal.Hours.ToString("00") & ":" & tATotal.Minutes.ToString("00")
                            Else
                                item.SubItems(21).Text = CDate(tATotal.Hours.ToString("00") & ":" & tATotal.Minutes.ToString("00")).AddMinutes(-item.SubItems(29).Text).ToShortTimeString
                            End If
                        Catch ex As Exception
                        End Try
                        ' Only the entry can be late here, less TOL_RETARD, and a result of zero
                        ' or below leaves column 22 empty.
                        If tAEnt1 > TimeSpan.Parse(item.SubItems(25).Text) Then
                            Dim tAR1 As TimeSpan
                            tAR1 = tAEnt1 - TimeSpan.Parse(item.SubItems(25).Text)
                            tAR1 = tAR1.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))
                            If tAR1.ToString.Contains("-") Or tAR1.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(tAR1.ToString), DateFormat.ShortTime)
                            End If
                        End If
                        If HourSuppCheckBox.Checked = True Then
                            If item.SubItems(8).Text > item.SubItems(28).Text AndAlso item.SubItems(21).Text >= "08:00" Then
                                Dim tAS1, tAS2, tTS As TimeSpan
                                tAS1 = TimeSpan.Parse(item.SubItems(28).Text)
                                tAS2 = TimeSpan.Parse(item.SubItems(8).Text)
                                tTS = tAS2 - tAS1
                                ' The threshold filters overtime: "00" keeps any amount, "30"
                                ' keeps 00:30 or more, and "60" keeps 01:00 or more. So 00:45
                                ' counts under "30" but not under "60", and any other text records
                                ' nothing.
                                If CmbMinutes.Text = "00" Then
                                    item.SubItems(23).Text = FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime)
                                ElseIf CmbMinutes.Text = "30" Then
                                    If FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime) >= "00:30" Then
                                        item.SubItems(23).Text = FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime)
                                    End If
                                ElseIf CmbMinutes.Text = "60" Then
                                    If FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime) >= "01:00" Then
                                        item.SubItems(23).Text = FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Try
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' With PgtsRDB checked, only days with at least one punch are saved. Otherwise
                    ' every scheduled day is saved, including days with empty slots.
                    If PgtsRDB.Checked = True Then
                        If item.SubItems(5).Text <> "" Or item.SubItems(6).Text <> "" Or item.SubItems(7).Text <> "" Or item.SubItems(8).Text <> "" Then
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                            AddPointBrutParameters(item, 21, 22, 23)
                        End If
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        AddPointBrutParameters(item, 21, 22, 23)
                    End If
                    ' Any error on a row is swallowed, so that day is simply missing from
                    ' TblPointBrut and the loop goes on.
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception

            End Try
        Next
        ' The parameters are cleared so the last row's values do not stay attached to the shared
        ' command.
        ClassCon.mycommand.Parameters.Clear()
        ' The totals are only refreshed when calculation is on. Otherwise the shared strings keep
        ' whatever they already held.
        If CalcCheckBox.Checked = True Then
            Try
                For Each item As ListViewItem In ListViewPointages.Items
                    If item.SubItems(21).Text <> "" Then
                        ' Each "HH:mm" value is split at fixed positions into minutes, so "07:30"
                        ' gives 7 × 60 + 30 = 450. This relies on a two-digit hour and the colon
                        ' at index 2.
                        total_min = total_min + ((item.SubItems(21).Text.Substring(0, 2) * 60) + item.SubItems(21).Text.Substring(3, 2))
                    End If
                    If item.SubItems(22).Text <> "" Then
                        total_min_retard = total_min_retard + ((item.SubItems(22).Text.Substring(0, 2) * 60) + item.SubItems(22).Text.Substring(3, 2))
                    End If
                    If item.SubItems(23).Text <> "" Then
                        total_min_hour_supp = total_min_hour_supp + ((item.SubItems(23).Text.Substring(0, 2) * 60) + item.SubItems(23).Text.Substring(3, 2))
                    End If
                Next
                ' The sum in minutes is turned back into hours and minutes: 2530 minutes give 42 h
                ' and 10 min, written "042:10".
                Dim hrs As Integer = total_min \ 60
                Dim mins As Integer = total_min - hrs * 60
                Dim totalheure As String = hrs.ToString("000") & ":" & mins.ToString("00")
                strTotalHourWorked = totalheure
                '++++++++++++=========+++++++++++
                Dim hrs_retard As Integer = total_min_retard \ 60
                Dim mins_retard As Integer = total_min_retard - hrs_retard * 60
                Dim totalheure_retard As String = hrs_retard.ToString("000") & ":" & mins_retard.ToString("00")
                strRetard = totalheure_retard
                '++++++++++++=========+++++++++++
                If HourSuppCheckBox.Checked = True Then
                    Dim hrs_hour_supp As Integer = total_min_hour_supp \ 60
                    Dim mins_hour_supp As Integer = total_min_hour_supp - hrs_hour_supp * 60
                    Dim totalheure_hour_supp As String = hrs_hour_supp.ToString("000") & ":" & mins_hour_supp.ToString("00")
                    strSupp = totalheure_hour_supp
                Else
                    ' When overtime is switched off, its total is reported as zero instead of the
                    ' summed value.
                    strSupp = "000:00"
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' This variant builds rows either from punched days or from every calendar day, then matches
    ''' each punch to its row by employee and day. Its layout differs: columns 11 to 15 hold ENT01,
    ''' SRT01, ENT02, SRT02 and TOL_RETARD, and 9, 10 and 16 hold the total, lateness and overtime.
    ''' It always calculates, with no pause deduction and no overtime threshold.
    ''' </summary>
    Private Sub Get_Pointages_OLD()
        Dim total_min, total_min_retard, total_min_hour_supp As Integer
        Dim StartDate As Date = DTP1.Value
        Dim EndDate As Date = DTP2.Value
        Dim DtJour, DateDebutTrait, DateFinTrait As Integer
        DateDebutTrait = StartDate.Year & StartDate.DayOfYear.ToString.PadLeft(3, "0")
        DateFinTrait = EndDate.Year & EndDate.DayOfYear.ToString.PadLeft(3, "0")
        ' These column lists are added to the punch queries after heure, which puts DEB_ENT at
        ' reader index 6 and TOL_RETARD at index 20.
        Dim req_calendar_time As String = ",DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,ENT01,SRT01,ENT02,SRT02,TOL_RETARD"
        Dim req_calendar_time_null As String = ",DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT"
        '== SCRIPT SQL
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            .Parameters.Clear()
            AddParameter(CmbCompany.SelectedValue)
            .ExecuteNonQuery()
        End With
        ListViewPointages.Items.Clear()
        '////////////
        If PgtsRDB.Checked = True Then
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                ' DISTINCT over the day columns collapses a day's several punches into one row.
                .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=? and cod_jour between ? and ? and activ_prv='Oui' and mat_pers=?"
                .Parameters.Clear()
                AddParameter(CmbCompany.SelectedValue)
                AddParameter(DateDebutTrait)
                AddParameter(DateFinTrait)
                AddParameter(CmbPersonnel.SelectedValue)
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            While ClassCon.SQLread.Read
                If strDepSrv = "" Then strDepSrv = ClassCon.SQLread.Item(2) & " , " & ClassCon.SQLread.Item(3)
                With ListViewPointages
                    .Items.Add(ClassCon.SQLread.Item(0))
                    With .Items(.Items.Count - 1).SubItems
                        .Add(ClassCon.SQLread.Item(1))
                        .Add(ClassCon.SQLread.Item(2))
                        .Add(ClassCon.SQLread.Item(3))
                        .Add(ClassCon.SQLread.Item(4))
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                    End With
                End With
            End While
            ClassCon.SQLread.Close()
        Else
            ' The short-date round trip drops the time of day, so the loop steps through whole
            ' days from the start to the end, inclusive.
            Dim StrtDate As Date = StartDate.ToShortDateString
            Dim EndtDate As Date = EndDate.ToShortDateString
            Dim loopDate As Date = StrtDate
            Do While loopDate <= EndtDate
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' This query is run again for each day and adds one row per returned employee
                    ' record, dated with the loop day.
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui' and mat_pers=?"
                    .Parameters.Clear()
                    AddParameter(CmbCompany.SelectedValue)
                    AddParameter(CmbPersonnel.SelectedValue)
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                While ClassCon.SQLread.Read
                    If strDepSrv = "" Then strDepSrv = ClassCon.SQLread.Item(2) & " , " & ClassCon.SQLread.Item(3)
                    With ListViewPointages
                        .Items.Add(ClassCon.SQLread.Item(0))
                        With .Items(.Items.Count - 1).SubItems
                            .Add(ClassCon.SQLread.Item(1))
                            .Add(ClassCon.SQLread.Item(2))
                            .Add(ClassCon.SQLread.Item(3))
                            .Add(loopDate.Date)
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                        End With
                    End With
                End While
                ClassCon.SQLread.Close()
                loopDate = loopDate.AddDays(1)
            Loop
        End If
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' The punches come ordered by time, so when two punches fall in the same window the
            ' later one overwrites the earlier in that slot.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & req_calendar_time & " from V_POINTAGE where cod_soc=? and cod_jour between ? and ? and activ_prv='Oui' and mat_pers=? order by heure asc"
            .Parameters.Clear()
            AddParameter(CmbCompany.SelectedValue)
            AddParameter(DateDebutTrait)
            AddParameter(DateFinTrait)
            AddParameter(CmbPersonnel.SelectedValue)
        End With
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        While ClassCon.SQLread.Read
            If ListViewPointages.Items.Count = 0 Then
            Else
                ' Each punch is tried against every row but changes only the row with the same
                ' matricule and the same day.
                For Each item As ListViewItem In ListViewPointages.Items
                    Dim pt_time As Date = ClassCon.SQLread.Item(5)
                    DebEnt1 = ClassCon.SQLread.Item(6).ToString
                    FinEnt1 = ClassCon.SQLread.Item(7).ToString
                    DebSrt1 = ClassCon.SQLread.Item(8).ToString
                    FinSrt1 = ClassCon.SQLread.Item(9).ToString
                    DebEnt2 = ClassCon.SQLread.Item(10).ToString
                    FinEnt2 = ClassCon.SQLread.Item(11).ToString
                    DebSrt2 = ClassCon.SQLread.Item(12).ToString
                    FinSrt2 = ClassCon.SQLread.Item(13).ToString
                    If item.SubItems(0).Text = ClassCon.SQLread.Item(0) AndAlso item.SubItems(4).Text = ClassCon.SQLread.Item(4) Then
                        ' The day's targets and tolerance are copied into columns 11 to 15 for the
                        ' calculation below.
                        item.SubItems(11).Text = ClassCon.SQLread.Item(16).ToString
                        item.SubItems(12).Text = ClassCon.SQLread.Item(17).ToString
                        item.SubItems(13).Text = ClassCon.SQLread.Item(18).ToString
                        item.SubItems(14).Text = ClassCon.SQLread.Item(19).ToString
                        item.SubItems(15).Text = ClassCon.SQLread.Item(20).ToString
                        ' On a double-session day all four windows are tested, one for each slot.
                        ' Otherwise only the entry and final-exit windows are used, which leaves
                        ' slots 6 and 7 empty.
                        If ClassCon.SQLread.Item(14).ToString = "True" Then
                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                item.SubItems(5).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt1.ToShortTimeString Then
                                item.SubItems(6).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebEnt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt2.ToShortTimeString Then
                                item.SubItems(7).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                item.SubItems(8).Text = pt_time.ToShortTimeString
                            End If
                        Else
                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                item.SubItems(5).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                item.SubItems(8).Text = pt_time.ToShortTimeString
                            End If
                        End If
                        ' On a night shift, a punch between 00:00 and 07:00 on the shift's own day
                        ' clears slot 8. The second pass below attaches such early punches to the
                        ' previous day's row instead.
                        If ClassCon.SQLread.Item(15).ToString = "True" Then
                            If pt_time.ToShortTimeString >= "00:00" AndAlso pt_time.ToShortTimeString <= "07:00" Then
                                item.SubItems(8).Text = ""
                            End If
                        End If
                    Else
                    End If
                Next
            End If
        End While
        ClassCon.SQLread.Close()
        ' This gives the day after the period end, wrapping 31 December to day 001 of the next
        ' year, so a night shift that ends after the period still finds its morning punches.
        If EndDate.Month = 12 AndAlso EndDate.Day = 31 Then
            DtJour = (EndDate.Year + 1) & "001"
        Else
            DtJour = DateFinTrait + 1
        End If
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' Only night-shift punches between 00:00 and 07:00 are read, from the start day
            ' through the day after the end.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & req_calendar_time_null & " from V_POINTAGE where cod_soc=? and cod_jour between ? and ? and activ_prv='Oui' and mat_pers=? and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00' order by heure asc"
            .Parameters.Clear()
            AddParameter(CmbCompany.SelectedValue)
            AddParameter(DateDebutTrait)
            AddParameter(DtJour)
            AddParameter(CmbPersonnel.SelectedValue)
        End With
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        While ClassCon.SQLread.Read
            If ListViewPointages.Items.Count = 0 Then
            Else
                For Each item As ListViewItem In ListViewPointages.Items
                    Dim pt_time As Date = ClassCon.SQLread.Item(5)
                    DebEnt1 = ClassCon.SQLread.Item(6).ToString
                    FinEnt1 = ClassCon.SQLread.Item(7).ToString
                    DebSrt1 = ClassCon.SQLread.Item(8).ToString
                    FinSrt1 = ClassCon.SQLread.Item(9).ToString
                    DebEnt2 = ClassCon.SQLread.Item(10).ToString
                    FinEnt2 = ClassCon.SQLread.Item(11).ToString
                    DebSrt2 = ClassCon.SQLread.Item(12).ToString
                    FinSrt2 = ClassCon.SQLread.Item(13).ToString
                    Dim pt_date As Date = ClassCon.SQLread.Item(4)
                    ' A morning punch belongs to the row of the day before it, so a punch on day D
                    ' at 06:00 fills row D-1.
                    If item.SubItems(0).Text = ClassCon.SQLread.Item(0) AndAlso item.SubItems(4).Text = pt_date.AddDays(-1) Then
                        If ClassCon.SQLread.Item(14).ToString = "True" Then
                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                item.SubItems(5).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt1.ToShortTimeString Then
                                item.SubItems(6).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebEnt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt2.ToShortTimeString Then
                                item.SubItems(7).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                item.SubItems(8).Text = pt_time.ToShortTimeString
                            End If
                        Else
                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                item.SubItems(5).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                item.SubItems(8).Text = pt_time.ToShortTimeString
                            End If
                        End If
                    Else
                    End If
                Next
            End If
        End While
        ClassCon.SQLread.Close()
        ' The calculation matches Get_Pointages but uses this variant's columns: 11 ENT01, 13
        ' ENT02, 14 SRT02, 15 tolerance, and results in 9, 10 and 16.
        For Each item As ListViewItem In ListViewPointages.Items
            If item.SubItems(6).Text <> "" AndAlso item.SubItems(7).Text <> "" Then
                If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then
                    '=============
                    Dim tAEnt1, tASrt1, tAEnt2, tASrt2 As TimeSpan
                    Dim tAHrst1, tAHtrst2, t_In_1, t_Out_1 As TimeSpan
                    Dim tATotal As TimeSpan
                    '============
                    If RDBCalcStatic.Checked = True Then
                        tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                    Else
                        If item.SubItems(5).Text >= item.SubItems(11).Text Then
                            tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                        Else
                            tAEnt1 = TimeSpan.Parse(item.SubItems(11).Text)
                        End If
                    End If
                    tAHrst1 = TimeSpan.Parse(item.SubItems(6).Text)
                    tAHtrst2 = TimeSpan.Parse(item.SubItems(7).Text)
                    If RDBCalcStatic.Checked = True Then
                        tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                    Else
                        If item.SubItems(8).Text <= item.SubItems(14).Text Then
                            tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                        Else
                            tASrt1 = TimeSpan.Parse(item.SubItems(14).Text)
                        End If
                    End If
                    t_In_1 = tAHrst1 - tAEnt1
                    t_Out_1 = tASrt1 - tAHtrst2
                    If t_In_1.Hours <= 0 Then
                        t_In_1 = t_In_1 + New TimeSpan(24, 0, 0)
                    End If
                    If t_Out_1.Hours <= 0 Then
                        t_Out_1 = t_Out_1 + New TimeSpan(24, 0, 0)
                    End If
                    tAEnt2 = TimeSpan.Parse(t_In_1.Hours.ToString("00") & ":" & t_In_1.Minutes.ToString("00"))
                    tASrt2 = TimeSpan.Parse(t_Out_1.Hours.ToString("00") & ":" & t_Out_1.Minutes.ToString("00"))
                    tATotal = tAEnt2 + tASrt2
                    ' Unlike Get_Pointages, no TOL_PAUSE is taken off the total here.
                    item.SubItems(9).Text = FormatDateTime(CDate(tATotal.ToString), DateFormat.ShortTime)
                    If tAEnt1 > TimeSpan.Parse(item.SubItems(11).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(13).Text) Then
                        Dim tAR1, tAR2, tARTotal As TimeSpan
                        tAR1 = tAEnt1 - TimeSpan.Parse(item.SubItems(11).Text)
                        tAR2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(13).Text)
                        If tAR1 < TimeSpan.FromMinutes(item.SubItems(15).Text) Then tAR1 = TimeSpan.FromMinutes(item.SubItems(15).Text)
                        If tAR2 < TimeSpan.FromMinutes(item.SubItems(15).Text) Then tAR2 = TimeSpan.FromMinutes(item.SubItems(15).Text)
                        tARTotal = tAR1.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text)) + tAR2.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))
                        If tARTotal.ToString.Contains("-") Or tARTotal.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(tARTotal.ToString), DateFormat.ShortTime)
                        End If
                    ElseIf tAEnt1 > TimeSpan.Parse(item.SubItems(11).Text) AndAlso tAHtrst2 < TimeSpan.Parse(item.SubItems(13).Text) Then
                        Dim tAR1 As TimeSpan
                        tAR1 = tAEnt1 - TimeSpan.Parse(item.SubItems(11).Text)
                        tAR1 = tAR1.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))
                        If tAR1.ToString.Contains("-") Or tAR1.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(tAR1.ToString), DateFormat.ShortTime)
                        End If
                    ElseIf tAEnt1 < TimeSpan.Parse(item.SubItems(11).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(13).Text) Then
                        Dim tAR2 As TimeSpan
                        tAR2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(13).Text)
                        tAR2 = tAR2.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))
                        If tAR2.ToString.Contains("-") Or tAR2.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(tAR2.ToString), DateFormat.ShortTime)
                        End If
                    End If
                    If HourSuppCheckBox.Checked = True Then
                        If item.SubItems(8).Text > item.SubItems(14).Text AndAlso item.SubItems(9).Text >= "08:00" Then
                            Dim tAS1, tAS2, tTS As TimeSpan
                            tAS1 = TimeSpan.Parse(item.SubItems(14).Text)
                            tAS2 = TimeSpan.Parse(item.SubItems(8).Text)
                            tTS = tAS2 - tAS1
                            item.SubItems(16).Text = FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime)
                        End If
                    End If
                End If
            Else
                If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then
                    Dim tAEnt1, tASrt1 As TimeSpan
                    Dim tATotal As TimeSpan
                    If RDBCalcStatic.Checked = True Then
                        tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                        tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                    Else
                        If item.SubItems(5).Text >= item.SubItems(11).Text Then
                            tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)
                        Else
                            tAEnt1 = TimeSpan.Parse(item.SubItems(11).Text)
                        End If
                        If item.SubItems(8).Text <= item.SubItems(14).Text Then
                            tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                        Else
                            tASrt1 = TimeSpan.Parse(item.SubItems(14).Text)
                        End If
                    End If
                    tATotal = tASrt1 - tAEnt1
                    If tATotal.Hours <= 0 Then
                        tATotal = tATotal + New TimeSpan(24, 0, 0)
                    End If
                    item.SubItems(9).Text = tATotal.Hours.ToString("00") & ":" & tATotal.Minutes.ToString("00")
                    If tAEnt1 > TimeSpan.Parse(item.SubItems(11).Text) Then
                        Dim tAR1 As TimeSpan
                        tAR1 = tAEnt1 - TimeSpan.Parse(item.SubItems(11).Text)
                        tAR1 = tAR1.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))
                        If tAR1.ToString.Contains("-") Or tAR1.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(tAR1.ToString), DateFormat.ShortTime)
                        End If
                    End If

                    If HourSuppCheckBox.Checked = True Then
                        If item.SubItems(8).Text > item.SubItems(14).Text AndAlso item.SubItems(9).Text >= "08:00" Then
                            Dim tAS1, tAS2, tTS As TimeSpan
                            tAS1 = TimeSpan.Parse(item.SubItems(14).Text)
                            tAS2 = TimeSpan.Parse(item.SubItems(8).Text)
                            tTS = tAS2 - tAS1
                            item.SubItems(16).Text = FormatDateTime(CDate(tTS.ToString), DateFormat.ShortTime)
                        End If
                    End If
                End If
            End If
            Try
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    If PgtsRDB.Checked = True Then
                        If item.SubItems(5).Text <> "" Or item.SubItems(6).Text <> "" Or item.SubItems(7).Text <> "" Or item.SubItems(8).Text <> "" Then
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                            ' Columns 9, 10 and 16 are this layout's total, lateness and overtime,
                            ' and they are passed in that order to fill the insert's last three
                            ' placeholders.
                            AddPointBrutParameters(item, 9, 10, 16)
                        End If
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        AddPointBrutParameters(item, 9, 10, 16)
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception

            End Try
        Next
        ClassCon.mycommand.Parameters.Clear()
        ' The totals are summed from columns 9, 10 and 16 in the same "HH:mm" to minutes way as in
        ' Get_Pointages.
        Try
            For Each item As ListViewItem In ListViewPointages.Items
                If item.SubItems(9).Text <> "" Then
                    total_min = total_min + ((item.SubItems(9).Text.Substring(0, 2) * 60) + item.SubItems(9).Text.Substring(3, 2))
                End If
                If item.SubItems(10).Text <> "" Then
                    total_min_retard = total_min_retard + ((item.SubItems(10).Text.Substring(0, 2) * 60) + item.SubItems(10).Text.Substring(3, 2))
                End If
                If item.SubItems(16).Text <> "" Then
                    total_min_hour_supp = total_min_hour_supp + ((item.SubItems(16).Text.Substring(0, 2) * 60) + item.SubItems(16).Text.Substring(3, 2))
                End If
            Next
            Dim hrs As Integer = total_min \ 60
            Dim mins As Integer = total_min - hrs * 60
            Dim totalheure As String = hrs.ToString("000") & ":" & mins.ToString("00")
            strTotalHourWorked = totalheure
            '++++++++++++=========+++++++++++
            Dim hrs_retard As Integer = total_min_retard \ 60
            Dim mins_retard As Integer = total_min_retard - hrs_retard * 60
            Dim totalheure_retard As String = hrs_retard.ToString("000") & ":" & mins_retard.ToString("00")
            strRetard = totalheure_retard
            '++++++++++++=========+++++++++++
            If HourSuppCheckBox.Checked = True Then
                Dim hrs_hour_supp As Integer = total_min_hour_supp \ 60
                Dim mins_hour_supp As Integer = total_min_hour_supp - hrs_hour_supp * 60
                Dim totalheure_hour_supp As String = hrs_hour_supp.ToString("000") & ":" & mins_hour_supp.ToString("00")
                strSupp = totalheure_hour_supp
            Else
                strSupp = "000:00"
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs after Load, once the bound controls hold their values, so the period defaults and the
    ''' employee sync see the filled data.
    ''' </summary>
    Private Sub FrmFilterReportIndivPntShift_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' DTP1.Tag and DTP2.Tag are bound to the company's Deb_Pnt and Fin_Pnt day numbers. A
            ' start day of 1 keeps the whole period in last month. Any other start day runs from
            ' that day of last month to the end day of this month, so 26 and 25 give the 26th of
            ' last month to the 25th of this one. A day the month lacks is taken as the month's
            ' last day.
            If DTP1.Tag <> "" AndAlso DTP2.Tag <> "" Then
                Dim StartDate As Date = New Date(Today.Date.AddMonths(-1).Year, Today.Date.AddMonths(-1).Month, Math.Min(CInt(DTP1.Tag), Date.DaysInMonth(Today.Date.AddMonths(-1).Year, Today.Date.AddMonths(-1).Month)))
                Dim EndDate As Date
                If DTP1.Tag = "1" Then
                    EndDate = New Date(Today.Date.AddMonths(-1).Year, Today.Date.AddMonths(-1).Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(Today.Date.AddMonths(-1).Year, Today.Date.AddMonths(-1).Month)))
                Else
                    EndDate = New Date(Today.Date.Year, Today.Date.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(Today.Date.Year, Today.Date.Month)))
                End If
                DTP1.Value = StartDate
                DTP2.Value = EndDate
            End If
        Catch ex As Exception

        End Try
        ' With multi-company mode off, the company stays fixed at the row Load selected.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
        Try

            ' A matricule already in TxtMatPers selects that employee. Otherwise the box takes the
            ' combo's current value, and a failed selection is ignored.
            If TxtMatPers.Text <> "" Then
                CmbPersonnel.SelectedValue = TxtMatPers.Text
            Else
                TxtMatPers.Text = CmbPersonnel.SelectedValue
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty box or "0" leaves the selection unchanged. Any other text tries to select that
    ''' matricule, and an error is ignored. Together with CmbPersonnel_SelectedIndexChanged, this
    ''' keeps the box and the combo matching.
    ''' </summary>
    Private Sub TxtMatPers_TextChanged(sender As Object, e As EventArgs) Handles TxtMatPers.TextChanged
        Try
            If TxtMatPers.Text = "" OrElse TxtMatPers.Text = "0" Then
            Else
                CmbPersonnel.SelectedValue = TxtMatPers.Text
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmFilterReportIndivPntShift_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F7 runs the same validation and launch path as the button.
        If e.KeyCode = Keys.F7 Then
            Call BtnValider_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Changing the company refilters and refills the staff list, then selects the binding's
    ''' current row, so an employee of another company cannot stay selected.
    ''' </summary>
    Private Sub CmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCompany.SelectedIndexChanged
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='Oui'"
        TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position
    End Sub

    ''' <summary>
    ''' The text box is only updated while the combo shows an employee, and any conversion error is
    ''' ignored.
    ''' </summary>
    Private Sub CmbPersonnel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        Try
            If CmbPersonnel.Text <> "" Then
                TxtMatPers.Text = CmbPersonnel.SelectedValue
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The overtime box is saved with the inverted sense that Load reads back: empty means on. The
    ''' threshold combo is enabled only while overtime is counted.
    ''' </summary>
    Private Sub HourSuppCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles HourSuppCheckBox.CheckedChanged
        If HourSuppCheckBox.Checked = True Then
            My.Settings.str_hour_supp = ""
            My.Settings.Save()
            CmbMinutes.Enabled = True
        Else
            My.Settings.str_hour_supp = "str_hour_supp"
            My.Settings.Save()
            CmbMinutes.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Choosing static mode saves it, then unchecks and disables the overtime box, so overtime is
    ''' not counted in that mode.
    ''' </summary>
    Private Sub RDBCalcStatic_CheckedChanged(sender As Object, e As EventArgs) Handles RDBCalcStatic.CheckedChanged
        My.Settings.str_calc = "str_calc"
        My.Settings.Save()
        HourSuppCheckBox.Checked = False
        HourSuppCheckBox.Enabled = False
    End Sub

    ''' <summary>
    ''' Choosing dynamic mode saves it and re-enables the overtime box, but leaves it unchecked.
    ''' </summary>
    Private Sub RDBCalcDynamic_CheckedChanged(sender As Object, e As EventArgs) Handles RDBCalcDynamic.CheckedChanged
        My.Settings.str_calc = ""
        My.Settings.Save()
        HourSuppCheckBox.Enabled = True
    End Sub

    ''' <summary>
    ''' This is the master switch for calculation. Turning it off disables both modes, the overtime
    ''' box and the threshold, and saving the state lets Load restore it.
    ''' </summary>
    Private Sub CalcCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CalcCheckBox.CheckedChanged
        If CalcCheckBox.Checked = True Then
            RDBCalcStatic.Enabled = True
            RDBCalcDynamic.Enabled = True
            HourSuppCheckBox.Enabled = True
            If HourSuppCheckBox.Checked = True Then
                CmbMinutes.Enabled = True
            End If
            My.Settings.str_calc_activ = "str_calc_activ"
            My.Settings.Save()
        Else
            RDBCalcStatic.Enabled = False
            RDBCalcDynamic.Enabled = False
            HourSuppCheckBox.Enabled = False
            CmbMinutes.Enabled = False
            My.Settings.str_calc_activ = ""
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' The chosen threshold text is saved exactly as shown, and Get_Pointages compares it with
    ''' "00", "30" and "60".
    ''' </summary>
    Private Sub CmbMinutes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbMinutes.SelectedIndexChanged
        My.Settings.str_minutes = CmbMinutes.Text
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread. Any exception thrown by Get_Pointages is not caught here, so
    ''' it reaches RunWorkerCompleted as e.Error. The final sleep delays completion by half a
    ''' second.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' This BackgroundWorker is a new instance, not BackgroundWorker1, and it is only passed
        ' along.
        Dim worker As BackgroundWorker = New BackgroundWorker()
        BackgroundProcessLogicMethod(worker)
        Call Get_Pointages()
        System.Threading.Thread.Sleep(500)
    End Sub
    ''' <summary>
    ''' Ignores bw, sleeps one millisecond and returns 0, and DoWork discards that result.
    ''' </summary>
    Public Function BackgroundProcessLogicMethod(bw As BackgroundWorker) As Short
        System.Threading.Thread.Sleep(1)
        Return 0
    End Function
    ''' <summary>
    ''' This runs back on the UI thread, and resetting the progress style lets the form close again.
    ''' When Get_Pointages threw, e.Error's message is shown and the report is not opened.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Pnl1.Enabled = True
        Pnl2.Enabled = True
        ProgressBar1.Style = ProgressBarStyle.Blocks
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            FrmReportIndivPntShift.ShowDialog()
        End If
    End Sub
End Class
