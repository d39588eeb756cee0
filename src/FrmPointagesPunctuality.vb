' Builds a per-person, per-day punch report for one company and shows it in a grid. A search first
' deletes the company's rows in TblPointBrut and lists the person-days to report. It then attaches
' each day's punch times to those rows, works out on and off durations from them, and writes one
' row per person-day back to TblPointBrut. The grid then reloads from V_PointBrut, sorted and
' filtered by company, and in single-person mode the on and off totals are summed into two shared
' strings. Changing the dates, company, person, department, scope boxes or radio buttons hides the
' grid's rows and disables printing until the next search. All database work shares mycommand,
' sqlcon and SQLread, so each reader is closed and the parameters cleared before the command is
' reused.
Imports System.Threading
Imports System.Data.OleDb
Public Class FrmPointagesPunctuality

    ''' <summary>
    ''' Serves as a working table of person-day rows during a search: sub-item 0 is mat_pers, 1
    ''' nom_pers, 2 lib_dep, 3 lib_srv, 4 the day, and 5 the space-separated punch times filled in
    ''' by the matching pass.
    ''' </summary>
    Dim ListViewPointages As New ListView
    ''' <summary>
    ''' Shared, so these totals can be read without a reference to this form. BtnSearch_Click writes
    ''' them as hhh:mm only after a single-person search and blanks them when the sum fails. A group
    ''' search leaves the previous values in place.
    ''' </summary>
    Public Shared strTotalHourOn As String = ""
    Public Shared strTotalHourOff As String = ""
    ''' <summary>
    ''' Runs four stages that each depend on the one before: delete the company's old rows, list the
    ''' person-days, attach punches, then compute and insert. The punch stage only attaches times to
    ''' rows already listed, so a punch for a person or day outside the list is never stored.
    ''' </summary>
    Private Sub Get_Pointages()
        Dim d1, d2 As DateTime
        Dim dd1, dd2 As Integer

        d1 = DTP1.Value
        d2 = DTP2.Value
        ' Writes the year followed by the day of year padded to three digits, so day 45 gives the
        ' year's digits then 045. Later days are therefore always larger numbers, even across a
        ' year change, which the cod_jour BETWEEN tests rely on. These numbers are concatenated
        ' into the SQL text rather than bound.
        dd1 = d1.Year & d1.DayOfYear.ToString.PadLeft(3, "0")
        dd2 = d2.Year & d2.DayOfYear.ToString.PadLeft(3, "0")

        With mycommand
            .Connection = sqlcon

            ' Removes every row of this company before rebuilding, whatever the date range or
            ' scope, so rows from an earlier search never mix with the new ones in the grid.
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
            .ExecuteNonQuery()
            .Parameters.Clear()

        End With

        ' Emptied so rows listed by a previous search are not matched again.
        ListViewPointages.Items.Clear()
        ' With PgtsRDB, only person-days that have at least one punch are listed. DISTINCT
        ' collapses several punches of a person on the same day into one row.
        If PgtsRDB.Checked Then
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                ' OleDb binds each "?" by the order in which parameters are added, so cod_soc goes
                ' first, then the department and then the service or person, exactly in
                ' placeholder order. The date numbers are part of the text and take no slot.
                .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
                If CheckBox3.Checked Then
                    ' CheckBox3 checked means a group search. Inside it, CheckBox1 selects every
                    ' department whatever CheckBox2 says. CheckBox2 alone selects a whole
                    ' department. With both off, the search covers one department and one service.
                    If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " and cod_dep=?"
                        .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))
                    ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'"
                    ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                        .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(BtnService.Tag))
                    ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'"

                    End If
                Else
                    ' Individual search: the person code comes from CmbPersonnel.Tag, and the
                    ' department and service choices are ignored.
                    .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " and mat_pers=?"
                    .Parameters.AddWithValue("?", Convert.ToString(CmbPersonnel.Tag))

                End If

            End With
            ' The reader must be closed before the shared command runs again, which is done after
            ' the loop.
            SQLread = mycommand.ExecuteReader
            While SQLread.Read()

                With ListViewPointages
                    ' Items.Add creates sub-item 0 with mat_pers, and each following Add fills the
                    ' next index, so the column order here fixes the indexes used everywhere
                    ' below.
                    .Items.Add(SQLread(0))
                    With .Items.Item(.Items.Count - 1).SubItems
                        .Add(SQLread(1))
                        .Add(SQLread(2))
                        .Add(SQLread(3))
                        .Add(SQLread(4))
                        ' Empty slot for the punch list. It stays empty if no punch matches, and
                        ' that row is later stored with blank on and off times.
                        .Add("")
                    End With
                End With
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
        Else
            ' Without PgtsRDB, every active person in scope gets one row for each calendar day
            ' from start to end inclusive, punched or not. The ToShortDateString round trip drops
            ' the time of day, so the loop steps over whole days. With a three-day range and 10
            ' people, the query runs three times and lists 30 rows.
            Dim startDate As Date = CDate(d1.ToShortDateString)
            Dim endDate As Date = CDate(d2.ToShortDateString)
            Dim currentDate As Date = startDate
            ' The same people query is re-run for each day, and each run appends a full set of
            ' rows stamped with that day.
            Do While currentDate <= endDate
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
                    If CheckBox3.Checked Then
                        If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and cod_dep=?"
                            .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))
                        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"
                        ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                            .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))
                            .Parameters.AddWithValue("?", Convert.ToString(BtnService.Tag))
                        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"

                        End If
                    Else
                        .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and mat_pers=?"
                        .Parameters.AddWithValue("?", Convert.ToString(CmbPersonnel.Tag))

                    End If
                End With
                SQLread = mycommand.ExecuteReader
                While SQLread.Read()

                    With ListViewPointages
                        .Items.Add(SQLread(0))
                        With .Items.Item(.Items.Count - 1).SubItems
                            .Add(SQLread(1))
                            .Add(SQLread(2))
                            .Add(SQLread(3))
                            ' The day is stored as text. Punches are attached later by comparing
                            ' this text with the jour column of the punch query, so both must
                            ' render the day in the same form.
                            .Add(CStr(currentDate.Date))
                            .Add("")
                        End With
                    End With
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()

                ' Advancing by one day ends the loop once currentDate passes endDate. If the start
                ' equals the end, exactly one day is listed.
                currentDate = currentDate.AddDays(1)

            Loop
        End If
        ' Fetches every single punch in range and scope, one row per punch, with the same scope
        ' conditions as the listing queries. Ordering by heure ascending appends each day's times
        ' in chronological order, and the in/out pairing below depends on that.
        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
            If CheckBox3.Checked Then
                If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " and cod_dep=?" & " order by heure asc"
                    .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))

                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " order by heure asc"

                ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?" & " order by heure asc"
                    .Parameters.AddWithValue("?", Convert.ToString(CmbDepartement.Tag))
                    .Parameters.AddWithValue("?", Convert.ToString(BtnService.Tag))

                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " order by heure asc"

                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dd1 & " and " & dd2 & " and activ_prv='Oui'" & " and mat_pers=?" & " order by heure asc"
                .Parameters.AddWithValue("?", Convert.ToString(CmbPersonnel.Tag))

            End If

        End With
        SQLread = mycommand.ExecuteReader
        ' Each punch is compared with every listed row, so the work grows with punches times rows.
        While SQLread.Read()

            ' An empty row list leaves nothing to attach punches to, so the punch is skipped.
            If ListViewPointages.Items.Count() = 0 Then

            Else
                For Each LV As ListViewItem In ListViewPointages.Items
                    ' Person and day must both match. In the every-day mode this is what leaves
                    ' unpunched days with an empty list.
                    If LV.SubItems(0).Text = SQLread(0) AndAlso LV.SubItems(4).Text = SQLread(4) Then

                        ' Column 5 is heure, converted to a Date so that only its short time text
                        ' is appended.
                        Dim pt_time As Date = SQLread(5)

                        ' Each append adds a leading space, so a day reads " 08:00 12:00" and the
                        ' first character is stripped before the list is parsed.
                        LV.SubItems(5).Text = LV.SubItems(5).Text & " " & pt_time.ToShortTimeString

                    End If
                Next
            End If
        End While
        SQLread.Close()
        mycommand.Parameters.Clear()

        ' Declared outside the loop, so the time spans keep their values from one row to the next
        ' unless a branch below assigns them.
        Dim hrOn, hrOff As String
        Dim time_OnHM As TimeSpan
        Dim time_On As TimeSpan
        Dim time_Off As TimeSpan
        Dim time_OffHM As TimeSpan
        ' A failure on one row, whether parsing its times or inserting it, is counted and the loop
        ' moves on. Only the last message is kept for the summary.
        Dim rowErrors As Integer = 0
        Dim lastRowError As String = ""
        For Each LVI As ListViewItem In ListViewPointages.Items
            Try
                hrOn = ""
                hrOff = ""

                Dim d As String()
                Dim strHRa As String
                Dim PunchesLength As String = ""
                If LVI.SubItems(5).Text <> "" Then
                    ' Drops the leading space: " 08:00 12:00" becomes "08:00 12:00". This text is
                    ' also what is stored as point_brut.
                    strHRa = LVI.SubItems(5).Text.Substring(1, LVI.SubItems(5).Text.Length - 1)
                Else
                    strHRa = LVI.SubItems(5).Text
                End If
                d = Nothing
                Dim chaine As String = strHRa
                PunchesLength = ""
                ' Splitting on spaces gives d(0), d(1), ... in time order, so even indexes are ins
                ' and odd indexes are outs.
                d = chaine.Split(" ")
                If chaine <> "" Then
                    ' PunchesLength is the length of the punch list with its spaces removed. Each punch is a
                    ' five-character HH:mm time, so PunchesLength is five times the punch count: "08:00 12:00
                    ' 13:00 17:00" gives 20, which is four punches.
                    PunchesLength = chaine.Replace(" ", "").Length
                    ' Punches are taken in pairs as in and out. An even count (PunchesLength = 10, 20, ...)
                    ' adds each pair to time_On and each gap between pairs to time_Off. An odd
                    ' count (15, 25, ...) also adds the stretch from the end of the last pair to
                    ' the trailing punch to time_Off. Only lists of 2 to 21 punches match a
                    ' branch.
                    If PunchesLength = "10" Or PunchesLength = "15" Then
                        ' For "08:00 12:00", time_On is 4h. With a third punch at 13:00, time_Off
                        ' is 13:00 minus 12:00, or 1h.
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0))
                        If PunchesLength = "15" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1))
                        Else
                            ' A single pair has no gap, so off time is zero. That zero later
                            ' formats as "00:00" and is blanked.
                            time_Off = TimeSpan.Parse("0")
                        End If
                    ElseIf PunchesLength = "20" Or PunchesLength = "25" Then
                        ' For 08:00 12:00 13:00 17:00, on time is 4h + 4h = 8h and off time is
                        ' 13:00 - 12:00 = 1h. A fifth punch at 18:00 (PunchesLength = 25) adds another hour
                        ' off, for 2h in all.
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2)))
                        If PunchesLength = "25" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1))

                        End If
                    ElseIf PunchesLength = "30" Or PunchesLength = "35" Then
                        ' Every branch from here on follows the same pattern with one more pair.
                        ' The odd variant adds the gap to the trailing punch, so 21 punches read
                        ' up to d(20).
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4)))
                        If PunchesLength = "35" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3)))
                        End If
                    ElseIf PunchesLength = "40" Or PunchesLength = "45" Then
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6)))
                        If PunchesLength = "45" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5)))
                        End If
                    ElseIf PunchesLength = "50" Or PunchesLength = "55" Then
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8)))
                        If PunchesLength = "55" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7)))
                        End If

                    ElseIf PunchesLength = "60" Or PunchesLength = "65" Then
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10)))
                        If PunchesLength = "65" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9)))
                        End If

                    ElseIf PunchesLength = "70" Or PunchesLength = "75" Then
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12)))
                        If PunchesLength = "75" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11)))
                        End If

                    ElseIf PunchesLength = "80" Or PunchesLength = "85" Then
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12))) + (TimeSpan.Parse(d(15)) - TimeSpan.Parse(d(14)))
                        If PunchesLength = "85" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13)))
                        End If

                    ElseIf PunchesLength = "90" Or PunchesLength = "95" Then
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12))) + (TimeSpan.Parse(d(15)) - TimeSpan.Parse(d(14))) + (TimeSpan.Parse(d(17)) - TimeSpan.Parse(d(16)))
                        If PunchesLength = "95" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15))) + (TimeSpan.Parse(d(18)) - TimeSpan.Parse(d(17)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15)))
                        End If

                    ElseIf PunchesLength = "100" Or PunchesLength = "105" Then
                        ' Ten pairs, the longest list any branch handles. Its odd variant adds a
                        ' trailing eleventh gap from d(19) to d(20).
                        time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12))) + (TimeSpan.Parse(d(15)) - TimeSpan.Parse(d(14))) + (TimeSpan.Parse(d(17)) - TimeSpan.Parse(d(16))) + (TimeSpan.Parse(d(19)) - TimeSpan.Parse(d(18)))
                        If PunchesLength = "105" Then
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15))) + (TimeSpan.Parse(d(18)) - TimeSpan.Parse(d(17))) + (TimeSpan.Parse(d(20)) - TimeSpan.Parse(d(19)))
                        Else
                            time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15))) + (TimeSpan.Parse(d(18)) - TimeSpan.Parse(d(17)))
                        End If
                    End If
                    ' Adds a day when the Hours part is zero or negative. A night pair from 22:00
                    ' to 06:00 gives -16h, which becomes 8h. A positive half hour becomes 24:30,
                    ' whose Hours part is 0 again, so the next step still yields 00:30.
                    If time_On.Hours <= 0 Then
                        time_On += New TimeSpan(0, 24, 0, 0, 0)
                    End If
                    If time_Off.Hours <= 0 Then
                        time_Off += New TimeSpan(0, 24, 0, 0, 0)
                    End If
                    ' Rebuilds the span from its Hours and Minutes parts only, which drops any
                    ' whole day, including the one added above, and drops any seconds.
                    time_OnHM = TimeSpan.Parse(time_On.Hours.ToString("00") & ":" & time_On.Minutes.ToString("00"))
                    time_OffHM = TimeSpan.Parse(time_Off.Hours.ToString("00") & ":" & time_Off.Minutes.ToString("00"))

                    ' The "HH:mm:ss" text of the span is turned into a time of day and formatted
                    ' as short time (HH:mm). A zero duration therefore becomes "00:00" and is
                    ' stored as blank.
                    If FormatDateTime(CDate(time_OnHM.ToString), DateFormat.ShortTime) = "00:00" Then
                        hrOn = ""
                    Else
                        hrOn = FormatDateTime(CDate(time_OnHM.ToString), DateFormat.ShortTime)
                    End If
                    If FormatDateTime(CDate(time_OffHM.ToString), DateFormat.ShortTime) = "00:00" Then
                        hrOff = ""
                    Else
                        hrOff = FormatDateTime(CDate(time_OffHM.ToString), DateFormat.ShortTime)
                    End If

                    ' A single punch (PunchesLength = 5) matches no branch above, so whatever time_On and
                    ' time_Off hold is not used and both are blanked. A single pair (PunchesLength = 10) has
                    ' no gap, so its off time is blanked as well.
                    If PunchesLength < 10 Then
                        ' Blanking here, after the formatting above, means single-punch days are
                        ' stored with no on or off time whatever the spans held.
                        hrOn = ""
                        hrOff = ""

                    ElseIf PunchesLength < 15 Then
                        hrOff = ""

                    End If

                Else
                    ' An empty punch list, as on an unpunched day in the every-day mode, is stored
                    ' with blank on and off times.
                    hrOn = ""
                    hrOff = ""

                End If

                With mycommand
                    .Connection = sqlcon
                    ' Writes one row per listed person-day. point_brut receives the raw punch
                    ' list, and ent1 and srt1 receive the on and off durations as HH:mm or blank.
                    .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut,ent1,srt1)values(?,?,?,?,?,?,?,?,?)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Convert.ToString(CmbCompany.Tag))
                    .Parameters.AddWithValue("?", LVI.SubItems(0).Text)
                    .Parameters.AddWithValue("?", LVI.SubItems(1).Text)
                    .Parameters.AddWithValue("?", LVI.SubItems(2).Text)
                    .Parameters.AddWithValue("?", LVI.SubItems(3).Text)
                    .Parameters.AddWithValue("?", LVI.SubItems(4).Text)
                    .Parameters.AddWithValue("?", strHRa)
                    ' Spaces are removed from the formatted times before they are stored.
                    .Parameters.AddWithValue("?", hrOn.Replace(" ", ""))
                    .Parameters.AddWithValue("?", hrOff.Replace(" ", ""))
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                ' The row is skipped, and the remaining rows are still processed and inserted.
                rowErrors += 1
                lastRowError = ex.Message
            End Try
        Next
        ' Leaves the shared command without the last insert's nine parameters.
        mycommand.Parameters.Clear()
        If rowErrors > 0 Then
            ' One summary message after the loop reports the number of skipped days and the last
            ' error text.
            MsgBox(rowErrors & " journée(s) non enregistrée(s) : " & lastRowError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        ' Compares the date parts only. A start after the end is rejected, and equal dates are
        ' allowed, giving a one-day search.
        If DateTime.Compare(CDate(DTP1.Value.ToShortDateString), CDate(DTP2.Value.ToShortDateString)) > 0 Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim SortColumn As String
        Dim SortType As String
        Dim minutesOn, minutesOff As Integer

        ' The department and person boxes are only disabled, and later re-enabled, when their
        ' scope makes them active, so a box already disabled by a check box stays disabled.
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

        Get_Pointages()
        ' Blocks the UI thread for one second between writing the rows and reloading the grid.
        System.Threading.Thread.Sleep(1000)

        ' Each sort choice also sorts by jour within the chosen column. Any index outside 0 to 3
        ' sorts by jour alone.
        If CmbSort.SelectedIndex = 0 Then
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
            SortType = "ASC"
        Else
            SortType = "DESC"
        End If

        ' Puts the direction after every column. "mat_pers,jour" with DESC becomes "mat_pers
        ' DESC,jour DESC", and "jour" with no comma becomes "jour DESC".
        V_PointBrutBindingSource.Sort = SortColumn.Replace(",", " " & SortType & ",") & " " & SortType

        ' Replaces the "mat_pers='-1'" filter that the criteria handlers set, which makes this
        ' company's rows visible again.
        V_PointBrutBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"

        ' Filter and sort are set before the Fill, and the Fill reads the rows Get_Pointages has
        ' just inserted.
        V_PointBrutTableAdapter.Fill(EnrollPntDataSet.V_PointBrut)

        ' Printing is only offered when the reload produced rows.
        If V_PointBrutDataGridView.RowCount <= 0 Then
            CmdPrint.Enabled = False
        Else
            CmdPrint.Enabled = True
        End If

        DTP1.Enabled = True
        DTP2.Enabled = True
        CmbSort.Enabled = True
        CmbSortType.Enabled = True

        If CheckBox1.Checked = False Then
            CmbDepartement.Enabled = True
        End If

        ' Totals are computed only for a single-person search.
        If CheckBox3.Checked = False Then
            CmbPersonnel.Enabled = True
            Try
                For i As Integer = 0 To V_PointBrutDataGridView.Rows.Count - 1
                    If V_PointBrutDataGridView.Rows(i).Cells(6).Value.ToString <> "" Then
                        ' Reads cell 6 as HH:mm: characters 0 and 1 are hours and characters 3 and
                        ' 4 are minutes. "08:30" adds 510 minutes. Blank cells add nothing.
                        minutesOn += (CDbl(V_PointBrutDataGridView.Rows(i).Cells(6).Value.ToString.Substring(0, 2)) * 60) + CDbl(V_PointBrutDataGridView.Rows(i).Cells(6).Value.ToString.Substring(3, 2))
                    End If

                    If V_PointBrutDataGridView.Rows(i).Cells(7).Value.ToString <> "" Then
                        minutesOff += (CDbl(V_PointBrutDataGridView.Rows(i).Cells(7).Value.ToString.Substring(0, 2)) * 60) + CDbl(V_PointBrutDataGridView.Rows(i).Cells(7).Value.ToString.Substring(3, 2))

                    End If
                Next
                ' Integer division splits the minute total. 975 minutes gives 16 hours and 15
                ' minutes, written "016:15".
                Dim hn_On As Integer = minutesOn \ 60
                Dim mn_On As Integer = minutesOn - hn_On * 60

                ' The "000" format pads hours to three digits. Totals of 1000 hours or more simply
                ' show more digits.
                strTotalHourOn = hn_On.ToString("000") & ":" & mn_On.ToString("00")

                Dim hn_Off As Integer = minutesOff \ 60
                Dim mn_Off As Integer = minutesOff - hn_Off * 60

                strTotalHourOff = hn_Off.ToString("000") & ":" & mn_Off.ToString("00")

            Catch ex As Exception
                ' Any failure, such as a cell not in HH:mm form, blanks both totals and reports it
                ' instead of showing a partial sum.
                strTotalHourOn = ""
                strTotalHourOff = ""
                MsgBox("Impossible de calculer les totaux : " & ex.Message, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End Try
        End If
        Pnl1.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmPointagesPunctuality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The company list is filled and selected first, because the personnel and department
        ' filters below read CmbCompany.Tag.
        TblSocieteTableAdapter.Fill(EnrollPntDataSet.TblSociete)
        CmbCompany.SelectedIndex = TblSocieteBindingSource.Position
        ' Only active people (activ_prv = 'Oui') are offered, matching the activ_prv condition in
        ' every search query.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'" & " and activ_prv='Oui'"
        TblPersonnelTableAdapter.Fill(EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position
        TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"
        TblDepartementsTableAdapter.Fill(EnrollPntDataSet.TblDepartements)
        ' Under Mono a bound DropDownList shows no row after a Fill: it is put on the binding's department.
        CmbDepartement.SelectedIndex = TblDepartementsBindingSource.Position
        ' Setting these indexes can raise the sort handlers, which then apply the default sort,
        ' mat_pers ascending, to the binding source.
        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0

    End Sub

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click

        ' A group search prints one report, and an individual search prints the per-person report.
        If CheckBox3.Checked = True Then
            FrmReportPointagesPunctuality.ShowDialog()
        Else
            FrmReportPointagesPunctualityIndiv.ShowDialog()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-sorts rows already loaded without a new search. Unlike the search, it sorts by the chosen
    ''' column only, with no jour tie-break.
    ''' </summary>
    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged

        Dim SortColumn As String
        Dim SortType As String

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
            SortType = "ASC"
        Else
            SortType = "DESC"
        End If

        V_PointBrutBindingSource.Sort = SortColumn & " " & SortType

    End Sub

    ''' <summary>
    ''' Mirrors the sort-column handler, so changing either combo applies the combined sort at once.
    ''' </summary>
    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged

        Dim SortColumn As String
        Dim SortType As String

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
            SortType = "ASC"
        Else
            SortType = "DESC"
        End If

        V_PointBrutBindingSource.Sort = SortColumn & " " & SortType

    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        ' Runs on every activation and deactivation of the form. Any exception is ignored, so a
        ' failure here never reaches the user.
        Try
            ' Reduce memory ram
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' Hides the current results behind a filter on mat_pers '-1' and disables printing, so a
        ' report always matches the criteria of the last search.
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' All departments: the department, the whole-department box and the service button no
        ' longer affect any query, so they are disabled.
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            BtnService.Enabled = False
        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True

            ' The service button comes back only when the department-and-service scope applies,
            ' that is, with CheckBox2 unchecked.
            If CheckBox2.Checked = False Then
                BtnService.Enabled = True
            End If
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' A whole department needs no service, so the service picker is disabled.
        If CheckBox2.Checked = True Then
            BtnService.Enabled = False
        Else
            BtnService.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' BtnService.Tag is what the department-and-service queries bind as cod_srv.
    ''' </summary>
    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click

        FrmAddService.ShowDialog()
    End Sub

    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged

        ' Clears the chosen service whenever the department changes. Until a new one is picked,
        ' the department-and-service query binds an empty service code.
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' The person combo only matters in an individual search, that is, with CheckBox3
        ' unchecked.
        If CheckBox3.Checked = True Then
            CmbPersonnel.Enabled = False
        Else
            CmbPersonnel.Enabled = True
        End If
    End Sub

    Private Sub FrmPointagesPunctuality_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown


        ' Select Case True runs the first case that holds. Ctrl+P and F5 act only when the
        ' matching button is enabled, and the handlers are called with Nothing because neither
        ' reads sender or e.
        Select Case True
            Case e.Control And e.KeyCode = Keys.P
                If CmdPrint.Enabled Then CmdPrint_Click(Nothing, Nothing)
            Case e.KeyCode = Keys.F5
                If BtnSearch.Enabled Then BtnSearch_Click(Nothing, Nothing)
        End Select

    End Sub

    Private Sub DTP1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged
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

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub FrmPointagesPunctuality_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' When multi_cmp_mode is off, the company cannot be changed.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
        ' The all-departments box is only usable when a department is shown, and the group-search
        ' box only when a person is shown.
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

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

    End Sub

    Private Sub LblCodSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged

        ' Reloads the people and departments for the company code shown in the label, keeping only
        ' active people as in the load step, and re-selects the binding positions.
        TblPersonnelBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "' and activ_prv='Oui'"
        TblPersonnelTableAdapter.Fill(EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position
        TblDepartementsBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'"
        TblDepartementsTableAdapter.Fill(EnrollPntDataSet.TblDepartements)
        CmbDepartement.SelectedIndex = TblDepartementsBindingSource.Position

    End Sub

    ''' <summary>
    ''' Runs once per formatted cell, and each run restyles cell 8 of every row. Any exception, for
    ''' example from a row with no value in that cell, ends the pass silently.
    ''' </summary>
    Private Sub V_PointBrutDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles V_PointBrutDataGridView.CellFormatting
        Try

            For i As Integer = 0 To V_PointBrutDataGridView.Rows.Count - 1

                ' Each known code in cell 8 gets its own background colour, and any other value
                ' gets the pink one.
                If V_PointBrutDataGridView.Rows(i).Cells(8).Value.ToString = "PR" Then
                    V_PointBrutDataGridView.Rows(i).Cells(8).Style.BackColor = Color.White
                ElseIf V_PointBrutDataGridView.Rows(i).Cells(8).Value.ToString = "RH" Then
                    V_PointBrutDataGridView.Rows(i).Cells(8).Style.BackColor = ColorTranslator.FromHtml("#ffffc0")
                ElseIf V_PointBrutDataGridView.Rows(i).Cells(8).Value.ToString = "JF" Then
                    V_PointBrutDataGridView.Rows(i).Cells(8).Style.BackColor = ColorTranslator.FromHtml("#c0ffc0")
                ElseIf V_PointBrutDataGridView.Rows(i).Cells(8).Value.ToString = "DB" Then
                    V_PointBrutDataGridView.Rows(i).Cells(8).Style.BackColor = Color.LightBlue
                Else
                    V_PointBrutDataGridView.Rows(i).Cells(8).Style.BackColor = ColorTranslator.FromHtml("#FFC0C0")

                End If

            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the on and off computation of Get_Pointages for one stored punch list and shows both
    ''' results in a message box. It takes the list from the sixth selected cell and applies none of
    ''' the blanking rules.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If V_PointBrutDataGridView.Rows.Count > 0 Then

            Dim d As String()
            Dim strHRa As String = V_PointBrutDataGridView.SelectedCells(5).Value
            Dim PunchesLength As String = ""
            Dim time_On As TimeSpan
            Dim time_Off As TimeSpan
            d = Nothing
            Dim chaine As String = strHRa
            PunchesLength = ""
            d = chaine.Split(" ")
            ' No leading space is stripped here, because point_brut is stored without one.
            If chaine <> "" Then
                PunchesLength = chaine.Replace(" ", "").Length
                If PunchesLength = "10" Or PunchesLength = "15" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0))
                    If PunchesLength = "15" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1))
                    Else
                        time_Off = TimeSpan.Parse("0")
                    End If
                ElseIf PunchesLength = "20" Or PunchesLength = "25" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2)))
                    If PunchesLength = "25" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1))

                    End If
                ElseIf PunchesLength = "30" Or PunchesLength = "35" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4)))
                    If PunchesLength = "35" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3)))
                    End If
                ElseIf PunchesLength = "40" Or PunchesLength = "45" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6)))
                    If PunchesLength = "45" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5)))
                    End If
                ElseIf PunchesLength = "50" Or PunchesLength = "55" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8)))
                    If PunchesLength = "55" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7)))
                    End If

                ElseIf PunchesLength = "60" Or PunchesLength = "65" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10)))
                    If PunchesLength = "65" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9)))
                    End If

                ElseIf PunchesLength = "70" Or PunchesLength = "75" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12)))
                    If PunchesLength = "75" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11)))
                    End If

                ElseIf PunchesLength = "80" Or PunchesLength = "85" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12))) + (TimeSpan.Parse(d(15)) - TimeSpan.Parse(d(14)))
                    If PunchesLength = "85" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13)))
                    End If

                ElseIf PunchesLength = "90" Or PunchesLength = "95" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12))) + (TimeSpan.Parse(d(15)) - TimeSpan.Parse(d(14))) + (TimeSpan.Parse(d(17)) - TimeSpan.Parse(d(16)))
                    If PunchesLength = "95" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15))) + (TimeSpan.Parse(d(18)) - TimeSpan.Parse(d(17)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15)))
                    End If

                ElseIf PunchesLength = "100" Or PunchesLength = "105" Then
                    time_On = TimeSpan.Parse(d(1)) - TimeSpan.Parse(d(0)) + (TimeSpan.Parse(d(3)) - TimeSpan.Parse(d(2))) + (TimeSpan.Parse(d(5)) - TimeSpan.Parse(d(4))) + (TimeSpan.Parse(d(7)) - TimeSpan.Parse(d(6))) + (TimeSpan.Parse(d(9)) - TimeSpan.Parse(d(8))) + (TimeSpan.Parse(d(11)) - TimeSpan.Parse(d(10))) + (TimeSpan.Parse(d(13)) - TimeSpan.Parse(d(12))) + (TimeSpan.Parse(d(15)) - TimeSpan.Parse(d(14))) + (TimeSpan.Parse(d(17)) - TimeSpan.Parse(d(16))) + (TimeSpan.Parse(d(19)) - TimeSpan.Parse(d(18)))
                    If PunchesLength = "105" Then
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15))) + (TimeSpan.Parse(d(18)) - TimeSpan.Parse(d(17))) + (TimeSpan.Parse(d(20)) - TimeSpan.Parse(d(19)))
                    Else
                        time_Off = TimeSpan.Parse(d(2)) - TimeSpan.Parse(d(1)) + (TimeSpan.Parse(d(4)) - TimeSpan.Parse(d(3))) + (TimeSpan.Parse(d(6)) - TimeSpan.Parse(d(5))) + (TimeSpan.Parse(d(8)) - TimeSpan.Parse(d(7))) + (TimeSpan.Parse(d(10)) - TimeSpan.Parse(d(9))) + (TimeSpan.Parse(d(12)) - TimeSpan.Parse(d(11))) + (TimeSpan.Parse(d(14)) - TimeSpan.Parse(d(13))) + (TimeSpan.Parse(d(16)) - TimeSpan.Parse(d(15))) + (TimeSpan.Parse(d(18)) - TimeSpan.Parse(d(17)))
                    End If
                End If

                ' Same day wrap as in Get_Pointages. 22:00 to 06:00 shows 08:00, and a zero off
                ' time shows 00:00.
                If time_On.Hours <= 0 Then
                    time_On += New TimeSpan(0, 24, 0, 0, 0)
                End If
                If time_Off.Hours <= 0 Then
                    time_Off += New TimeSpan(0, 24, 0, 0, 0)
                End If


                Dim time_OffHM As TimeSpan = TimeSpan.Parse(time_Off.Hours.ToString("00") & ":" & time_Off.Minutes.ToString("00"))

                Dim time_OnHM As TimeSpan = TimeSpan.Parse(time_On.Hours.ToString("00") & ":" & time_On.Minutes.ToString("00"))

                ' Shows the on time, then the off time on the next line. Zero durations appear as
                ' "00:00" because nothing here blanks them.
                MsgBox(FormatDateTime(CDate(time_OnHM.ToString), DateFormat.ShortTime) _
                       & vbCrLf & FormatDateTime(CDate(time_OffHM.ToString), DateFormat.ShortTime))

            End If
        End If

    End Sub
End Class
