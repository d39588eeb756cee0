' Builds a table of attendance rows, one per employee and day, for one company and date range,
' then opens FrmReportCollectPntShift as a dialog. BtnValider_Click checks the range and starts
' BackgroundWorker1, whose DoWork runs Get_Pointages. That method deletes the company's rows in
' TblPointBrut and loads the planned schedule from V_CALENDAR into a ListView built in code, whose
' sub-item columns serve as the working record. It then places each punch from V_POINTAGE into
' entry and exit columns, optionally computes hours, lateness and overtime, and inserts each row
' back into TblPointBrut. The option controls persist their state in My.Settings, and every query
' shares mycommand, whose parameters SetParameters replaces before each execution.
Imports System.Data.OleDb
Public Class FrmFilterReportCollectPntShift
    Public Shared strTotalHourWorked As String = ""
    Public Shared strRetard As String = ""
    Public Shared strSupp As String = ""
    ''' <summary>
    ''' Written only by Get_Pointages_OLD, which stores the department and service of the first row
    ''' it reads, joined by " , ", and only while the field is still empty. Because the field is
    ''' Shared, that value lasts across runs and form instances until something clears it.
    ''' </summary>
    Public Shared strDepSrv As String = ""
    ''' <summary>
    ''' Schedule window bounds used only by Get_Pointages_OLD, which overwrites them from every
    ''' punch row it reads. Get_Pointages uses local variables and column text instead.
    ''' </summary>
    Dim DebEnt1, FinEnt1, DebSrt1, FinSrt1, DebEnt2, FinEnt2, DebSrt2, FinSrt2, ShiftDate As Date
    ''' <summary>
    ''' Working table for Get_Pointages: one item per employee and calendar day. The order of the
    ''' Add calls fixes each column index, so inserting a column shifts every index used later in
    ''' the method.
    ''' </summary>
    Dim ListViewPointages As New ListView
    Private Sub FrmFilterReportCollectPntShift_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The marquee style doubles as the busy flag. BtnValider_Click sets it before starting the
        ' worker and RunWorkerCompleted resets it to Blocks, so the form refuses to close only
        ' while a run is in progress.
        If ProgressBar1.Style = ProgressBarStyle.Marquee Then
            MainMenu.NotifyIcon1.ShowBalloonTip(100, "Attention", "Vous pouvez pas annuler l'opération", ToolTipIcon.Warning)
            e.Cancel = True
        Else
        End If
    End Sub
    Private Sub FrmFilterReportCollectPntShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The company list is filled before the selection, so the combo's index can follow the
        ' binding source's current row.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' Settings store on/off as text: an empty string is one state and any non-empty value the
        ' other. Setting Checked here raises the matching CheckedChanged handler whenever the
        ' value changes, and that handler saves the setting again and updates which controls are
        ' enabled.
        If My.Settings.str_calc_activ = "" Then
            CalcCheckBox.Checked = False
        Else
            CalcCheckBox.Checked = True
        End If
        ' The sense is inverted for str_hour_supp: empty means the overtime box is checked, which
        ' matches what HourSuppCheckBox_CheckedChanged writes.
        If My.Settings.str_hour_supp = "" Then
            HourSuppCheckBox.Checked = True
        Else
            HourSuppCheckBox.Checked = False
        End If


        ' If this makes RDBCalcStatic checked, its handler unchecks and disables HourSuppCheckBox.
        ' A form opened in static mode then starts with overtime off whatever str_hour_supp held,
        ' and that uncheck also stores the off value.
        If My.Settings.str_calc = "" Then
            RDBCalcDynamic.Checked = True
        Else
            RDBCalcStatic.Checked = True
        End If

        If My.Settings.str_minutes = "" Then
            CmbMinutes.Text = "00"
        Else
            CmbMinutes.Text = My.Settings.str_minutes
        End If

        ' This runs after the static/dynamic choice because that choice can clear
        ' HourSuppCheckBox.
        If HourSuppCheckBox.Checked = True Then
            CmbMinutes.Enabled = True
        Else
            CmbMinutes.Enabled = False
        End If
    End Sub
    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Dim NbrDays As Integer
        Dim DateDebut, DateFin As Date
        ' If a conversion in this block throws, the empty Catch lets the run continue without the
        ' range check.
        Try
            ' Converting through the short date text drops the time of day, so the difference is a
            ' whole number of days. Example: 1 to 31 January gives 30 and is accepted, while 1
            ' January to 1 February gives 31 and is refused, so at most 31 calendar days are
            ' reported.
            DateDebut = CDate(DTP1.Value.ToShortDateString)
            DateFin = CDate(DTP2.Value.ToShortDateString)
            NbrDays = DateFin.Subtract(DateDebut).TotalDays
            If NbrDays > 30 Then
                MsgBox("Vérifier la date,période maximale 31 jours", MsgBoxStyle.Information, My.Application.Info.Title)
                DTP1.Focus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Try
            ' Both panels are disabled and the marquee is set before the worker starts;
            ' RunWorkerCompleted undoes all three. RunWorkerAsync raises InvalidOperationException
            ' while a previous run is still busy, and the Catch below shows that message.
            Me.Pnl1.Enabled = False
            Me.Pnl2.Enabled = False
            Me.ProgressBar1.Style = ProgressBarStyle.Marquee

            ' The argument 0 reaches DoWork as e.Argument, which DoWork does not read.
            BackgroundWorker1.RunWorkerAsync(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles both Activated and Deactivate, so SaveMemory runs each time the form gains or loses
    ''' focus. Any exception it throws is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(sender As Object, e As EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Call SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds this company's rows in TblPointBrut for the DTP1–DTP2 range. It runs on the worker
    ''' thread and reads its options from the form's controls. Each row gets its punches placed,
    ''' then its results computed if CalcCheckBox is on, then its insert, before the next row
    ''' starts.
    ''' </summary>
    Private Sub Get_Pointages()
        Dim newJours, DbStart, DbEnd As Integer
        Dim pt_time As Date
        Dim DateDebut As DateTime = DTP1.Value
        Dim DateFin As DateTime = DTP2.Value
        ' A day is coded as the year followed by the three-digit day of year, so the codes sort in
        ' date order across years. Example: 5 February 2024 is day 36, giving "2024" & "036" =
        ' 2024036; 31 December 2024 gives 2024366 and 1 January 2025 gives 2025001.
        DbStart = CInt(DateDebut.Year & DateDebut.DayOfYear.ToString.PadLeft(3, "0"c)) '------DEBUT
        DbEnd = CInt(DateFin.Year & DateFin.DayOfYear.ToString.PadLeft(3, "0"c)) '------FIN

        Dim DateJour As Date
        Dim tAEnt1, tAHrst1, tAHtrst2, tASrt1 As TimeSpan
        Dim t_In_1, t_Out_1, tAEnt2, tASrt2, Day_Shift As TimeSpan
        Dim newent2, newsrt2, newsrt1 As TimeSpan
        Dim oldtime, newtime, Subtotal As TimeSpan
        Dim strDebStart, strFinStart, strTotal, newRetard As TimeSpan
        Dim oldtime2, newtime2, Subtotal2 As TimeSpan

        '####################---------PURGER LA T.TMP----------------###########################
        With mycommand
            .Connection = sqlcon
            ' Removes only this company's earlier results, so afterwards the table holds just this
            ' run for the selected company.
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            SetParameters(CmbCompany.SelectedValue)
            .ExecuteNonQuery()
        End With

        '###################tostart------------------------------------------------
        ListViewPointages.Items.Clear()
        With mycommand
            .Connection = sqlcon
            ' The company is bound as a parameter, while the two integer day codes are
            ' concatenated into the text. The 23 selected columns are copied in order into the
            ' sub-items below, so the select list and the Add calls must change together.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02,TOL_PAUSE from V_CALENDAR where cod_soc=?" & " and cod_jour between " & DbStart & " and " & DbEnd & " and activ_prv='Oui'"
            SetParameters(CmbCompany.SelectedValue)
        End With
        ' This reader over the calendar is closed before the per-row loop reuses mycommand for its
        ' own readers.
        SQLread = mycommand.ExecuteReader
        Do While SQLread.Read
            With ListViewPointages
                ' Sub-item layout: 0 mat_pers, 1 nom_pers, 2 lib_dep, 3 lib_srv, 4 day, 5–8
                ' punches (entry, midday exit, afternoon entry, final exit), 9–16 windows DEB_ENT
                ' to FIN_SRT2, 17 DBL_SEANCE, 18 NIGHT_SHIFT, 19 COD_JOUR, 20 COD_SHIFT, 21–23
                ' results (hours, lateness, overtime), 24 TOL_RETARD, 25 ENT01, 26 SRT01, 27
                ' ENT02, 28 SRT02, 29 TOL_PAUSE.
                .Items.Add(SQLread(0).ToString)
                With .Items(.Items.Count - 1).SubItems
                    .Add(SQLread(1).ToString)
                    .Add(SQLread(2).ToString)
                    .Add(SQLread(3).ToString)
                    ' Stored as short-date text in the current culture.
                    .Add(CDate(SQLread(4).ToString).ToShortDateString)
                    .Add("") '-----------Entree
                    .Add("") '-----------Sortie
                    .Add("") '-----------Entree 2
                    .Add("") '-----------Sortie 2
                    .Add(SQLread(5).ToString)
                    .Add(SQLread(6).ToString)
                    .Add(SQLread(7).ToString)
                    .Add(SQLread(8).ToString)
                    .Add(SQLread(9).ToString)
                    .Add(SQLread(10).ToString)
                    .Add(SQLread(11).ToString)
                    .Add(SQLread(12).ToString)
                    .Add(SQLread(13).ToString)
                    .Add(SQLread(14).ToString)
                    .Add(SQLread(15).ToString)
                    .Add(SQLread(16).ToString)
                    .Add("") '-----------Totale worked
                    .Add("") '-----------Retard
                    .Add("") '-----------Supplementaire
                    .Add(SQLread(17).ToString)
                    .Add(SQLread(18).ToString)
                    .Add(SQLread(19).ToString)
                    .Add(SQLread(20).ToString)
                    .Add(SQLread(21).ToString)
                    .Add(SQLread(22).ToString)
                End With
            End With
        Loop
        SQLread.Close()

        ' Each calendar row is filled, computed and inserted before the next row is touched.
        ' pt_time is reset for each row, so a punch from the previous row cannot reach the
        ' split-shift step.
        For Each item As ListViewItem In ListViewPointages.Items
            '    ^^^^^^^^^^^ --POINTAGES--^^^^^^^^^^^^^^
            pt_time = Nothing
            ' Column 18 (NIGHT_SHIFT) selects the path. A day shift reads every punch on its own
            ' day code. A night shift reads the punches from DEB_ENT to midnight on its own day,
            ' plus those from midnight to FIN_SRT2 on the next day code.
            If item.SubItems(18).Text = "False" Then
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select heure from V_POINTAGE where cod_soc=? and cod_jour=? and mat_pers=?"
                    ' The day code from column 19 is converted to Integer for its parameter, while
                    ' the employee number is matched as text.
                    SetParameters(CmbCompany.SelectedValue, CInt(item.SubItems(19).Text), item.SubItems(0).Text)
                End With
                ' Each punch is compared as short-time text with the windows, in this order.
                ' Inside [DEB_ENT, FIN_ENT] it becomes the entry (column 5), and inside [DEB_SRT2,
                ' FIN_SRT2] the final exit (column 8). Otherwise the first leftover punch fills
                ' column 6 and a later one column 7. Text comparison orders times correctly only
                ' when both sides share one zero-padded format, such as "08:05" against "08:30". A
                ' later punch in the same window overwrites an earlier one, and the query has no
                ' ORDER BY, so the reader's row order decides which punch stays.
                SQLread = mycommand.ExecuteReader
                Do While SQLread.Read
                    ' A null heure reads as empty text and is skipped.
                    If SQLread(0).ToString <> "" Then
                        pt_time = CDate(SQLread(0).ToString)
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
                Loop
                SQLread.Close()
            Else
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select heure from V_POINTAGE where cod_soc=? and cod_jour=? and mat_pers=? and heure between ? and #23:59#"
                    ' Date.FromOADate(0) is the OLE Automation zero date at midnight; adding
                    ' DEB_ENT's TimeOfDay gives a value that carries only that time, which is
                    ' compared with heure up to the #23:59# literal. Example: DEB_ENT 21:30 keeps
                    ' the punches from 21:30 to 23:59 on the shift's own day.
                    SetParameters(CmbCompany.SelectedValue, CInt(item.SubItems(19).Text), item.SubItems(0).Text, Date.FromOADate(0).Add(CDate(item.SubItems(9).Text).TimeOfDay))
                End With
                SQLread = mycommand.ExecuteReader
                ' The placement rules are the same as in the day-shift loop.
                Do While SQLread.Read
                    If SQLread(0).ToString <> "" Then
                        pt_time = CDate(SQLread(0).ToString)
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
                Loop
                SQLread.Close()

                ' The next-day code is normally cod_jour + 1, but on 31 December that gives a code
                ' no day has (2023365 + 1 = 2023366). So 31 December rolls to day 001 of the year
                ' after the start date: 2024 + 1 & "001" gives 2025001.
                DateJour = CDate(item.SubItems(4).Text)
                If DateJour.Month = 12 AndAlso DateJour.Day = 31 Then
                    newJours = DateDebut.Year + 1 & "001"
                Else
                    ' The text of column 19 is converted implicitly for the addition: "2024058" +
                    ' 1 gives 2024059.
                    newJours = item.SubItems(19).Text + 1
                End If

                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select heure from V_POINTAGE where cod_soc=? and cod_jour=? and mat_pers=? and heure between #00:00# and ?"
                    ' This reads the second half of the night: punches from midnight up to
                    ' FIN_SRT2 on the next day code. Example: with FIN_SRT2 at 06:30, a 05:58
                    ' punch on the following day is read for this row.
                    SetParameters(CmbCompany.SelectedValue, newJours, item.SubItems(0).Text, Date.FromOADate(0).Add(CDate(item.SubItems(16).Text).TimeOfDay))
                End With
                SQLread = mycommand.ExecuteReader
                ' These punches go through the same placement, so a punch after midnight lands in
                ' column 8 when it falls in [DEB_SRT2, FIN_SRT2].
                Do While SQLread.Read
                    If SQLread(0).ToString <> "" Then
                        pt_time = CDate(SQLread(0).ToString)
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
                Loop
                SQLread.Close()
            End If

            ' Column 17 is DBL_SEANCE. For split shifts, the value now in pt_time (the most recent
            ' punch assigned above) goes into column 6 if it falls in the midday exit window
            ' [DEB_SRT, FIN_SRT], or into column 7 if it falls in the afternoon entry window
            ' [DEB_ENT2, FIN_ENT2]. A day with no punch has none to place.
            If item.SubItems(17).Text = "True" AndAlso pt_time <> Nothing Then
                If pt_time.ToShortTimeString >= item.SubItems(11).Text AndAlso pt_time.ToShortTimeString <= item.SubItems(12).Text Then
                    item.SubItems(6).Text = pt_time.ToShortTimeString
                ElseIf pt_time.ToShortTimeString >= item.SubItems(13).Text AndAlso pt_time.ToShortTimeString <= item.SubItems(14).Text Then
                    item.SubItems(7).Text = pt_time.ToShortTimeString
                End If
            End If

            '#############################------CALCUL------#########################
            If CalcCheckBox.Checked = True Then
                ' Four-punch path: taken when both midday punches (columns 6 and 7) exist, and it
                ' then also needs the entry and final exit. When either midday punch is missing,
                ' the Else path below times the day from entry to final exit and ignores the other
                ' one.
                If item.SubItems(6).Text <> "" AndAlso item.SubItems(7).Text <> "" Then
                    If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then

                        ' Static mode uses the punch as recorded. Dynamic mode never starts the
                        ' count before ENT01 (column 25): against ENT01 08:00, an 07:50 entry
                        ' counts from 08:00 and an 08:10 entry from 08:10.
                        If RDBCalcStatic.Checked = True Then
                            tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)

                        ElseIf item.SubItems(5).Text >= item.SubItems(25).Text Then
                            tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)

                        Else
                            tAEnt1 = TimeSpan.Parse(item.SubItems(25).Text)

                        End If

                        tAHrst1 = TimeSpan.Parse(item.SubItems(6).Text)
                        tAHtrst2 = TimeSpan.Parse(item.SubItems(7).Text)

                        ' Dynamic mode likewise stops the count at SRT02 (column 28): with SRT02
                        ' 17:00, an 18:15 exit counts as 17:00. The extra time is left to the
                        ' overtime step, which reads the raw punch in column 8.
                        If RDBCalcStatic.Checked = True Then
                            tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                        ElseIf item.SubItems(8).Text <= item.SubItems(28).Text Then
                            tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                        Else
                            tASrt1 = TimeSpan.Parse(item.SubItems(28).Text)
                        End If

                        ' The morning span is midday exit minus entry, and the afternoon span is
                        ' final exit minus afternoon entry. Example: punches at 08:00, 12:00,
                        ' 13:00 and 17:00 give 4:00 and 4:00.
                        t_In_1 = tAHrst1 - tAEnt1
                        t_Out_1 = tASrt1 - tAHtrst2

                        ' A span whose hour part is zero or negative gets 24 hours added. A span
                        ' crossing midnight becomes positive: 02:00 − 22:30 = −20:30, and adding
                        ' 24 h gives 3:30. A span under an hour, such as 0:45, becomes 1.00:45,
                        ' and the next step drops that day part again.
                        If t_In_1.Hours <= 0 Then
                            t_In_1 += New TimeSpan(0, 24, 0, 0, 0)
                        End If

                        If t_Out_1.Hours <= 0 Then
                            t_Out_1 += New TimeSpan(0, 24, 0, 0, 0)
                        End If

                        ' Rebuilding from Hours and Minutes discards the day part and the seconds,
                        ' so 1.00:45 becomes 00:45 and 3:30 stays 03:30.
                        tAEnt2 = TimeSpan.Parse(t_In_1.Hours.ToString("00") & ":" & t_In_1.Minutes.ToString("00"))
                        tASrt2 = TimeSpan.Parse(t_Out_1.Hours.ToString("00") & ":" & t_Out_1.Minutes.ToString("00"))
                        ' Day_Shift adds the two spans; in the earlier example, 4:00 + 4:00 =
                        ' 8:00.
                        Day_Shift = tAEnt2 + tASrt2

                        ' Any failure while converting the total is swallowed and leaves column 21
                        ' empty.
                        Try
                            '--------------------HEURES TRAVAILLEES----------------
                            If item.SubItems(29).Text = "0" Then
                                item.SubItems(21).Text = FormatDateTime(CDate(Day_Shift.ToString), DateFormat.ShortTime)
                            Else
                                item.SubItems(21).Text = CDate(FormatDateTime(CDate(Day_Shift.ToString), DateFormat.ShortTime)).AddMinutes(-CDbl(item.SubItems(29).Text))
                            End If
                        Catch ex As Exception

                        End Try

                        ' Lateness compares the adjusted entry with ENT01 (column 25) and the
                        ' afternoon entry with ENT02 (column 27); TOL_RETARD (column 24) is in
                        ' minutes. At most one of the three branches runs, and none runs when both
                        ' halves are on time.
                        If tAEnt1 > TimeSpan.Parse(item.SubItems(25).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(27).Text) Then
                            '--------------------RETARD-----------------------------------
                            '============================================
                            '============------TOLERENCE--------------------
                            '-----------------------------------------------------------
                            newent2 = tAEnt1 - TimeSpan.Parse(item.SubItems(25).Text)
                            newsrt2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(27).Text)

                            ' When both halves are late, each lateness is first raised to at least
                            ' the tolerance and then reduced by it, so each half adds max(lateness
                            ' − tolerance, 0). Example with a tolerance of 10: a morning 20
                            ' minutes late adds 10 and an afternoon 5 minutes late adds 0, so the
                            ' total is 00:10.
                            If newent2 < TimeSpan.FromMinutes(item.SubItems(24).Text) Then newent2 = TimeSpan.FromMinutes(item.SubItems(24).Text)
                            If newsrt2 < TimeSpan.FromMinutes(item.SubItems(24).Text) Then newsrt2 = TimeSpan.FromMinutes(item.SubItems(24).Text)
                            newsrt1 = newent2.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text)) + newsrt2.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))

                            ' The text of a negative TimeSpan starts with "-". This test, together
                            ' with the exact zero text, blanks any lateness the tolerance absorbs,
                            ' so only a positive remainder is written as a short time.
                            If newsrt1.ToString.Contains("-") Or newsrt1.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(newsrt1.ToString), DateFormat.ShortTime)
                            End If
                            '------------------------------------------------------------------------------------------------------------------
                        ElseIf tAEnt1 > TimeSpan.Parse(item.SubItems(25).Text) AndAlso tAHtrst2 <= TimeSpan.Parse(item.SubItems(27).Text) Then
                            ' Only the morning is late: the lateness is entry minus ENT01 minus
                            ' the tolerance. With ENT01 08:00 and a tolerance of 10, an 08:25
                            ' entry gives 00:15, while an 08:05 entry gives −5 minutes and is
                            ' blanked.
                            newent2 = tAEnt1 - TimeSpan.Parse(item.SubItems(25).Text)
                            newent2 = newent2.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))
                            If newent2.ToString.Contains("-") Or newent2.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(newent2.ToString), DateFormat.ShortTime)
                            End If
                            '-----------------------------------------------------

                        ElseIf tAEnt1 <= TimeSpan.Parse(item.SubItems(25).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(27).Text) Then
                            ' Only the afternoon is late, so the same formula is applied against
                            ' ENT02.
                            newsrt2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(27).Text)
                            newsrt2 = newsrt2.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))

                            If newsrt2.ToString.Contains("-") Or newsrt2.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(newsrt2.ToString), DateFormat.ShortTime)
                            End If
                        End If

                        '--------------SUPPLEMENTAIRE---------------------------
                        If HourSuppCheckBox.Checked = True Then
                            ' Overtime needs a final exit later than SRT02 (column 28) and hours
                            ' worked of at least "08:00", both compared as text. Example: SRT02
                            ' 17:00, an 18:15 exit and 09:00 worked give 01:15. An empty column 21
                            ' sorts below "08:00", so no overtime is written when the total could
                            ' not be computed. This path ignores CmbMinutes.
                            If item.SubItems(8).Text > item.SubItems(28).Text AndAlso Not item.SubItems(21).Text < "08:00" Then

                                oldtime = TimeSpan.Parse(item.SubItems(28).Text)
                                newtime = TimeSpan.Parse(item.SubItems(8).Text)
                                Subtotal = newtime - oldtime
                                item.SubItems(23).Text = FormatDateTime(CDate(Subtotal.ToString), DateFormat.ShortTime)

                            End If
                        End If
                    End If
                Else

                    ' Two-punch path: it needs both the entry (column 5) and the final exit
                    ' (column 8), and a row lacking either keeps empty results.
                    If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then

                        ' Static mode uses both punches as recorded, while dynamic mode clamps the
                        ' entry up to ENT01 and the exit down to SRT02, as in the four-punch path.
                        If RDBCalcStatic.Checked = True Then
                            strDebStart = TimeSpan.Parse(item.SubItems(5).Text)
                            strFinStart = TimeSpan.Parse(item.SubItems(8).Text)
                        Else

                            If item.SubItems(5).Text >= item.SubItems(25).Text Then
                                strDebStart = TimeSpan.Parse(item.SubItems(5).Text)
                            Else
                                strDebStart = TimeSpan.Parse(item.SubItems(25).Text)
                            End If

                            If item.SubItems(8).Text <= item.SubItems(28).Text Then
                                strFinStart = TimeSpan.Parse(item.SubItems(8).Text)
                            Else
                                strFinStart = TimeSpan.Parse(item.SubItems(28).Text)
                            End If
                        End If

                        ' Night example: an entry at 22:00 and an exit at 06:00 give −16:00, which
                        ' the 24-hour correction turns into 08:00. Only Hours and Minutes are
                        ' written, so any day part is dropped.
                        strTotal = strFinStart - strDebStart
                        If strTotal.Hours <= 0 Then strTotal += New TimeSpan(0, 24, 0, 0, 0)

                        Try
                            '--------------------HEURES TRAVAILLEES--------------
                            If item.SubItems(29).Text = "0" Then
                                item.SubItems(21).Text = strTotal.Hours.ToString("00") & ":" & strTotal.Minutes.ToString("00")
                            Else
                                ' TOL_PAUSE is deducted through a Date: 09:00 less 60 minutes
                                ' gives 08:00. A pause larger than the total steps before the
                                ' minimum date and throws, and the Catch then leaves column 21
                                ' empty.
                                item.SubItems(21).Text = CDate(strTotal.Hours.ToString("00") & ":" & strTotal.Minutes.ToString("00")).AddMinutes(-CDbl(item.SubItems(29).Text)).ToShortTimeString
                            End If
                        Catch ex As Exception

                        End Try

                        '------------RETARD---------------
                        If strDebStart > TimeSpan.Parse(item.SubItems(25).Text) Then
                            newRetard = strDebStart - TimeSpan.Parse(item.SubItems(25).Text)
                            newRetard = newRetard.Subtract(TimeSpan.FromMinutes(item.SubItems(24).Text))
                            If newRetard.ToString.Contains("-") Or newRetard.ToString = "00:00:00" Then
                                item.SubItems(22).Text = ""
                            Else
                                item.SubItems(22).Text = FormatDateTime(CDate(newRetard.ToString), DateFormat.ShortTime)
                            End If
                        End If

                        '--------------SUPPLEMENTAIRE---------------------------
                        If HourSuppCheckBox.Checked = True Then
                            If item.SubItems(8).Text > item.SubItems(28).Text AndAlso Not item.SubItems(21).Text < "08:00" Then

                                oldtime2 = TimeSpan.Parse(item.SubItems(28).Text)
                                newtime2 = TimeSpan.Parse(item.SubItems(8).Text)
                                Subtotal2 = newtime2 - oldtime2

                                ' CmbMinutes sets a minimum, compared as short-time text. "00"
                                ' writes any overtime, "30" only 00:30 or more, and "60" only
                                ' 01:00 or more. Example: under "30", 00:20 is dropped and 00:45
                                ' is kept. Any other value writes nothing, and only this two-punch
                                ' path applies the threshold.
                                If CmbMinutes.Text = "00" Then
                                    item.SubItems(23).Text = FormatDateTime(CDate(Subtotal2.ToString), DateFormat.ShortTime)
                                ElseIf CmbMinutes.Text = "30" Then
                                    If FormatDateTime(CDate(Subtotal2.ToString), DateFormat.ShortTime) >= "00:30" Then
                                        item.SubItems(23).Text = FormatDateTime(CDate(Subtotal2.ToString), DateFormat.ShortTime)
                                    End If
                                ElseIf CmbMinutes.Text = "60" Then
                                    If FormatDateTime(CDate(Subtotal2.ToString), DateFormat.ShortTime) >= "01:00" Then
                                        item.SubItems(23).Text = FormatDateTime(CDate(Subtotal2.ToString), DateFormat.ShortTime)
                                    End If
                                End If

                            End If
                        End If
                    End If

                End If
            End If


            ' Each row is inserted on its own, and an exception skips only that row. The 13 values
            ' follow the order of the placeholders in the column list. With PgtsRDB checked, days
            ' without any punch are left out; otherwise every calendar day is stored, including
            ' empty punches.
            Try
                With mycommand
                    .Connection = sqlcon
                    If PgtsRDB.Checked = True Then
                        If item.SubItems(5).Text <> "" Or item.SubItems(6).Text <> "" Or item.SubItems(7).Text <> "" Or item.SubItems(8).Text <> "" Then
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                            SetParameters(CmbCompany.SelectedValue, item.SubItems(0).Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text, item.SubItems(5).Text, item.SubItems(6).Text, item.SubItems(7).Text, item.SubItems(8).Text, item.SubItems(21).Text, item.SubItems(22).Text, item.SubItems(23).Text)
                        End If
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        SetParameters(CmbCompany.SelectedValue, item.SubItems(0).Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text, item.SubItems(5).Text, item.SubItems(6).Text, item.SubItems(7).Text, item.SubItems(8).Text, item.SubItems(21).Text, item.SubItems(22).Text, item.SubItems(23).Text)
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception

            End Try

        Next
        ' Leaves the shared command without parameters for its next user.
        mycommand.Parameters.Clear()

    End Sub
    ''' <summary>
    ''' Rebuilds the same TblPointBrut rows with a narrower column layout. Its rows come either from
    ''' the distinct punch days in V_POINTAGE (PgtsRDB checked) or from every active employee in
    ''' V_PERS for each day of the range. Each punch is matched to rows by scanning the whole list.
    ''' It ignores CalcCheckBox, TOL_PAUSE and CmbMinutes.
    ''' </summary>
    Private Sub Get_Pointages_OLD()
        Dim newJours, DbStart, DbEnd As Integer
        Dim DateDebut As DateTime = DTP1.Value
        Dim DateFin As DateTime = DTP2.Value
        DbStart = CInt(DateDebut.Year & DateDebut.DayOfYear.ToString.PadLeft(3, "0"c)) '------DEBUT
        DbEnd = CInt(DateFin.Year & DateFin.DayOfYear.ToString.PadLeft(3, "0"c)) '------FIN

        ' The reader indices below depend on the order of these field lists. After heure at 5 come
        ' DEB_ENT at 6 through FIN_SRT2 at 13, then DBL_SEANCE 14 and NIGHT_SHIFT 15, then ENT01
        ' 16, SRT01 17, ENT02 18, SRT02 19 and TOL_RETARD 20; the last five appear only in
        ' strChamps.
        Dim strChamps As String = ",DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,ENT01,SRT01,ENT02,SRT02,TOL_RETARD"
        Dim strChampsNuit As String = ",DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT"

        Dim pt_time, DateShift As Date
        Dim tAEnt1, tAHrst1, tAHtrst2, tASrt1 As TimeSpan
        Dim t_In_1, t_Out_1, tAEnt2, tASrt2, Day_Shift As TimeSpan
        Dim newent2, newsrt2, newsrt1 As TimeSpan
        Dim oldtime, newtime, Subtotal As TimeSpan
        Dim strDebStart, strFinStart, strTotal, newRetard As TimeSpan
        Dim oldtime2, newtime2, Subtotal2 As TimeSpan

        '####################---------PURGER LA T.TMP----------------###########################
        With mycommand
            .Connection = sqlcon
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            SetParameters(CmbCompany.SelectedValue)
            .ExecuteNonQuery()
        End With

        '###################---------------------------------------------------------
        ListViewPointages.Items.Clear()
        ' Layout here: 0–4 identity and day, 5–8 punches, 9 hours, 10 lateness, 11–14 ENT01,
        ' SRT01, ENT02 and SRT02, 15 tolerance, 16 overtime.
        If PgtsRDB.Checked = True Then
            With mycommand
                .Connection = sqlcon
                ' DISTINCT gives one row per employee and day that has at least one punch in the
                ' range.
                .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & DbStart & " and " & DbEnd & " and activ_prv='Oui'"
                SetParameters(CmbCompany.SelectedValue)
            End With
            SQLread = mycommand.ExecuteReader
            Do While SQLread.Read
                If strDepSrv = "" Then
                    strDepSrv = SQLread(2) & " , " & SQLread(3)
                End If

                With ListViewPointages
                    .Items.Add(SQLread(0))
                    With .Items(.Items.Count - 1).SubItems
                        .Add(SQLread(1))
                        .Add(SQLread(2))
                        .Add(SQLread(3))
                        .Add(SQLread(4))
                        .Add("") '-----------Entree
                        .Add("") '-----------Sortie
                        .Add("") '-----------Entree 2
                        .Add("") '-----------Sortie 2
                        .Add("") '-----------Totale worked
                        .Add("") '-----------Retard
                        .Add("") '-----------Code entr 1
                        .Add("") '-----------Code sortie 1
                        .Add("") '-----------Code entrée 2
                        .Add("") '-----------Code sortie 2
                        .Add("") '-----------Tolerence Pointage
                        .Add("") '-----------Supplementaire
                    End With
                End With
            Loop
            SQLread.Close()
        Else

            ' Without PgtsRDB, every active employee gets one row per day from DTP1 to DTP2
            ' inclusive, so absences appear too; the employee query runs once per day. Example: 3
            ' days and 40 employees give 120 rows.
            Dim DateDeb As Date = CDate(DateDebut.ToShortDateString)
            Dim DateLimite As Date = CDate(DateFin.ToShortDateString)
            Dim dateboucle As Date = DateDeb
            Do While dateboucle <= DateLimite

                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"
                    SetParameters(CmbCompany.SelectedValue)
                End With
                SQLread = mycommand.ExecuteReader
                Do While SQLread.Read
                    If strDepSrv = "" Then
                        strDepSrv = SQLread(2) & " , " & SQLread(3)
                    End If

                    With ListViewPointages
                        .Items.Add(SQLread(0))
                        With .Items(.Items.Count - 1).SubItems
                            .Add(SQLread(1))
                            .Add(SQLread(2))
                            .Add(SQLread(3))
                            .Add(dateboucle.Date)
                            .Add("") '-----------Entree
                            .Add("") '-----------Sortie
                            .Add("") '-----------Entree 2
                            .Add("") '-----------Sortie 2
                            .Add("") '-----------Totale worked
                            .Add("") '-----------Retard
                            .Add("") '-----------Code entr 1
                            .Add("") '-----------Code sortie 1
                            .Add("") '-----------Code entrée 2
                            .Add("") '-----------Code sortie 2
                            .Add("") '-----------Tolerence Pointage
                            .Add("") '-----------Supplementaire
                        End With
                    End With
                Loop
                SQLread.Close()
                dateboucle = dateboucle.AddDays(1)
            Loop
        End If


        With mycommand
            .Connection = sqlcon
            ' First pass over every punch in the range. Each punch is checked against every list
            ' row, and only rows with the same employee and day are updated, so the work grows
            ' with punches × rows.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & strChamps & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & DbStart & " and " & DbEnd & " and activ_prv='Oui'"
            SetParameters(CmbCompany.SelectedValue)
        End With


        SQLread = mycommand.ExecuteReader
        Do While SQLread.Read
            If Not ListViewPointages.Items.Count = 0 Then
                For Each item As ListViewItem In ListViewPointages.Items
                    '    ^^^^^^^^^^^ --POINTAGES--^^^^^^^^^^^^^^
                    pt_time = CDate(SQLread(5))
                    ' These bounds are parsed for every row visited, whether it matches or not. An
                    ' empty or unreadable window makes CDate throw, which ends the method with
                    ' that exception.
                    DebEnt1 = CDate(SQLread(6).ToString)
                    FinEnt1 = CDate(SQLread(7).ToString)
                    DebSrt1 = CDate(SQLread(8).ToString)
                    FinSrt1 = CDate(SQLread(9).ToString)
                    DebEnt2 = CDate(SQLread(10).ToString)
                    FinEnt2 = CDate(SQLread(11).ToString)
                    DebSrt2 = CDate(SQLread(12).ToString)
                    FinSrt2 = CDate(SQLread(13).ToString)
                    If item.SubItems(0).Text = SQLread(0) AndAlso item.SubItems(4).Text = SQLread(4) Then

                        ' Schedule codes and the tolerance come from the punch rows, so only a row
                        ' that has at least one punch of its own day gets them.
                        item.SubItems(11).Text = SQLread(16).ToString
                        item.SubItems(12).Text = SQLread(17).ToString
                        item.SubItems(13).Text = SQLread(18).ToString
                        item.SubItems(14).Text = SQLread(19).ToString
                        item.SubItems(15).Text = SQLread(20).ToString
                        ' A split shift (DBL_SEANCE) uses four windows in order. Other shifts use
                        ' only the entry and final-exit windows and ignore all other punches. A
                        ' later punch in the same window replaces an earlier one.
                        If SQLread(14).ToString = "True" Then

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

                        ' On a night-shift day, any punch between 00:00 and 07:00 (text
                        ' comparison) blanks this row's final exit, even a punch placed in another
                        ' column. The second pass below gives early-morning punches to the
                        ' previous day's row.
                        If SQLread(15).ToString = "True" Then
                            If pt_time.ToShortTimeString >= "00:00" AndAlso pt_time.ToShortTimeString <= "07:00" Then
                                item.SubItems(8).Text = ""
                            End If
                        End If

                    Else

                    End If
                Next 'ePOINTAGES
            End If

        Loop
        SQLread.Close()

        ' Same 31 December roll-over as in Get_Pointages, here from the end date.
        If DateFin.Month = 12 AndAlso DateFin.Day = 31 Then
            newJours = DateFin.Year + 1 & "001"
        Else
            newJours = DbEnd + 1
        End If

        With mycommand
            .Connection = sqlcon
            ' Second pass: night-shift punches from 00:00 to 07:00, up to the day after the range.
            ' They come in ascending time, so a later punch overwrites an earlier one in the same
            ' window.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & strChampsNuit & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & DbStart & " and " & newJours & " and activ_prv='Oui' and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
            SetParameters(CmbCompany.SelectedValue)
        End With


        SQLread = mycommand.ExecuteReader
        Do While SQLread.Read
            If Not ListViewPointages.Items.Count = 0 Then
                For Each item As ListViewItem In ListViewPointages.Items
                    '    ^^^^^^^^^^^ --POINTAGES--^^^^^^^^^^^^^^
                    pt_time = CDate(SQLread(5))
                    DebEnt1 = CDate(SQLread(6).ToString)
                    FinEnt1 = CDate(SQLread(7).ToString)
                    DebSrt1 = CDate(SQLread(8).ToString)
                    FinSrt1 = CDate(SQLread(9).ToString)
                    DebEnt2 = CDate(SQLread(10).ToString)
                    FinEnt2 = CDate(SQLread(11).ToString)
                    DebSrt2 = CDate(SQLread(12).ToString)
                    FinSrt2 = CDate(SQLread(13).ToString)
                    DateShift = CDate(SQLread(4))
                    ' A punch goes to the row dated one day earlier: a 05:50 punch on 6 March
                    ' lands on the 5 March row. Early punches on the first day of the range have
                    ' no earlier row and change nothing. newJours extends the query one day past
                    ' the range, so the last day's night shift gets its morning exit.
                    If item.SubItems(0).Text = SQLread(0) AndAlso CDate(item.SubItems(4).Text) = DateShift.AddDays(-1) Then

                        If SQLread(14).ToString = "True" Then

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
                Next 'ePOINTAGES
            End If

        Loop
        SQLread.Close()

        '#############################------CALCUL------######################### BOUCLE1------
        For Each item As ListViewItem In ListViewPointages.Items

            If item.SubItems(6).Text <> "" AndAlso item.SubItems(7).Text <> "" Then
                If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then

                    If RDBCalcStatic.Checked = True Then
                        tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)

                    ElseIf item.SubItems(5).Text >= item.SubItems(11).Text Then
                        tAEnt1 = TimeSpan.Parse(item.SubItems(5).Text)

                    Else
                        tAEnt1 = TimeSpan.Parse(item.SubItems(11).Text)

                    End If

                    tAHrst1 = TimeSpan.Parse(item.SubItems(6).Text)
                    tAHtrst2 = TimeSpan.Parse(item.SubItems(7).Text)

                    If RDBCalcStatic.Checked = True Then
                        tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                    ElseIf item.SubItems(8).Text <= item.SubItems(14).Text Then
                        tASrt1 = TimeSpan.Parse(item.SubItems(8).Text)
                    Else
                        tASrt1 = TimeSpan.Parse(item.SubItems(14).Text)
                    End If

                    t_In_1 = tAHrst1 - tAEnt1
                    t_Out_1 = tASrt1 - tAHtrst2

                    If t_In_1.Hours <= 0 Then
                        t_In_1 += New TimeSpan(0, 24, 0, 0, 0)
                    End If

                    If t_Out_1.Hours <= 0 Then
                        t_Out_1 += New TimeSpan(0, 24, 0, 0, 0)
                    End If

                    tAEnt2 = TimeSpan.Parse(t_In_1.Hours.ToString("00") & ":" & t_In_1.Minutes.ToString("00"))
                    tASrt2 = TimeSpan.Parse(t_Out_1.Hours.ToString("00") & ":" & t_Out_1.Minutes.ToString("00"))
                    Day_Shift = tAEnt2 + tASrt2

                    '--------------------HEURES TRAVAILLEES----------------
                    item.SubItems(9).Text = FormatDateTime(CDate(Day_Shift.ToString), DateFormat.ShortTime)

                    If tAEnt1 > TimeSpan.Parse(item.SubItems(11).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(13).Text) Then
                        '--------------------RETARD-----------------------------------
                        '============================================
                        '============------TOLERENCE--------------------
                        '-----------------------------------------------------------
                        newent2 = tAEnt1 - TimeSpan.Parse(item.SubItems(11).Text)
                        newsrt2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(13).Text)

                        If newent2 < TimeSpan.FromMinutes(item.SubItems(15).Text) Then newent2 = TimeSpan.FromMinutes(item.SubItems(15).Text)
                        If newsrt2 < TimeSpan.FromMinutes(item.SubItems(15).Text) Then newsrt2 = TimeSpan.FromMinutes(item.SubItems(15).Text)
                        newsrt1 = newent2.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text)) + newsrt2.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))

                        If newsrt1.ToString.Contains("-") Or newsrt1.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(newsrt1.ToString), DateFormat.ShortTime)
                        End If
                        '------------------------------------------------------------------------------------------------------------------
                    ElseIf tAEnt1 > TimeSpan.Parse(item.SubItems(11).Text) AndAlso tAHtrst2 < TimeSpan.Parse(item.SubItems(13).Text) Then
                        newent2 = tAEnt1 - TimeSpan.Parse(item.SubItems(11).Text)
                        newent2 = newent2.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))
                        If newent2.ToString.Contains("-") Or newent2.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(newent2.ToString), DateFormat.ShortTime)
                        End If
                        '-----------------------------------------------------

                    ElseIf tAEnt1 < TimeSpan.Parse(item.SubItems(11).Text) AndAlso tAHtrst2 > TimeSpan.Parse(item.SubItems(13).Text) Then
                        newsrt2 = tAHtrst2 - TimeSpan.Parse(item.SubItems(13).Text)
                        newsrt2 = newsrt2.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))

                        If newsrt2.ToString.Contains("-") Or newsrt2.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(newsrt2.ToString), DateFormat.ShortTime)
                        End If
                    End If

                    '--------------SUPPLEMENTAIRE---------------------------
                    If HourSuppCheckBox.Checked = True Then
                        If item.SubItems(8).Text > item.SubItems(14).Text AndAlso Not item.SubItems(9).Text < "08:00" Then

                            oldtime = TimeSpan.Parse(item.SubItems(14).Text)
                            newtime = TimeSpan.Parse(item.SubItems(8).Text)
                            Subtotal = newtime - oldtime
                            item.SubItems(16).Text = FormatDateTime(CDate(Subtotal.ToString), DateFormat.ShortTime)

                        End If
                    End If
                End If
            Else

                If item.SubItems(5).Text <> "" AndAlso item.SubItems(8).Text <> "" Then

                    If RDBCalcStatic.Checked = True Then
                        strDebStart = TimeSpan.Parse(item.SubItems(5).Text)
                        strFinStart = TimeSpan.Parse(item.SubItems(8).Text)
                    Else

                        If item.SubItems(5).Text >= item.SubItems(11).Text Then
                            strDebStart = TimeSpan.Parse(item.SubItems(5).Text)
                        Else
                            strDebStart = TimeSpan.Parse(item.SubItems(11).Text)
                        End If

                        If item.SubItems(8).Text <= item.SubItems(14).Text Then
                            strFinStart = TimeSpan.Parse(item.SubItems(8).Text)
                        Else
                            strFinStart = TimeSpan.Parse(item.SubItems(14).Text)
                        End If
                    End If

                    strTotal = strFinStart - strDebStart
                    If strTotal.Hours <= 0 Then strTotal += New TimeSpan(0, 24, 0, 0, 0)
                    '--------------------HEURES TRAVAILLEES--------------
                    item.SubItems(9).Text = strTotal.Hours.ToString("00") & ":" & strTotal.Minutes.ToString("00")

                    '------------RETARD---------------
                    If strDebStart > TimeSpan.Parse(item.SubItems(11).Text) Then
                        newRetard = strDebStart - TimeSpan.Parse(item.SubItems(11).Text)
                        newRetard = newRetard.Subtract(TimeSpan.FromMinutes(item.SubItems(15).Text))
                        If newRetard.ToString.Contains("-") Or newRetard.ToString = "00:00:00" Then
                            item.SubItems(10).Text = ""
                        Else
                            item.SubItems(10).Text = FormatDateTime(CDate(newRetard.ToString), DateFormat.ShortTime)
                        End If
                    End If

                    '--------------SUPPLEMENTAIRE---------------------------
                    If HourSuppCheckBox.Checked = True Then
                        If item.SubItems(8).Text > item.SubItems(14).Text AndAlso Not item.SubItems(9).Text < "08:00" Then

                            oldtime2 = TimeSpan.Parse(item.SubItems(14).Text)
                            newtime2 = TimeSpan.Parse(item.SubItems(8).Text)
                            Subtotal2 = newtime2 - oldtime2
                            item.SubItems(16).Text = FormatDateTime(CDate(Subtotal2.ToString), DateFormat.ShortTime)

                        End If
                    End If
                End If

            End If


            ' Same insert rule as in Get_Pointages, with columns 9, 10 and 16 mapped to
            ' hour_total, retard and hour_supp.
            Try
                With mycommand
                    .Connection = sqlcon
                    If PgtsRDB.Checked = True Then
                        If item.SubItems(5).Text <> "" Or item.SubItems(6).Text <> "" Or item.SubItems(7).Text <> "" Or item.SubItems(8).Text <> "" Then
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                            SetParameters(CmbCompany.SelectedValue, item.SubItems(0).Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text, item.SubItems(5).Text, item.SubItems(6).Text, item.SubItems(7).Text, item.SubItems(8).Text, item.SubItems(9).Text, item.SubItems(10).Text, item.SubItems(16).Text)
                        End If
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        SetParameters(CmbCompany.SelectedValue, item.SubItems(0).Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text, item.SubItems(5).Text, item.SubItems(6).Text, item.SubItems(7).Text, item.SubItems(8).Text, item.SubItems(9).Text, item.SubItems(10).Text, item.SubItems(16).Text)
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception

            End Try

        Next 'eBOUCLE1
        mycommand.Parameters.Clear()

    End Sub
    ''' <summary>
    ''' Replaces the shared command's parameters with the given values, in order. Every parameter is
    ''' named "?", so only its position links a value to a placeholder, and callers must pass values
    ''' in the order their placeholders appear in CommandText. Nothing becomes an empty string, so a
    ''' combo with no selection binds "" rather than a null.
    ''' </summary>
    Private Sub SetParameters(ByVal ParamArray values() As Object)
        mycommand.Parameters.Clear()
        For Each value As Object In values
            mycommand.Parameters.AddWithValue("?", If(value, String.Empty))
        Next
    End Sub
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' With multi-company mode off, the combo stays on the company selected in Load.
    ''' </summary>
    Private Sub FrmFilterReportCollectPntShift_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
    End Sub
    Private Sub FrmFilterReportCollectPntShift_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F7 runs the same check and background run as BtnValider; that handler does not use its
        ' sender or event arguments.
        If e.KeyCode = Keys.F7 Then
            Call BtnValider_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The stored value is inverted: "" means overtime is on. CmbMinutes matters only while
    ''' overtime is on, so whether it is enabled follows this box.
    ''' </summary>
    Private Sub HourSuppCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HourSuppCheckBox.CheckedChanged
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
    ''' CheckedChanged is raised both when the button becomes checked and when it is cleared, so
    ''' this handler also runs on a switch to dynamic. Either way it unchecks and disables the
    ''' overtime box, and RDBCalcDynamic_CheckedChanged re-enables that box but does not re-check
    ''' it.
    ''' </summary>
    Private Sub RDBCalcStatic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDBCalcStatic.CheckedChanged
        My.Settings.str_calc = "str_calc"
        My.Settings.Save()
        HourSuppCheckBox.Checked = False
        HourSuppCheckBox.Enabled = False
    End Sub
    Private Sub RDBCalcDynamic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDBCalcDynamic.CheckedChanged
        My.Settings.str_calc = ""
        My.Settings.Save()
        HourSuppCheckBox.Enabled = True
    End Sub
    Private Sub CalcCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalcCheckBox.CheckedChanged
        ' Turning calculation off disables every calculation option. Turning it on enables them
        ' again, and enables CmbMinutes only when overtime is checked. The two mode buttons keep
        ' their checked state either way.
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
    Private Sub CmbMinutes_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbMinutes.SelectedIndexChanged
        ' Saves the chosen threshold for the next Load; Get_Pointages acts only on "00", "30" and
        ' "60".
        My.Settings.str_minutes = CmbMinutes.Text
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Runs on a thread-pool thread. Get_Pointages does all the database work here, and a fixed 500
    ''' ms pause follows before RunWorkerCompleted is raised. An exception ends the work early.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim backgroundWorker As New System.ComponentModel.BackgroundWorker
        BackgroundProcessLogicMethod(backgroundWorker)

        Call Get_Pointages()

        System.Threading.Thread.Sleep(500)

    End Sub
    Public Function BackgroundProcessLogicMethod(ByVal bw As System.ComponentModel.BackgroundWorker) As Short
        System.Threading.Thread.Sleep(1)
        Return 0
    End Function

    ''' <summary>
    ''' Raised on the UI thread. The panels are re-enabled either way, and resetting the style lets
    ''' the form close again. An exception from Get_Pointages arrives here as e.Error: its message
    ''' is shown and the report is not opened.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Me.Pnl1.Enabled = True
        Me.Pnl2.Enabled = True
        Me.ProgressBar1.Style = ProgressBarStyle.Blocks
        '===============start pointage

        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            FrmReportCollectPntShift.ShowDialog()
        End If
        '===============end pointage


    End Sub
End Class
