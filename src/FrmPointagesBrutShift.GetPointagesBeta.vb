' Builds a raw punch report for the chosen company and date range in ListViewPointages, then
' stores it in TblPointBrut. Get_Pointages_BETA first deletes the company's rows from TblPointBrut
' and fills the list with one row per person and day. Those rows come from days that have punches,
' or, when PgtsRDB is unchecked, from every active person on every day of the range. Two passes
' over V_POINTAGE then put each punch time into the entry or exit column whose schedule window
' contains it, and the second pass moves early-morning night-shift punches onto the previous day's
' row. Every statement goes through PrepareCommand on the shared mycommand, so values must be
' passed in the order of the ? marks.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Public Class FrmPointagesBrutShift
    Inherits Form

    ''' <summary>
    ''' If DTP1 is later than DTP2, the day loop never runs and every BETWEEN range matches nothing,
    ''' so the list stays empty and nothing is inserted.
    ''' </summary>
    Private Sub Get_Pointages_BETA()
        Dim DbStartDate, DbEndDate As DateTime
        Dim dte1, dte2 As Integer
        DbStartDate = Me.DTP1.Value
        DbEndDate = Me.DTP2.Value
        ' Day codes are the year followed by the day of the year padded to three digits, so 1
        ' February 2024 gives "2024" & "032" = 2024032. These codes compare numerically in date
        ' order, even across a year end, since 2024365 < 2025001.
        dte1 = CInt(DbStartDate.Year & (DbStartDate.DayOfYear.ToString.PadLeft(3, "0")))
        dte2 = CInt(DbEndDate.Year & (DbEndDate.DayOfYear.ToString.PadLeft(3, "0")))
        ' The reader loops below read these columns by position after mat_pers..heure (0–5), so
        ' DEB_ENT is index 6 and NIGHT_SHIFT index 15; reordering this string shifts every index.
        Dim Col As String = ",DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT"
        Dim d1, d2, d, jr As Date
        Dim it As ListViewItem
        Dim itLATE As ListViewItem
        With mycommand
            .Connection = sqlcon
            ' Clears this company's earlier results first, so running the report again does not
            ' leave stale or duplicate rows next to the new inserts.
            PrepareCommand("Delete from TblPointBrut where cod_soc=?", CmbCompany.SelectedValue)
            .ExecuteNonQuery()
        End With
        Me.ListViewPointages.Items.Clear()
        ' With PgtsRDB checked, rows are built only for person/day pairs that have at least one
        ' punch; otherwise every active person gets a row for every day.
        If PgtsRDB.Checked = True Then
            With mycommand
                .Connection = sqlcon
                ' CheckBox3 checked filters by organisation and unchecked by the single person in
                ' CmbPersonnel. CheckBox1 checked drops the department and service filters. With
                ' CheckBox1 unchecked, CheckBox2 checked filters by department only, and unchecked
                ' by department and service. The same choice is repeated in each query below.
                If CheckBox3.Checked = True Then
                    If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                        ' The day codes are concatenated into the text, while the company,
                        ' department and service values are bound to the ? marks in order.
                        PrepareCommand("select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and cod_dep=?", CmbCompany.SelectedValue, CmbDepartement.Tag)
                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                        PrepareCommand("select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'", CmbCompany.SelectedValue)
                    ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                        PrepareCommand("select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?", CmbCompany.SelectedValue, CmbDepartement.Tag, BtnService.Tag)
                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                        PrepareCommand("select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'", CmbCompany.SelectedValue)
                    End If
                Else
                    PrepareCommand("select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and mat_pers=?", CmbCompany.SelectedValue, CmbPersonnel.SelectedValue)
                End If
            End With
            SQLread = mycommand.ExecuteReader
            Do While SQLread.Read = True
                With ListViewPointages
                    ' Row layout: item text is mat_pers, then subitems 1–3 hold name, department
                    ' and service. Subitem 4 holds the day, and subitems 5–8 are the ent1, srt1,
                    ' ent2 and srt2 slots filled by the passes below.
                    .Items.Add(SQLread(0))
                    With .Items(.Items.Count - 1).SubItems
                        .Add(SQLread(1))
                        .Add(SQLread(2))
                        .Add(SQLread(3))
                        .Add(SQLread(4))
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                    End With
                End With
            Loop
            SQLread.Close()
        Else
            ' Going through the short date string drops the time of day, so d steps through whole
            ' days. A range from 1 to 3 March yields three iterations, including the end day.
            d1 = CDate(DbStartDate.ToShortDateString)
            d2 = CDate(DbEndDate.ToShortDateString)
            d = d1
            ' The V_PERS query does not depend on d, so each day receives the same list of people.
            Do While d <= d2
                With mycommand
                    .Connection = sqlcon
                    If CheckBox3.Checked = True Then
                        If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                            PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and cod_dep=?", CmbCompany.SelectedValue, CmbDepartement.Tag)
                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                            PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'", CmbCompany.SelectedValue)
                        ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                            PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?", CmbCompany.SelectedValue, CmbDepartement.Tag, BtnService.Tag)
                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                            PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'", CmbCompany.SelectedValue)
                        End If
                    Else
                        PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and mat_pers=?", CmbCompany.SelectedValue, CmbPersonnel.SelectedValue)
                    End If
                End With
                SQLread = mycommand.ExecuteReader
                Do While SQLread.Read = True
                    With ListViewPointages
                        .Items.Add(SQLread(0))
                        With .Items(.Items.Count - 1).SubItems
                            .Add(SQLread(1))
                            .Add(SQLread(2))
                            .Add(SQLread(3))
                            ' The day is stored as text; the first pass compares that text to
                            ' jour, and the second pass parses it back with CDate.
                            .Add(d.Date)
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                        End With
                    End With
                Loop
                SQLread.Close()
                d = d.AddDays(1)
            Loop
        End If
        With mycommand
            .Connection = sqlcon
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    ' Ordering by heure ascending means a later punch in the same window
                    ' overwrites an earlier one, so each slot ends up with the last punch of the
                    ' day inside its window.
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and cod_dep=?" & " order by heure asc", CmbCompany.SelectedValue, CmbDepartement.Tag)
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " order by heure asc", CmbCompany.SelectedValue)
                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?" & " order by heure asc", CmbCompany.SelectedValue, CmbDepartement.Tag, BtnService.Tag)
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " order by heure asc", CmbCompany.SelectedValue)
                End If
            Else
                PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and mat_pers=?" & " order by heure asc", CmbCompany.SelectedValue, CmbPersonnel.SelectedValue)
            End If
        End With
        SQLread = mycommand.ExecuteReader
        Try
        Do While SQLread.Read = True
            ' With no rows to match, punches are read and ignored.
            If Me.ListViewPointages.Items.Count = 0 Then
            Else
                For Each it In Me.ListViewPointages.Items
                    ' Every punch row is compared against every list row, so the cost grows with
                    ' punches times rows.
                    d = SQLread(5)
                    DebEnt1 = CDate(SQLread(6).ToString)
                    FinEnt1 = CDate(SQLread(7).ToString)
                    DebSrt1 = CDate(SQLread(8).ToString)
                    FinSrt1 = CDate(SQLread(9).ToString)
                    DebEnt2 = CDate(SQLread(10).ToString)
                    FinEnt2 = CDate(SQLread(11).ToString)
                    DebSrt2 = CDate(SQLread(12).ToString)
                    FinSrt2 = CDate(SQLread(13).ToString)
                    ' A punch lands only on the row with the same person and the same day text.
                    If it.SubItems(0).Text = SQLread(0) AndAlso it.SubItems(4).Text = SQLread(4) Then
                        ' For a double session (DBL_SEANCE) the four windows map to slots 5–8 in
                        ' order. With DEB_ENT 07:30 and FIN_ENT 08:30, a punch at 08:05 falls in
                        ' the first window and goes to slot 5; only the first matching window is
                        ' used.
                        If SQLread(14).ToString = "True" Then
                            ' Times are compared as short-time text, so the order follows the
                            ' characters of the culture's time format; "08:05" >= "07:30" holds
                            ' because '8' sorts after '7'.
                            If d.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso d.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                it.SubItems(5).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebSrt1.ToShortTimeString AndAlso d.ToShortTimeString <= FinSrt1.ToShortTimeString Then
                                it.SubItems(6).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebEnt2.ToShortTimeString AndAlso d.ToShortTimeString <= FinEnt2.ToShortTimeString Then
                                it.SubItems(7).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso d.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                it.SubItems(8).Text = d.ToShortTimeString
                            End If
                        Else
                            ' A single session uses only the first entry window and the second
                            ' exit window, so slots 6 and 7 stay empty.
                            If d.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso d.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                it.SubItems(5).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso d.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                it.SubItems(8).Text = d.ToShortTimeString
                            End If
                        End If
                        ' For night-shift staff, a punch between 00:00 and 07:00 belongs to the
                        ' previous evening's shift, so it is removed from this day's exit slot;
                        ' the second pass below writes it onto the previous day's row.
                        If SQLread(15).ToString = "True" Then
                            If d.ToShortTimeString >= "00:00" AndAlso d.ToShortTimeString <= "07:00" Then
                                it.SubItems(8).Text = ""
                            End If
                        End If
                    End If
                Next
            End If
        Loop
        Finally
            ' Closing in Finally frees the shared reader even when a schedule value fails to
            ' convert, since the next ExecuteReader on the same connection needs it closed.
            SQLread.Close()
        End Try
        ' Extends the range by one day so the second pass also reads the morning after the last
        ' chosen day. Adding 1 to a 31 December code such as 2024366 would give 2024367, which
        ' names no day, so the code rolls over to 2025001 instead. The test reads the month and
        ' day directly, so it does not depend on the current culture.
        If DbEndDate.Month = 12 AndAlso DbEndDate.Day = 31 Then
            dte2 = CInt((DbEndDate.Year + 1) & "001")
        Else
            dte2 = dte2 + 1
        End If
        With mycommand
            .Connection = sqlcon
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    ' Only night-shift punches from 00:00 to 07:00 are read here, across the
                    ' widened range.
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc", CmbCompany.SelectedValue, CmbDepartement.Tag)
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc", CmbCompany.SelectedValue)
                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc", CmbCompany.SelectedValue, CmbDepartement.Tag, BtnService.Tag)
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                    PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc", CmbCompany.SelectedValue)
                End If
            Else
                PrepareCommand("select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & Col & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & dte1 & " and " & dte2 & " and activ_prv='Oui'" & " and mat_pers=?" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc", CmbCompany.SelectedValue, CmbPersonnel.SelectedValue)
            End If
        End With
        SQLread = mycommand.ExecuteReader
        Do While SQLread.Read = True
            If Me.ListViewPointages.Items.Count = 0 Then
            Else
                ' Reads only night-shift punches from 00:00 to 07:00 over the range widened by one
                ' day, so a morning punch after the last chosen day is still seen.
                For Each itLATE In Me.ListViewPointages.Items
                    d = SQLread(5)
                    DebEnt1 = CDate(SQLread(6).ToString)
                    FinEnt1 = CDate(SQLread(7).ToString)
                    DebSrt1 = CDate(SQLread(8).ToString)
                    FinSrt1 = CDate(SQLread(9).ToString)
                    DebEnt2 = CDate(SQLread(10).ToString)
                    FinEnt2 = CDate(SQLread(11).ToString)
                    DebSrt2 = CDate(SQLread(12).ToString)
                    FinSrt2 = CDate(SQLread(13).ToString)
                    ' jour is the day the punch was recorded, which for these rows is the morning
                    ' after the shift started.
                    jr = CDate(SQLread(4))
                    ' Matches the row one day earlier than the punch: a punch at 06:10 on 11 March
                    ' for a night-shift person goes to that person's 10 March row.
                    If itLATE.SubItems(0).Text = SQLread(0) AndAlso CDate(itLATE.SubItems(4).Text) = jr.AddDays(-1) Then
                        ' Uses the same window-to-slot rules as the first pass, but without
                        ' clearing slot 8, so a morning exit stays on the previous day's row.
                        If SQLread(14).ToString = "True" Then
                            If d.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso d.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                itLATE.SubItems(5).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebSrt1.ToShortTimeString AndAlso d.ToShortTimeString <= FinSrt1.ToShortTimeString Then
                                itLATE.SubItems(6).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebEnt2.ToShortTimeString AndAlso d.ToShortTimeString <= FinEnt2.ToShortTimeString Then
                                itLATE.SubItems(7).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso d.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                itLATE.SubItems(8).Text = d.ToShortTimeString
                            End If
                        Else
                            If d.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso d.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                itLATE.SubItems(5).Text = d.ToShortTimeString
                            ElseIf d.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso d.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                itLATE.SubItems(8).Text = d.ToShortTimeString
                            End If
                        End If
                    End If
                Next
            End If
        Loop
        SQLread.Close()
        ' Only the last error message is kept; earlier failures are overwritten and a single box
        ' is shown after the loop.
        Dim insertError As String = Nothing
        For Each itm As ListViewItem In Me.ListViewPointages.Items
            Try
                With mycommand
                    .Connection = sqlcon
                    If PgtsRDB.Checked Then
                        ' In punch-only mode, rows where all four slots stay empty are skipped, so
                        ' only days with a placed punch are stored.
                        If itm.SubItems(5).Text <> "" Or itm.SubItems(6).Text <> "" Or itm.SubItems(7).Text <> "" Or itm.SubItems(8).Text <> "" Then
                            PrepareCommand("Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2)" & "values(?,?,?,?,?,?,?,?,?,?)", CmbCompany.SelectedValue, itm.SubItems(0).Text, itm.SubItems(1).Text, itm.SubItems(2).Text, itm.SubItems(3).Text, itm.SubItems(4).Text, itm.SubItems(5).Text, itm.SubItems(6).Text, itm.SubItems(7).Text, itm.SubItems(8).Text)
                        Else
                            Continue For
                        End If
                    Else
                        ' In all-days mode every person/day row is inserted, including those with
                        ' no punches, so absences appear in TblPointBrut.
                        PrepareCommand("Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2)" & "values(?,?,?,?,?,?,?,?,?,?)", CmbCompany.SelectedValue, itm.SubItems(0).Text, itm.SubItems(1).Text, itm.SubItems(2).Text, itm.SubItems(3).Text, itm.SubItems(4).Text, itm.SubItems(5).Text, itm.SubItems(6).Text, itm.SubItems(7).Text, itm.SubItems(8).Text)
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                ' A failed insert does not stop the loop; the remaining rows are still attempted.
                insertError = ex.Message
            End Try
        Next
        ' Leaves mycommand without the last insert's parameters for whatever statement uses it
        ' next.
        mycommand.Parameters.Clear()
        If insertError IsNot Nothing Then
            MessageBox.Show(insertError)
        End If
    End Sub

    ''' <summary>
    ''' Loads sql and the given values into the shared mycommand, replacing any earlier text and
    ''' parameters. Callers then run ExecuteNonQuery or ExecuteReader on mycommand themselves.
    ''' </summary>
    Private Sub PrepareCommand(ByVal sql As String, ByVal ParamArray values() As Object)
        mycommand.CommandText = sql
        mycommand.Parameters.Clear()
        For i As Integer = 0 To values.Length - 1
            ' OleDb binds ? marks by position, so the @p names carry no meaning and the values
            ' must come in the order of the marks. Each value is passed as a string, leaving any
            ' type conversion to the database.
            mycommand.Parameters.AddWithValue("@p" & i, Convert.ToString(values(i)))
        Next
    End Sub
End Class
