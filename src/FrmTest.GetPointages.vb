' Builds a per-employee, per-day attendance sheet for one company and date range. It clears that
' company's rows in TblPointBrut, loads the scheduled days from V_CALENDAR into ListViewPointages,
' then for each row reads the punch times from V_POINTAGE and sorts them into entry and exit
' columns using the schedule windows. It can also compute worked time, lateness and overtime
' before writing each row back to TblPointBrut. Every query reuses the one command mycommand on
' sqlcon, re-parameterised each time, and reads through SQLread, which is closed before the next
' ExecuteReader. The list view's sub-items carry the data between these phases, so their column
' positions tie the loading, matching, calculation and insert steps together.
Imports System.Data.OleDb

Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Office.Interop
Imports StaffManager.ClassCon

Partial Public Class FrmTest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects sqlcon to be open and the company, date pickers and filter controls to be set.
    ''' Results land both in the list view and in TblPointBrut.
    ''' </summary>
    Private Sub Get_Pointages()
        ' Holds the last punch read for the current row. It is reset per row and tested later to
        ' learn whether any punch was found.
        Dim HeureEntree As DateTime
        Dim SELECTEDDateTime2, SELECTEDDateTime1 As DateTime
        SELECTEDDateTime1 = DTP1.Value
        SELECTEDDateTime2 = DTP2.Value

        ' Encodes a date as yyyyDDD to match cod_jour, e.g. 5 Feb 2024 gives "2024" & "036" =
        ' 2024036. Integer order then follows date order across years (2023365 < 2024001), so the
        ' BETWEEN range works.
        Dim DateDu As Integer = CInt(SELECTEDDateTime1.Year & (SELECTEDDateTime1.DayOfYear).ToString.PadLeft(3, "0"c))
        Dim DateAu As Integer = CInt(SELECTEDDateTime2.Year & (SELECTEDDateTime2.DayOfYear).ToString.PadLeft(3, "0"c))

        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            ' Removes every stored row for the company, not only those in the chosen range or
            ' group, so the table holds just this run's output.
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            ' OleDb binds ? placeholders by position, not by name, so parameters must be added in
            ' the order they appear. Appending "" binds a string even when nothing is selected.
            .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
            .ExecuteNonQuery()
        End With

        ListViewPointages.Items.Clear()
        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            ' CheckBox3 picks group mode; otherwise one employee is loaded. With CheckBox1 checked
            ' the whole company is loaded whatever CheckBox2 says. With only CheckBox2 checked,
            ' one department is loaded, and with both unchecked, one department and service. The
            ' codes come from the Tag of CmbDepartement and BtnService.
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc=?" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'" & " and cod_dep=?"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                    .Parameters.AddWithValue("@cod_dep", CStr(CmbDepartement.Tag) & "")
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc=?" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc=?" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                    .Parameters.AddWithValue("@cod_dep", CStr(CmbDepartement.Tag) & "")
                    .Parameters.AddWithValue("@cod_srv", CStr(BtnService.Tag) & "")
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc=?" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                End If
            Else
                ' Single-employee mode filters on the person chosen in CmbPersonnel.
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc=?" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'" & " and mat_pers=?"
                .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                .Parameters.AddWithValue("@mat_pers", CStr(CmbPersonnel.SelectedValue) & "")
            End If
        End With
        ' Each active calendar day (activ_prv='Oui') becomes one list item, so a day missing from
        ' the calendar yields no row and is never saved.
        SQLread = mycommand.ExecuteReader
        While SQLread.Read
            With ListViewPointages
                .Items.Add(SQLread.Item(0).ToString)
                ' Sub-item layout used throughout: 0 mat_pers, 1 name, 2 department, 3 service, 4
                ' date, 5–8 matched punches (first entry, midday exit, midday return, last exit),
                ' 9–20 DEB_ENT through COD_SHIFT, 21 total, 22 lateness, 23 overtime, 24
                ' TOL_RETARD, 25–28 ENT01, SRT01, ENT02, SRT02.
                With .Items(.Items.Count - 1).SubItems
                    ' The form title shows the row being read, as a progress display; it is set on
                    ' the UI thread, while this worker waits.
                    Invoke(New Action(Sub() Me.Text = SQLread.Item(1).ToString & "   " & SQLread.Item(4).ToString))
                    .Add(SQLread.Item(1).ToString)
                    .Add(SQLread.Item(2).ToString)
                    .Add(SQLread.Item(3).ToString)
                    ' The date is reformatted to the local short date, and that text is also what
                    ' gets inserted as jour.
                    .Add(CDate(SQLread.Item(4).ToString).ToShortDateString)
                    ' Blank slots for sub-items 5–8, filled later by punch matching.
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add(SQLread.Item(5).ToString)
                    .Add(SQLread.Item(6).ToString)
                    .Add(SQLread.Item(7).ToString)
                    .Add(SQLread.Item(8).ToString)
                    .Add(SQLread.Item(9).ToString)
                    .Add(SQLread.Item(10).ToString)
                    .Add(SQLread.Item(11).ToString)
                    .Add(SQLread.Item(12).ToString)
                    .Add(SQLread.Item(13).ToString)
                    .Add(SQLread.Item(14).ToString)
                    .Add(SQLread.Item(15).ToString)
                    .Add(SQLread.Item(16).ToString)
                    ' Blank slots for sub-items 21–23, filled only when the calculation runs.
                    .Add("")
                    .Add("")
                    .Add("")
                    .Add(SQLread.Item(17).ToString)
                    .Add(SQLread.Item(18).ToString)
                    .Add(SQLread.Item(19).ToString)
                    .Add(SQLread.Item(20).ToString)
                    .Add(SQLread.Item(21).ToString)
                End With
            End With
        End While
        ' The reader must be closed before the loop reuses mycommand, since an OleDb connection
        ' serves only one open data reader at a time.
        SQLread.Close()
        For Each litem As ListViewItem In ListViewPointages.Items
            ' Assigning Nothing to a DateTime gives DateTime.MinValue, which the double-session
            ' check below uses to mean "no punch found".
            HeureEntree = Nothing
            ' NIGHT_SHIFT arrives as the text of a boolean. A day shift takes all punches recorded
            ' on the row's own day code.
            If litem.SubItems(18).Text = "False" Then
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' The day code from sub-item 19 is placed into the query text; company and
                    ' employee are bound in that order.
                    .CommandText = "select heure from V_POINTAGE where cod_soc=?" & " and cod_jour=" & litem.SubItems(19).Text & " and mat_pers=?"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                    .Parameters.AddWithValue("@mat_pers", litem.SubItems(0).Text)
                End With
                SQLread = mycommand.ExecuteReader
                While SQLread.Read
                    ' Each punch is compared as short-time text against the windows. Within
                    ' DEB_ENT–FIN_ENT it goes to 5, within DEB_SRT2–FIN_SRT2 to 8, the first other
                    ' punch goes to 6 and any later different one to 7. Example with windows
                    ' 07:30–09:00 and 16:00–18:00: punches 08:05, 12:00, 13:00, 17:10 fill 5, 6,
                    ' 7, 8 in that order.
                    If SQLread.Item(0).ToString <> "" Then
                        HeureEntree = CDate(SQLread.Item(0).ToString)
                        ' Text comparison stands for time order only when both sides share the
                        ' same zero-padded format, e.g. "08:05" >= "07:30".
                        If HeureEntree.ToShortTimeString >= litem.SubItems(9).Text And HeureEntree.ToShortTimeString <= litem.SubItems(10).Text Then
                            ' A later punch in the same window overwrites an earlier one, so the
                            ' last one read wins.
                            litem.SubItems(5).Text = HeureEntree.ToShortTimeString
                        ElseIf HeureEntree.ToShortTimeString >= litem.SubItems(15).Text And HeureEntree.ToShortTimeString <= litem.SubItems(16).Text Then
                            litem.SubItems(8).Text = HeureEntree.ToShortTimeString
                        Else
                            If litem.SubItems(6).Text = "" Then
                                litem.SubItems(6).Text = HeureEntree.ToShortTimeString
                            Else
                                ' A punch equal to the one already in 6 is not copied into 7; a
                                ' third midday punch replaces the value in 7.
                                If HeureEntree.ToShortTimeString <> litem.SubItems(6).Text Then
                                    litem.SubItems(7).Text = HeureEntree.ToShortTimeString
                                End If
                            End If
                        End If
                    End If
                End While
                SQLread.Close()
            Else
                ' A night shift is split into two queries so the punches on both sides of midnight
                ' are found.
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' The first half takes the shift day's punches from DEB_ENT up to 23:59, with
                    ' the bounds inside # delimiters as time literals.
                    .CommandText = "select heure from V_POINTAGE where cod_soc=?" & " and cod_jour=" & litem.SubItems(19).Text & " and mat_pers=?" & " and heure between #" & litem.SubItems(9).Text & "# and #" & "23:59" & "#"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                    .Parameters.AddWithValue("@mat_pers", litem.SubItems(0).Text)
                End With
                SQLread = mycommand.ExecuteReader
                ' The same classification as for a day shift is applied to each punch.
                While SQLread.Read
                    If SQLread.Item(0).ToString <> "" Then
                        HeureEntree = CDate(SQLread.Item(0).ToString)
                        If HeureEntree.ToShortTimeString >= litem.SubItems(9).Text And HeureEntree.ToShortTimeString <= litem.SubItems(10).Text Then
                            litem.SubItems(5).Text = HeureEntree.ToShortTimeString
                        ElseIf HeureEntree.ToShortTimeString >= litem.SubItems(15).Text And HeureEntree.ToShortTimeString <= litem.SubItems(16).Text Then
                            litem.SubItems(8).Text = HeureEntree.ToShortTimeString
                        Else
                            If litem.SubItems(6).Text = "" Then
                                litem.SubItems(6).Text = HeureEntree.ToShortTimeString
                            Else
                                If HeureEntree.ToShortTimeString <> litem.SubItems(6).Text Then
                                    litem.SubItems(7).Text = HeureEntree.ToShortTimeString
                                End If
                            End If
                        End If
                    End If
                End While
                SQLread.Close()
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' This is the next day's code in the same encoding, e.g. 2024036 becomes
                    ' 2024037 and 2024366 becomes 2025001.
                    Dim JourSuivant As DateTime = New DateTime(CInt(litem.SubItems(19).Text) \ 1000, 1, 1).AddDays(CInt(litem.SubItems(19).Text) Mod 1000)
                    ' The second half takes the next day's punches from midnight to FIN_SRT2, e.g.
                    ' a 22:00–06:00 shift gets its 05:58 exit from the following day's records.
                    .CommandText = "select heure from V_POINTAGE where cod_soc=?" & " and cod_jour=" & JourSuivant.Year & (JourSuivant.DayOfYear).ToString.PadLeft(3, "0"c) & " and mat_pers=?" & " and heure between #" & "00:00" & "# and #" & litem.SubItems(16).Text & "#"
                    .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                    .Parameters.AddWithValue("@mat_pers", litem.SubItems(0).Text)
                End With
                SQLread = mycommand.ExecuteReader
                ' The same classification is applied, so a morning exit inside DEB_SRT2–FIN_SRT2
                ' lands in sub-item 8.
                While SQLread.Read
                    If SQLread.Item(0).ToString <> "" Then
                        HeureEntree = CDate(SQLread.Item(0).ToString)
                        If HeureEntree.ToShortTimeString >= litem.SubItems(9).Text And HeureEntree.ToShortTimeString <= litem.SubItems(10).Text Then
                            litem.SubItems(5).Text = HeureEntree.ToShortTimeString
                        ElseIf HeureEntree.ToShortTimeString >= litem.SubItems(15).Text And HeureEntree.ToShortTimeString <= litem.SubItems(16).Text Then
                            litem.SubItems(8).Text = HeureEntree.ToShortTimeString
                        Else
                            If litem.SubItems(6).Text = "" Then
                                litem.SubItems(6).Text = HeureEntree.ToShortTimeString
                            Else
                                If HeureEntree.ToShortTimeString <> litem.SubItems(6).Text Then
                                    litem.SubItems(7).Text = HeureEntree.ToShortTimeString
                                End If
                            End If
                        End If
                    End If
                End While
                SQLread.Close()
            End If

            ' For a double-session day, only the last punch read is checked again. Within
            ' DEB_SRT–FIN_SRT it replaces 6, and within DEB_ENT2–FIN_ENT2 it replaces 7,
            ' overriding the first-come placement.
            If litem.SubItems(17).Text = "True" AndAlso HeureEntree <> Nothing Then
                If HeureEntree.ToShortTimeString >= litem.SubItems(11).Text AndAlso HeureEntree.ToShortTimeString <= litem.SubItems(12).Text Then
                    litem.SubItems(6).Text = HeureEntree.ToShortTimeString
                ElseIf HeureEntree.ToShortTimeString >= litem.SubItems(13).Text AndAlso HeureEntree.ToShortTimeString <= litem.SubItems(14).Text Then
                    litem.SubItems(7).Text = HeureEntree.ToShortTimeString
                End If
            End If

            ' With CalcCheckBox clear, sub-items 21–23 stay blank and the row is saved with
            ' punches only.
            If CalcCheckBox.Checked = True Then
                ' When both midday punches exist, the two-session path runs and needs the first
                ' entry and last exit as well. With a midday punch missing, the single-session
                ' path below is used instead.
                If litem.SubItems(6).Text <> "" AndAlso litem.SubItems(7).Text <> "" Then
                    If litem.SubItems(5).Text <> "" AndAlso litem.SubItems(8).Text <> "" Then
                        Dim Heure1, HeureSP1, HeureSP2, Heure2, HeureTravail1, HeureTravail2, HeureTravailF, HeureRetard1, HeureRetard2 As TimeSpan
                        ' Static mode uses the raw punch. Otherwise the entry is raised to ENT01
                        ' when earlier, e.g. ENT01 08:00 and punch 07:45 give 08:00, so early
                        ' arrival adds no worked time.
                        If RDBCalcStatic.Checked = True Then
                            Heure1 = TimeSpan.Parse(litem.SubItems(5).Text)
                        Else
                            If litem.SubItems(5).Text >= litem.SubItems(25).Text Then
                                Heure1 = TimeSpan.Parse(litem.SubItems(5).Text)
                            Else
                                Heure1 = TimeSpan.Parse(litem.SubItems(25).Text)
                            End If
                        End If

                        HeureSP1 = TimeSpan.Parse(litem.SubItems(6).Text)
                        HeureSP2 = TimeSpan.Parse(litem.SubItems(7).Text)
                        ' Likewise the exit is lowered to SRT02 outside static mode, so a late
                        ' departure adds no worked time here.
                        If RDBCalcStatic.Checked = True Then
                            Heure2 = TimeSpan.Parse(litem.SubItems(8).Text)
                        Else
                            If litem.SubItems(8).Text <= litem.SubItems(28).Text Then
                                Heure2 = TimeSpan.Parse(litem.SubItems(8).Text)
                            Else
                                Heure2 = TimeSpan.Parse(litem.SubItems(28).Text)
                            End If
                        End If

                        ' The first span runs from entry to midday exit, the second from midday
                        ' return to final exit.
                        HeureTravail1 = HeureSP1 - Heure1
                        HeureTravail2 = Heure2 - HeureSP2
                        ' A span whose hour part is zero or negative gets 24 hours added. This
                        ' turns a span crossing midnight positive, e.g. 22:00 to 02:00 gives −20h,
                        ' then 4h.
                        If HeureTravail1.Hours <= 0 Then
                            HeureTravail1 += New TimeSpan(24, 0, 0)
                        End If
                        If HeureTravail2.Hours <= 0 Then
                            HeureTravail2 += New TimeSpan(24, 0, 0)
                        End If
                        ' Rebuilding each span from its hours and minutes drops seconds and any
                        ' day part before summing, e.g. 4:10 + 3:50 = 8:00.
                        HeureTravailF = TimeSpan.Parse(HeureTravail1.Hours.ToString("00") & ":" & HeureTravail1.Minutes.ToString("00"))
                        HeureTravailF += TimeSpan.Parse(HeureTravail2.Hours.ToString("00") & ":" & HeureTravail2.Minutes.ToString("00"))
                        ' Passing the span text through CDate shows it as a time of day in the
                        ' current short-time format.
                        litem.SubItems(21).Text = FormatDateTime(CDate(HeureTravailF.ToString), DateFormat.ShortTime)
                        ' Lateness measures the entry against ENT01 and the midday return against
                        ' ENT02, each reduced by TOL_RETARD minutes and floored at zero. Example:
                        ' 08:20 vs 08:00 and 14:05 vs 14:00 with tolerance 10 give 10 + 0 = 00:10.
                        If Heure1 > TimeSpan.Parse(litem.SubItems(25).Text) AndAlso HeureSP2 > TimeSpan.Parse(litem.SubItems(27).Text) Then
                            HeureRetard1 = Heure1 - TimeSpan.Parse(litem.SubItems(25).Text)
                            HeureRetard2 = HeureSP2 - TimeSpan.Parse(litem.SubItems(27).Text)
                            HeureRetard1 = HeureRetard1.Subtract(TimeSpan.FromMinutes(litem.SubItems(24).Text))
                            HeureRetard2 = HeureRetard2.Subtract(TimeSpan.FromMinutes(litem.SubItems(24).Text))
                            If HeureRetard1 < TimeSpan.Zero Then HeureRetard1 = TimeSpan.Zero
                            If HeureRetard2 < TimeSpan.Zero Then HeureRetard2 = TimeSpan.Zero
                            HeureTravailF = HeureRetard1 + HeureRetard2
                            ' A zero total leaves lateness blank rather than showing 00:00.
                            If HeureTravailF.ToString.Contains("-") Or HeureTravailF.ToString = "00:00:00" Then
                                litem.SubItems(22).Text = ""
                            Else
                                litem.SubItems(22).Text = FormatDateTime(CDate(HeureTravailF.ToString), DateFormat.ShortTime)
                            End If
                        ElseIf Heure1 > TimeSpan.Parse(litem.SubItems(25).Text) AndAlso HeureSP2 < TimeSpan.Parse(litem.SubItems(27).Text) Then
                            ' Only the morning session is late, so only its lateness after
                            ' tolerance counts.
                            HeureRetard1 = Heure1 - TimeSpan.Parse(litem.SubItems(25).Text)
                            HeureRetard1 = HeureRetard1.Subtract(TimeSpan.FromMinutes(litem.SubItems(24).Text))
                            ' A span at or under the tolerance becomes negative or zero, and its
                            ' text then leaves the lateness blank.
                            If HeureRetard1.ToString.Contains("-") Or HeureRetard1.ToString = "00:00:00" Then
                                litem.SubItems(22).Text = ""
                            Else
                                litem.SubItems(22).Text = FormatDateTime(CDate(HeureRetard1.ToString), DateFormat.ShortTime)
                            End If
                        ElseIf Heure1 <= TimeSpan.Parse(litem.SubItems(25).Text) AndAlso HeureSP2 > TimeSpan.Parse(litem.SubItems(27).Text) Then
                            ' Only the afternoon return is late, measured against ENT02.
                            HeureRetard2 = HeureSP2 - TimeSpan.Parse(litem.SubItems(27).Text)
                            HeureRetard2 = HeureRetard2.Subtract(TimeSpan.FromMinutes(litem.SubItems(24).Text))
                            If HeureRetard2.ToString.Contains("-") Or HeureRetard2.ToString = "00:00:00" Then
                                litem.SubItems(22).Text = ""
                            Else
                                litem.SubItems(22).Text = FormatDateTime(CDate(HeureRetard2.ToString), DateFormat.ShortTime)
                            End If
                        End If
                        ' Overtime is counted only when the exit is after SRT02 and the total is
                        ' at least "08:00" (both compared as text). For example, SRT02 17:00 and
                        ' exit 18:30 give 01:30. This path ignores CmbMinutes.
                        If HourSuppCheckBox.Checked = True Then
                            If litem.SubItems(8).Text > litem.SubItems(28).Text AndAlso litem.SubItems(21).Text >= "08:00" Then
                                Dim HeureSortie, HeureSortieSP, SupTime As TimeSpan
                                HeureSortieSP = TimeSpan.Parse(litem.SubItems(28).Text)
                                HeureSortie = TimeSpan.Parse(litem.SubItems(8).Text)
                                SupTime = HeureSortie - HeureSortieSP
                                litem.SubItems(23).Text = FormatDateTime(CDate(SupTime.ToString), DateFormat.ShortTime)
                            End If
                        End If

                    End If
                Else
                    ' Single-session days need the first entry and last exit; otherwise nothing is
                    ' computed.
                    If litem.SubItems(5).Text <> "" AndAlso litem.SubItems(8).Text <> "" Then
                        Dim Heure1, Heure2, HeureTravailF, HeureRetard1 As TimeSpan
                        ' The same static-versus-scheduled choice applies: outside static mode the
                        ' entry is clamped up to ENT01 and the exit down to SRT02.
                        If RDBCalcStatic.Checked = True Then
                            Heure1 = TimeSpan.Parse(litem.SubItems(5).Text)
                            Heure2 = TimeSpan.Parse(litem.SubItems(8).Text)
                        Else
                            If litem.SubItems(5).Text >= litem.SubItems(25).Text Then
                                Heure1 = TimeSpan.Parse(litem.SubItems(5).Text)
                            Else
                                Heure1 = TimeSpan.Parse(litem.SubItems(25).Text)
                            End If
                            If litem.SubItems(8).Text <= litem.SubItems(28).Text Then
                                Heure2 = TimeSpan.Parse(litem.SubItems(8).Text)
                            Else
                                Heure2 = TimeSpan.Parse(litem.SubItems(28).Text)
                            End If

                        End If
                        ' For example, 08:00 to 16:30 gives 08:30; a night shift from 22:00 to
                        ' 06:00 gives −16h, then +24h, so 08:00.
                        HeureTravailF = Heure2 - Heure1
                        If HeureTravailF.Hours <= 0 Then
                            HeureTravailF += New TimeSpan(24, 0, 0)
                        End If
                        ' Formatted directly as hh:mm, so a total of 24 hours or more would show
                        ' only its hour part.
                        litem.SubItems(21).Text = HeureTravailF.Hours.ToString("00") & ":" & HeureTravailF.Minutes.ToString("00")
                        ' Only the first entry can be late here; the result goes to 22 after the
                        ' tolerance is removed.
                        If Heure1 > TimeSpan.Parse(litem.SubItems(25).Text) Then
                            HeureRetard1 = Heure1 - TimeSpan.Parse(litem.SubItems(25).Text)
                            HeureRetard1 = HeureRetard1.Subtract(TimeSpan.FromMinutes(litem.SubItems(24).Text))
                            If HeureRetard1.ToString.Contains("-") Or HeureRetard1.ToString = "00:00:00" Then
                                litem.SubItems(22).Text = ""
                            Else
                                litem.SubItems(22).Text = FormatDateTime(CDate(HeureRetard1.ToString), DateFormat.ShortTime)
                            End If

                        End If
                        If HourSuppCheckBox.Checked = True Then
                            If litem.SubItems(8).Text > litem.SubItems(28).Text AndAlso litem.SubItems(21).Text >= "08:00" Then
                                Dim HeureSortie, HeureSortieSP, SupTime1 As TimeSpan
                                HeureSortieSP = TimeSpan.Parse(litem.SubItems(28).Text)
                                HeureSortie = TimeSpan.Parse(litem.SubItems(8).Text)
                                SupTime1 = HeureSortie - HeureSortieSP
                                ' CmbMinutes sets a minimum overtime. "00" records any, "30" needs
                                ' at least 00:30 and "60" at least 01:00, compared as text, e.g.
                                ' 00:20 with "30" stays blank. Any other value records nothing.
                                If CmbMinutes.Text = "00" Then
                                    litem.SubItems(23).Text = FormatDateTime(CDate(SupTime1.ToString), DateFormat.ShortTime)
                                ElseIf CmbMinutes.Text = "30" Then
                                    If FormatDateTime(CDate(SupTime1.ToString), DateFormat.ShortTime) >= "00:30" Then
                                        litem.SubItems(23).Text = FormatDateTime(CDate(SupTime1.ToString), DateFormat.ShortTime)
                                    End If
                                ElseIf CmbMinutes.Text = "60" Then
                                    If FormatDateTime(CDate(SupTime1.ToString), DateFormat.ShortTime) >= "01:00" Then
                                        litem.SubItems(23).Text = FormatDateTime(CDate(SupTime1.ToString), DateFormat.ShortTime)
                                    End If
                                End If

                            End If
                        End If

                    End If
                End If


            End If
            ' Each row is inserted on its own; an insert that throws is discarded and the loop
            ' moves on to the next row.
            Try
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' With PgtsRDB checked, only rows with at least one punch are inserted;
                    ' otherwise every calendar row is saved, including absences with blank
                    ' punches.
                    If PgtsRDB.Checked Then
                        If litem.SubItems(5).Text <> "" Or litem.SubItems(6).Text <> "" Or litem.SubItems(7).Text <> "" Or litem.SubItems(8).Text <> "" Then
                            ' The thirteen ? markers follow the column list, so the parameters
                            ' below must be added in exactly this order.
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)" & "values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                            .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                            .Parameters.AddWithValue("@mat_pers", litem.SubItems(0).Text)
                            .Parameters.AddWithValue("@nom_pers", litem.SubItems(1).Text)
                            .Parameters.AddWithValue("@lib_dep", litem.SubItems(2).Text)
                            .Parameters.AddWithValue("@lib_srv", litem.SubItems(3).Text)
                            .Parameters.AddWithValue("@jour", litem.SubItems(4).Text)
                            .Parameters.AddWithValue("@ent1", litem.SubItems(5).Text)
                            .Parameters.AddWithValue("@srt1", litem.SubItems(6).Text)
                            .Parameters.AddWithValue("@ent2", litem.SubItems(7).Text)
                            .Parameters.AddWithValue("@srt2", litem.SubItems(8).Text)
                            .Parameters.AddWithValue("@hour_total", litem.SubItems(21).Text)
                            .Parameters.AddWithValue("@retard", litem.SubItems(22).Text)
                            .Parameters.AddWithValue("@hour_supp", litem.SubItems(23).Text)
                        End If
                    Else
                        ' The same insert is used for every row, whether or not it has punches.
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)" & "values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        .Parameters.AddWithValue("@cod_soc", CStr(CmbCompany.SelectedValue) & "")
                        .Parameters.AddWithValue("@mat_pers", litem.SubItems(0).Text)
                        .Parameters.AddWithValue("@nom_pers", litem.SubItems(1).Text)
                        .Parameters.AddWithValue("@lib_dep", litem.SubItems(2).Text)
                        .Parameters.AddWithValue("@lib_srv", litem.SubItems(3).Text)
                        .Parameters.AddWithValue("@jour", litem.SubItems(4).Text)
                        .Parameters.AddWithValue("@ent1", litem.SubItems(5).Text)
                        .Parameters.AddWithValue("@srt1", litem.SubItems(6).Text)
                        .Parameters.AddWithValue("@ent2", litem.SubItems(7).Text)
                        .Parameters.AddWithValue("@srt2", litem.SubItems(8).Text)
                        .Parameters.AddWithValue("@hour_total", litem.SubItems(21).Text)
                        .Parameters.AddWithValue("@retard", litem.SubItems(22).Text)
                        .Parameters.AddWithValue("@hour_supp", litem.SubItems(23).Text)
                    End If

                    ' Blank computed columns are sent as empty strings.
                    .ExecuteNonQuery()
                End With

            Catch ex As Exception
            End Try
        Next
        ' Leaves mycommand without parameters for the next code that uses it.
        mycommand.Parameters.Clear()
    End Sub

End Class
