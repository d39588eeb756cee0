' Builds a grid of clock-in and clock-out times for each employee and day, for a chosen company,
' date range and scope, and stores it in TblPointBrut. It first deletes that company's rows from
' the table. It then fills ListViewPointages with one row per person and day, holding four empty
' time columns; the rows cover either only days that have punches or every active person on every
' day of the range. A first pass sorts each punch in the range into an entry or exit column using
' the schedule windows on the punch row. A second pass reads one day past the range and moves
' after-midnight night-shift exits onto the previous day's row. Every step uses the shared command
' mycommand on sqlcon and reuses the reader SQLread, so each reader is closed before the next
' query runs.
Imports StaffManager.ClassCon

Partial Public Class FrmTest
    Inherits Form

    ''' <summary>
    ''' Each ListView row ends up as: 0 employee number, 1 name, 2 department label, 3 service
    ''' label, 4 day, then 5 to 8 the first entry, first exit, second entry and second exit times,
    ''' in the same order as the TblPointBrut insert columns.
    ''' </summary>
    Private Sub Get_Pointages_OLD()

        Dim i, j As Integer
        ' The list starts with a comma because it is appended right after "heure" in the later
        ' selects. The reader indices are then 0 to 4 for the person and day fields, 5 for the
        ' punch time, 6 to 13 for the eight window bounds, 14 for DBL_SEANCE and 15 for
        ' NIGHT_SHIFT.
        Dim st As String = ",DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT"
        Dim d1 As Date = DTP1.Value
        Dim d2 As Date = DTP2.Value

        ' Forms a yyyyddd code: the year's four digits followed by the day of the year padded to
        ' three digits, so day 5 becomes ...005. Codes of the same year therefore compare in
        ' calendar order in the "between" filters.
        i = CInt(CStr(d1.Year) & d1.DayOfYear.ToString.PadLeft(3, "0"c))
        j = CInt(CStr(d2.Year) & d2.DayOfYear.ToString.PadLeft(3, "0"c))

        ' Appending an empty string turns a Nothing selection or tag into an empty text, so the
        ' parameters never receive Nothing.
        Dim soc As String = CStr(CmbCompany.SelectedValue & "")
        Dim dep As String = CStr(CmbDepartement.Tag & "")
        Dim srv As String = CStr(BtnService.Tag & "")
        Dim pers As String = CStr(CmbPersonnel.SelectedValue & "")

        mycommand.Connection = sqlcon
        'VIDER LES POINTAGES BRUTS

        mycommand.CommandText = "Delete from TblPointBrut where cod_soc=?"
        ' Old rows are removed for the selected company only, so the inserts at the end do not
        ' pile up on an earlier run's rows.
        mycommand.Parameters.Clear()
        mycommand.Parameters.AddWithValue("@soc", soc)
        mycommand.ExecuteNonQuery()

        'remplir la table du ListView
        ListViewPointages.Items.Clear()


        ' When checked, only person-day pairs that have at least one punch get a row. Otherwise
        ' every active person gets a row for each day, punched or not.
        If PgtsRDB.Checked = True Then 'POINTAGES

            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                .Parameters.AddWithValue("@soc", soc)
                ' CheckBox3 chooses between a scope filter and a single-person filter on mat_pers.
                ' Within the scope filter, a checked CheckBox1 drops both the department and
                ' service conditions whatever CheckBox2 is. With CheckBox1 unchecked, CheckBox2
                ' checked keeps only the department condition and unchecked keeps both.
                If CheckBox3.Checked = True Then

                    If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                        ' The day codes are written into the SQL text, while the other values go
                        ' through "?" placeholders. Those placeholders are positional, so the
                        ' parameters must be added in the order the marks appear: soc, then dep,
                        ' then srv or pers.
                        mycommand.CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and cod_dep=?"
                        .Parameters.AddWithValue("@dep", dep)

                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then

                        mycommand.CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'"

                    ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then

                        mycommand.CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                        .Parameters.AddWithValue("@dep", dep)
                        .Parameters.AddWithValue("@srv", srv)

                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then

                        mycommand.CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'"
                    End If
                Else
                    mycommand.CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and mat_pers=?"
                    .Parameters.AddWithValue("@pers", pers)
                End If

            End With

            ' DISTINCT over the person fields plus jour yields one row per employee and punched
            ' day, however many punches that day has.
            SQLread = mycommand.ExecuteReader

            While SQLread.Read
                With ListViewPointages

                    .Items.Add(SQLread(0))

                    With .Items(.Items.Count - 1).SubItems

                        .Add(SQLread(1))
                        .Add(SQLread(2))
                        .Add(SQLread(3))
                        .Add(SQLread(4))

                        ' These four empty subitems reserve columns 5 to 8, which both matching
                        ' passes index directly.
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                    End With

                End With

            End While

            SQLread.Close()

        Else 'PRESENCE

            Dim date1, date2, dateinter As Date

            ' Round-tripping through the short date string removes the time of day, so the loop
            ' walks whole days and includes d2 itself.
            date1 = d1.ToShortDateString
            date2 = d2.ToShortDateString

            dateinter = date1
            ' The staff query does not depend on dateinter, so the same people are listed again
            ' for each day. For example, 3 persons over 7 days give 21 rows.
            Do While dateinter <= date2


                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@soc", soc)
                    If CheckBox3.Checked = True Then

                        If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                            mycommand.CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and cod_dep=?"
                            .Parameters.AddWithValue("@dep", dep)

                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then

                            mycommand.CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"

                        ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then

                            mycommand.CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                            .Parameters.AddWithValue("@dep", dep)
                            .Parameters.AddWithValue("@srv", srv)


                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then

                            mycommand.CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"
                        End If
                    Else
                        mycommand.CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & " and mat_pers=?"
                        .Parameters.AddWithValue("@pers", pers)
                    End If

                End With

                SQLread = mycommand.ExecuteReader

                While SQLread.Read

                    With ListViewPointages

                        .Items.Add(SQLread(0))

                        With .Items(.Items.Count - 1).SubItems

                            .Add(SQLread(1))
                            .Add(SQLread(2))
                            .Add(SQLread(3))
                            ' The loop's current day fills column 4, and the matching passes
                            ' compare punch days against that text.
                            .Add(dateinter.Date)

                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                        End With

                    End With


                End While

                SQLread.Close()


                dateinter = dateinter.AddDays(1)
            Loop
        End If


        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("@soc", soc)
            If CheckBox3.Checked = True Then

                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    ' Rows come in ascending time. When several punches fall in the same window,
                    ' each overwrites the last, so the latest one in that window is kept.
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and cod_dep=?" & " order by heure asc"
                    .Parameters.AddWithValue("@dep", dep)

                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then

                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " order by heure asc"

                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then

                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?" & " order by heure asc"
                    .Parameters.AddWithValue("@dep", dep)
                    .Parameters.AddWithValue("@srv", srv)


                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then

                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " order by heure asc"

                End If

            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and mat_pers=?" & " order by heure asc"
                .Parameters.AddWithValue("@pers", pers)
            End If

        End With


        SQLread = mycommand.ExecuteReader

        Dim pt_time, pt_date As Date

        While SQLread.Read

            ' With no rows in the list there is nothing to match, so the punch is skipped.
            If ListViewPointages.Items.Count = 0 Then

            Else
                For Each itm As ListViewItem In ListViewPointages.Items

                    pt_time = SQLread(5)

                    DebEnt1 = SQLread(6).ToString
                    FinEnt1 = SQLread(7).ToString
                    DebSrt1 = SQLread(8).ToString
                    FinSrt1 = SQLread(9).ToString
                    DebEnt2 = SQLread(10).ToString
                    FinEnt2 = SQLread(11).ToString
                    DebSrt2 = SQLread(12).ToString
                    FinSrt2 = SQLread(13).ToString

                    ' A punch belongs to a row only when both the employee number and the day text
                    ' match. Every row is scanned for each punch.
                    If itm.SubItems(0).Text = SQLread(0) AndAlso itm.SubItems(4).Text = SQLread(4) Then

                        ' For double-session days the four windows are tried in order, and only
                        ' the first window containing the punch receives it.
                        If SQLread(14).ToString = "True" Then

                            ' The bounds and the punch are compared as short-time strings, that
                            ' is, as text. For example, "08:05" falls between "07:30" and "08:30"
                            ' and goes to column 5.
                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                itm.SubItems(5).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt1.ToShortTimeString Then
                                itm.SubItems(6).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebEnt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt2.ToShortTimeString Then
                                itm.SubItems(7).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                itm.SubItems(8).Text = pt_time.ToShortTimeString
                            End If


                        Else

                            ' On a single-session day only the first entry window and the last
                            ' exit window are used, so such a day fills columns 5 and 8 and leaves
                            ' 6 and 7 empty.
                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                itm.SubItems(5).Text = pt_time.ToShortTimeString

                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                itm.SubItems(8).Text = pt_time.ToShortTimeString
                            End If

                        End If

                        ' On a night-shift day, a clock between 00:00 and 07:00 is the exit of the
                        ' previous night, so srt2 is blanked here. The second pass writes it to
                        ' the previous day's row.
                        If SQLread(15).ToString = "True" Then
                            If pt_time.ToShortTimeString >= "00:00" AndAlso pt_time.ToShortTimeString <= "07:00" Then
                                itm.SubItems(8).Text = ""
                            End If
                        End If

                    Else

                    End If

                Next
            End If

        End While
        SQLread.Close()


        ' The end day is moved forward one day so the after-midnight exits of the last night shift
        ' are read. On 31 December the next code is day 001 of the next year, because adding 1
        ' would give a day number past the year's end. The test reads the month and day directly,
        ' so it does not depend on the current culture.
        If d2.Month = 12 AndAlso d2.Day = 31 Then
            j = CInt(CStr(d2.Year + 1) & "001")
        Else
            j = j + 1
        End If


        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("@soc", soc)
            If CheckBox3.Checked = True Then

                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    ' The SQL itself keeps only night-shift punches between 00:00 and 07:00, so
                    ' this pass sees only the early-morning exits that the first pass blanked.
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and cod_dep=?" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                    .Parameters.AddWithValue("@dep", dep)

                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then

                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"

                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then

                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                    .Parameters.AddWithValue("@dep", dep)
                    .Parameters.AddWithValue("@srv", srv)

                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then

                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"

                End If

            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & st & " from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & i & " and " & j & " and activ_prv='Oui'" & " and mat_pers=?" & " and NIGHT_SHIFT='True' and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                .Parameters.AddWithValue("@pers", pers)
            End If

        End With


        SQLread = mycommand.ExecuteReader

        While SQLread.Read

            If ListViewPointages.Items.Count = 0 Then

            Else
                For Each itm As ListViewItem In ListViewPointages.Items

                    pt_time = SQLread(5)

                    DebEnt1 = SQLread(6).ToString
                    FinEnt1 = SQLread(7).ToString
                    DebSrt1 = SQLread(8).ToString
                    FinSrt1 = SQLread(9).ToString
                    DebEnt2 = SQLread(10).ToString
                    FinEnt2 = SQLread(11).ToString
                    DebSrt2 = SQLread(12).ToString
                    FinSrt2 = SQLread(13).ToString


                    pt_date = SQLread(4)

                    ' A punch is matched to the row of the day before its own. For example, a
                    ' 02:10 punch on day N fills the row for day N-1. Early punches on the first
                    ' day of the range match no row, because the list has no row for the day
                    ' before d1.
                    If itm.SubItems(0).Text = SQLread(0) AndAlso itm.SubItems(4).Text = pt_date.AddDays(-1) Then

                        If SQLread(14).ToString = "True" Then

                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                itm.SubItems(5).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt1.ToShortTimeString Then
                                itm.SubItems(6).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebEnt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt2.ToShortTimeString Then
                                itm.SubItems(7).Text = pt_time.ToShortTimeString
                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                itm.SubItems(8).Text = pt_time.ToShortTimeString
                            End If


                        Else

                            If pt_time.ToShortTimeString >= DebEnt1.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinEnt1.ToShortTimeString Then
                                itm.SubItems(5).Text = pt_time.ToShortTimeString

                            ElseIf pt_time.ToShortTimeString >= DebSrt2.ToShortTimeString AndAlso pt_time.ToShortTimeString <= FinSrt2.ToShortTimeString Then
                                itm.SubItems(8).Text = pt_time.ToShortTimeString
                            End If

                        End If

                    Else

                    End If

                Next
            End If

        End While
        SQLread.Close()

        For Each itm As ListViewItem In ListViewPointages.Items


            ' A row whose insert throws is reported to the user, and the remaining rows are
            ' still saved.
            Try
                With mycommand
                    .Connection = sqlcon
                    If PgtsRDB.Checked = True Then
                        ' In punch mode a row with all four time columns empty is not saved.
                        ' Continue For jumps straight to the next row.
                        If itm.SubItems(5).Text <> "" Or itm.SubItems(6).Text <> "" Or itm.SubItems(7).Text <> "" Or itm.SubItems(8).Text <> "" Then

                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2)values(?,?,?,?,?,?,?,?,?,?)"
                        Else
                            Continue For
                        End If
                    Else

                        ' In presence mode every row is inserted, including days with no times at
                        ' all.
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2)values(?,?,?,?,?,?,?,?,?,?)"

                    End If

                    .Parameters.Clear()
                    .Parameters.AddWithValue("@soc", soc)
                    ' After soc, subitems 0 to 8 supply the remaining nine positional values in
                    ' the same order as the insert's column list.
                    For col As Integer = 0 To 8
                        .Parameters.AddWithValue("@p" & col, itm.SubItems(col).Text)
                    Next

                    .ExecuteNonQuery()
                End With

            Catch ex As Exception
                ' The message names the employee and day so the failed row can be found. The loop
                ' then carries on with the next row.
                MessageBox.Show(itm.SubItems(0).Text & " " & itm.SubItems(4).Text & " : " & ex.Message)
            End Try

        Next

        ' Clears the shared command's parameters so they do not carry over into its next use.
        mycommand.Parameters.Clear()
    End Sub

End Class
