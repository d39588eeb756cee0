' Builds a raw clock-in table for a date range. It first deletes the company's rows in
' TblPointBrut, then fills ListViewPointages with one row per person and day. Each punch time goes
' into one of four columns (ent1, srt1, ent2, srt2), chosen by comparing the punch with the
' person's schedule windows, and the rows are then written back to TblPointBrut. PgtsRDB decides
' where the rows come from: distinct punched person-days in V_POINTAGE, or every active person in
' V_PERS paired with each calendar day. A second pass fills in same-day punches and a third
' attaches night-shift punches between 00:00 and 07:00 to the previous day's row. All steps share
' the form's mycommand, sqlcon and SQLread and the window fields DebEnt1 to FinSrt2, so they must
' run in this order.
#Region " Imports "
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
#End Region

Partial Public Class FrmPointagesBrutShift
    Inherits Form

#Region " Get_Pointages_OLD "
    ''' <summary>
    ''' Takes its filters from form controls: DTP1 and DTP2 give the range, CmbCompany the company,
    ''' and CheckBox1 to CheckBox3 with CmbDepartement.Tag, BtnService.Tag or CmbPersonnel the
    ''' population. PgtsRDB decides how the rows are built. Query errors propagate at once, while
    ''' insert errors are collected and raised after the last row.
    ''' </summary>
    Private Sub Get_Pointages_OLD()

        Dim DbStartDate = DTP1.Value
        Dim DbEndDate = DTP2.Value
        ' Packs the date as the year followed by a three-digit day of year: 5 February 2024 gives
        ' "2024" & "036", which becomes 2024036 on assignment to Integer. Because the year comes
        ' first, a between range stays ordered across New Year, for example 2024360 to 2025005.
        Dim jd1 As Integer = DbStartDate.Year & DbStartDate.DayOfYear.ToString.PadLeft(3, "0")
        Dim jd2 As Integer = DbEndDate.Year & DbEndDate.DayOfYear.ToString.PadLeft(3, "0")
        ' Upper day bound for the night-shift query, set just before that query is built.
        Dim Jd3 As Integer

        ' The leading comma lets this list follow 'heure' directly in the select lists. The reader
        ' then has heure at index 5, the eight window bounds at 6 to 13, DBL_SEANCE at 14 and
        ' NIGHT_SHIFT at 15, and the matching loops index by these positions.
        Dim StrHEADERS As String = "," & _
                                   "DEB_ENT," & _
                                   "FIN_ENT," & _
                                   "DEB_SRT," & _
                                   "FIN_SRT," & _
                                   "DEB_ENT2," & _
                                   "FIN_ENT2," & _
                                   "DEB_SRT2," & _
                                   "FIN_SRT2," & _
                                   "DBL_SEANCE," & _
                                   "NIGHT_SHIFT"
        ' Removes every stored row for the selected company before rebuilding, so TblPointBrut
        ' keeps only the latest result for that company, whatever filters produced it.
        With mycommand
            .Connection = sqlcon
            .CommandText = "Delete from TblPointBrut" & _
                            " where cod_soc=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
            .ExecuteNonQuery()
        End With

        ' Every later pass matches against all items in the list, so it must start empty.
        ListViewPointages.Items.Clear()

        ' With PgtsRDB checked, only person-days that have at least one punch get a row. Otherwise
        ' every active person gets a row for each day of the range.
        If PgtsRDB.Checked Then
            With mycommand
                .Connection = sqlcon
                ' OleDb binds '?' markers by position, so cod_soc is added first and department,
                ' service or person follow in text order. The day bounds are concatenated into the
                ' text as integers rather than bound.
                .Parameters.Clear()
                .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
                ' Same filter choice in every query below. CheckBox3 unchecked limits the rows to
                ' the one person in CmbPersonnel. Otherwise, CheckBox1 checked applies no
                ' department or service filter, CheckBox1 unchecked with CheckBox2 checked filters
                ' by department, and both unchecked filter by department and service.
                If CheckBox3.Checked = True Then
                    If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                        ' DISTINCT over person and day merges several punches on the same day into
                        ' one row.
                        .CommandText = "select DISTINCT" & _
                        " mat_pers,nom_pers,lib_dep,lib_srv,jour" & _
                        " from V_POINTAGE where cod_soc=?" & _
                        " and cod_jour between " & jd1 & " and " & jd2 & _
                        " and activ_prv='Oui'" & _
                        " and cod_dep=?"
                        .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT" & _
                        " mat_pers,nom_pers,lib_dep,lib_srv,jour" & _
                        " from V_POINTAGE where cod_soc=?" & _
                        " and cod_jour between " & jd1 & " and " & jd2 & _
                        " and activ_prv='Oui'"
                    ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT" & _
                        " mat_pers,nom_pers,lib_dep,lib_srv,jour" & _
                        " from V_POINTAGE where cod_soc=?" & _
                        " and cod_jour between " & jd1 & " and " & jd2 & _
                        " and activ_prv='Oui'" & _
                        " and cod_dep=?" & _
                        " and cod_srv=?"
                        .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                        .Parameters.AddWithValue("@cod_srv", AsText(BtnService.Tag))
                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT" & _
                        " mat_pers,nom_pers,lib_dep,lib_srv,jour" & _
                        " from V_POINTAGE where cod_soc=?" & _
                        " and cod_jour between " & jd1 & " and " & jd2 & _
                        " and activ_prv='Oui'"
                    End If
                Else
                    .CommandText = "select DISTINCT" & _
                                   " mat_pers,nom_pers,lib_dep,lib_srv,jour" & _
                                   " from V_POINTAGE where cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & jd2 & _
                                   " and activ_prv='Oui'" & _
                                   " and mat_pers=?"
                    .Parameters.AddWithValue("@mat_pers", AsText(CmbPersonnel.SelectedValue))
                End If
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read

                With ListViewPointages
                    ' Column layout used by every later pass and by the insert: 0 person number, 1
                    ' name, 2 department, 3 service, 4 day, and 5 to 8 the ent1, srt1, ent2 and
                    ' srt2 times, created empty here.
                    .Items.Add(SQLread.Item(0))
                    With .Items(.Items.Count - 1).SubItems
                        .Add(SQLread.Item(1))
                        .Add(SQLread.Item(2))
                        .Add(SQLread.Item(3))
                        .Add(SQLread.Item(4))
                        .Add("")
                        .Add("")
                        .Add("")
                        .Add("")
                    End With
                End With

            End While
            SQLread.Close()
        Else

            ' Going through the short date string drops the time of day, so the loop counts whole
            ' days and includes both ends. An end date before the start produces no rows.
            Dim JourEntre As Date = CDate(DbStartDate.ToShortDateString)
            Dim JourSortie As Date = CDate(DbEndDate.ToShortDateString)
            Dim dti As Date = JourEntre
            ' Runs the V_PERS query once per day, so N people over D days give N times D rows,
            ' each stamped with that day's date in column 4.
            While dti <= JourSortie
                With mycommand
                    .Connection = sqlcon
                    ' The command object is reused on every iteration, and AddWithValue appends,
                    ' so clearing keeps the bound values lined up with the '?' markers.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
                    If CheckBox3.Checked = True Then
                        If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & _
                                            " and cod_dep=?"
                            .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"
                        ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & _
                                            " and cod_dep=?" & " and cod_srv=?"
                            .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                            .Parameters.AddWithValue("@cod_srv", AsText(BtnService.Tag))
                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'"
                        End If
                    Else
                        .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='Oui'" & _
                                            " and mat_pers=?"
                        .Parameters.AddWithValue("@mat_pers", AsText(CmbPersonnel.SelectedValue))
                    End If

                End With
                SQLread = mycommand.ExecuteReader
                While SQLread.Read
                    With ListViewPointages
                        .Items.Add(SQLread.Item(0))
                        With .Items(.Items.Count - 1).SubItems


                            .Add(SQLread.Item(1))
                            .Add(SQLread.Item(2))
                            .Add(SQLread.Item(3))
                            ' The day is stored as CStr of the date; this text is what the second
                            ' pass compares with jour and what the night pass parses back with
                            ' CDate.
                            .Add(CStr(dti.Date))
                            .Add("")
                            .Add("")
                            .Add("")
                            .Add("")
                        End With
                    End With

                End While
                ' Closed before the next day's query because the same reader and command are used
                ' again.
                SQLread.Close()

                dti = dti.AddDays(1)
            End While
        End If

        ' Second pass: every punch in the range together with the person's window bounds, sorted
        ' by time so that a later punch overwrites an earlier one in the same window.
        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & jd2 & _
                                   " and activ_prv='Oui'" & _
                                   " and cod_dep=?" & " order by heure asc"
                    .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & jd2 & _
                                   " and activ_prv='Oui'" & " order by heure asc"
                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & jd2 & _
                                   " and activ_prv='Oui'" & _
                                   " and cod_dep=?" & _
                                   " and cod_srv=?" & " order by heure asc"
                    .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                    .Parameters.AddWithValue("@cod_srv", AsText(BtnService.Tag))
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & jd2 & _
                                   " and activ_prv='Oui'" & " order by heure asc"
                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                               " cod_soc=?" & _
                               " and cod_jour between " & jd1 & " and " & jd2 & _
                               " and activ_prv='Oui'" & _
                               " and mat_pers=?" & " order by heure asc"
                .Parameters.AddWithValue("@mat_pers", AsText(CmbPersonnel.SelectedValue))
            End If
        End With
        SQLread = mycommand.ExecuteReader
        ' Finally closes the reader even if a CDate conversion throws, so the shared command is
        ' not left with an open reader.
        Try
        While SQLread.Read
            ' With no rows in the list there is nothing to match, and the punch is ignored.
            If ListViewPointages.Items.Count = 0 Then
            Else
                ' Each punch is tested against every list item. Only an item with the same person
                ' number and the same day text takes the value, so a punch without a matching row
                ' is dropped.
                For Each itm As ListViewItem In ListViewPointages.Items
                    ' The punch time and the eight window bounds are read again from the current
                    ' reader row. The bounds go into form-level fields that the night pass also
                    ' uses.
                    Dim j1 As Date = CDate(SQLread.Item(5))
                    DebEnt1 = CDate(SQLread.Item(6).ToString)
                    FinEnt1 = CDate(SQLread.Item(7).ToString)
                    DebSrt1 = CDate(SQLread.Item(8).ToString)
                    FinSrt1 = CDate(SQLread.Item(9).ToString)
                    DebEnt2 = CDate(SQLread.Item(10).ToString)
                    FinEnt2 = CDate(SQLread.Item(11).ToString)
                    DebSrt2 = CDate(SQLread.Item(12).ToString)
                    FinSrt2 = CDate(SQLread.Item(13).ToString)
                    If itm.SubItems(0).Text = SQLread.Item(0) AndAlso itm.SubItems(4).Text = SQLread.Item(4) Then
                        ' When DBL_SEANCE reads True, four windows are tried in order and the
                        ' first one containing the punch fills ent1, srt1, ent2 or srt2. Not (t <
                        ' start Or t > end) means start <= t <= end, compared as short time text.
                        ' Example: with an ent1 window of 07:30 to 09:00, punches at 07:50 then
                        ' 08:05 leave ent1 at 08:05, since each match overwrites.
                        If SQLread.Item(14).ToString = "True" Then
                            If Not (j1.ToShortTimeString < DebEnt1.ToShortTimeString OrElse j1.ToShortTimeString > FinEnt1.ToShortTimeString) Then
                                itm.SubItems(5).Text = j1.ToShortTimeString
                            ElseIf Not (j1.ToShortTimeString < DebSrt1.ToShortTimeString OrElse j1.ToShortTimeString > FinSrt1.ToShortTimeString) Then
                                itm.SubItems(6).Text = j1.ToShortTimeString
                            ElseIf Not (j1.ToShortTimeString < DebEnt2.ToShortTimeString OrElse j1.ToShortTimeString > FinEnt2.ToShortTimeString) Then
                                itm.SubItems(7).Text = j1.ToShortTimeString
                            ElseIf Not (j1.ToShortTimeString < DebSrt2.ToShortTimeString OrElse j1.ToShortTimeString > FinSrt2.ToShortTimeString) Then
                                itm.SubItems(8).Text = j1.ToShortTimeString
                            End If
                        Else
                            If Not (j1.ToShortTimeString < DebEnt1.ToShortTimeString OrElse j1.ToShortTimeString > FinEnt1.ToShortTimeString) Then
                                itm.SubItems(5).Text = j1.ToShortTimeString
                            ElseIf Not (j1.ToShortTimeString < DebSrt2.ToShortTimeString OrElse j1.ToShortTimeString > FinSrt2.ToShortTimeString) Then
                                itm.SubItems(8).Text = j1.ToShortTimeString
                            End If
                        End If
                        ' When NIGHT_SHIFT reads True and this punch is between 00:00 and 07:00
                        ' inclusive, srt2 is cleared, whatever punch had set it. The third pass
                        ' attaches such early punches to the previous day's row instead. Example:
                        ' a 02:15 punch on the 5th empties srt2 of the 5th's row.
                        If SQLread.Item(15).ToString = "True" Then
                            If j1.ToShortTimeString < "00:00" OrElse j1.ToShortTimeString > "07:00" Then
                            Else
                                itm.SubItems(8).Text = ""
                            End If
                        End If
                    Else
                    End If
                Next
            End If
        End While
        Finally
            SQLread.Close()
        End Try

        ' A plain jd2 + 1 past 31 December gives a day that does not exist. For example,
        ' 31/12/2024 is 2024366, and adding 1 gives 2024367 instead of 2025001. The test reads
        ' the month and day directly, so it does not depend on the current culture.
        If DbEndDate.Month = 12 AndAlso DbEndDate.Day = 31 Then
            Jd3 = (DbEndDate.Year + 1) & "001"
        Else
            Jd3 = jd2 + 1
        End If

        ' Third pass: only night-shift punches from 00:00 to 07:00. The upper day bound is widened
        ' to Jd3 so that early punches on the day after the range still reach the last day's row.
        ' The Format calls are evaluated by the database and compare hh:mm text.
        With mycommand
            .Connection = sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & Jd3 & _
                                   " and activ_prv='Oui'" & _
                                   " and cod_dep=?" & " and NIGHT_SHIFT='True'" & " and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                    .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & Jd3 & _
                                   " and activ_prv='Oui'" & " and NIGHT_SHIFT='True'" & " and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & Jd3 & _
                                   " and activ_prv='Oui'" & _
                                   " and cod_dep=?" & _
                                   " and cod_srv=?" & " and NIGHT_SHIFT='True'" & " and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                    .Parameters.AddWithValue("@cod_dep", AsText(CmbDepartement.Tag))
                    .Parameters.AddWithValue("@cod_srv", AsText(BtnService.Tag))
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                                   " cod_soc=?" & _
                                   " and cod_jour between " & jd1 & " and " & Jd3 & _
                                   " and activ_prv='Oui'" & " and NIGHT_SHIFT='True'" & " and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure" & StrHEADERS & " from V_POINTAGE where " & _
                               " cod_soc=?" & _
                               " and cod_jour between " & jd1 & " and " & Jd3 & _
                               " and activ_prv='Oui'" & _
                               " and mat_pers=?" & " and NIGHT_SHIFT='True'" & " and Format(heure, 'hh:mm')  >= '00:00' and Format(heure, 'hh:mm')  <= '07:00'" & " order by heure asc"
                .Parameters.AddWithValue("@mat_pers", AsText(CmbPersonnel.SelectedValue))
            End If
        End With
        SQLread = mycommand.ExecuteReader
        While SQLread.Read
            If ListViewPointages.Items.Count = 0 Then
            Else
                For Each itm As ListViewItem In ListViewPointages.Items
                    Dim j1 As Date = CDate(SQLread.Item(5))
                    DebEnt1 = CDate(SQLread.Item(6).ToString)
                    FinEnt1 = CDate(SQLread.Item(7).ToString)
                    DebSrt1 = CDate(SQLread.Item(8).ToString)
                    FinSrt1 = CDate(SQLread.Item(9).ToString)
                    DebEnt2 = CDate(SQLread.Item(10).ToString)
                    FinEnt2 = CDate(SQLread.Item(11).ToString)
                    DebSrt2 = CDate(SQLread.Item(12).ToString)
                    FinSrt2 = CDate(SQLread.Item(13).ToString)
                    ' jr is the punch's day. The match below requires the item's day to equal jr
                    ' minus one, so a 03:10 punch on 6 March is credited to the row for 5 March.
                    Dim jr As Date = CDate(SQLread.Item(4))
                    If itm.SubItems(0).Text = SQLread.Item(0) AndAlso CDate(itm.SubItems(4).Text) = jr.AddDays(-1) Then
                        ' Same window order as the second pass, written with Continue For. Once a
                        ' window takes the punch, the remaining windows are skipped for this item
                        ' and the loop moves on to the next list item.
                        If SQLread.Item(14).ToString = "True" Then
                            If j1.ToShortTimeString < DebEnt1.ToShortTimeString OrElse j1.ToShortTimeString > FinEnt1.ToShortTimeString Then
                            Else
                                itm.SubItems(5).Text = j1.ToShortTimeString : Continue For
                            End If
                            If j1.ToShortTimeString < DebSrt1.ToShortTimeString OrElse j1.ToShortTimeString > FinSrt1.ToShortTimeString Then
                            Else
                                itm.SubItems(6).Text = j1.ToShortTimeString : Continue For
                            End If
                            If j1.ToShortTimeString < DebEnt2.ToShortTimeString OrElse j1.ToShortTimeString > FinEnt2.ToShortTimeString Then
                            Else
                                itm.SubItems(7).Text = j1.ToShortTimeString : Continue For
                            End If
                            If j1.ToShortTimeString < DebSrt2.ToShortTimeString OrElse j1.ToShortTimeString > FinSrt2.ToShortTimeString Then
                            Else
                                itm.SubItems(8).Text = j1.ToShortTimeString : Continue For
                            End If
                        Else
                            ' Single-window case as in the second pass: entry into ent1, exit into
                            ' srt2.
                            If j1.ToShortTimeString < DebEnt1.ToShortTimeString OrElse j1.ToShortTimeString > FinEnt1.ToShortTimeString Then
                            Else
                                itm.SubItems(5).Text = j1.ToShortTimeString : Continue For
                            End If
                            If j1.ToShortTimeString < DebSrt2.ToShortTimeString OrElse j1.ToShortTimeString > FinSrt2.ToShortTimeString Then
                            Else
                                itm.SubItems(8).Text = j1.ToShortTimeString : Continue For
                            End If
                        End If
                    Else
                    End If
                Next
            End If
        End While
        ' Closed before the insert loop reuses mycommand for ExecuteNonQuery.
        SQLread.Close()

        ' Keeps only the first insert failure; later ones are not recorded.
        Dim insertError As Exception = Nothing
        For Each itm As ListViewItem In ListViewPointages.Items

            ' If one row's insert throws, the loop goes on to the next row, and the first error
            ' is raised once all rows have been tried.
            Try
                With mycommand
                    .Connection = sqlcon
                    ' With PgtsRDB checked, a row whose four time columns are all empty is not
                    ' saved. Otherwise every row is inserted, empty times included, so each active
                    ' person keeps a row for each day.
                    If PgtsRDB.Checked = True Then
                        If itm.SubItems(5).Text <> "" Or itm.SubItems(6).Text <> "" Or itm.SubItems(7).Text <> "" Or itm.SubItems(8).Text <> "" Then
                            ' Ten '?' markers, filled in order: the company, then list columns 0
                            ' to 8, all as text.
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2)" & _
                                "values(?,?,?,?,?,?,?,?,?,?)"
                            ' Cleared after setting the text so that only these ten values are
                            ' bound, not those left from the night-pass query.
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
                            .Parameters.AddWithValue("@mat_pers", itm.SubItems(0).Text)
                            .Parameters.AddWithValue("@nom_pers", itm.SubItems(1).Text)
                            .Parameters.AddWithValue("@lib_dep", itm.SubItems(2).Text)
                            .Parameters.AddWithValue("@lib_srv", itm.SubItems(3).Text)
                            .Parameters.AddWithValue("@jour", itm.SubItems(4).Text)
                            .Parameters.AddWithValue("@ent1", itm.SubItems(5).Text)
                            .Parameters.AddWithValue("@srt1", itm.SubItems(6).Text)
                            .Parameters.AddWithValue("@ent2", itm.SubItems(7).Text)
                            .Parameters.AddWithValue("@srt2", itm.SubItems(8).Text)
                            .ExecuteNonQuery()
                        End If
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2)" & _
                            "values(?,?,?,?,?,?,?,?,?,?)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@cod_soc", AsText(CmbCompany.SelectedValue))
                        .Parameters.AddWithValue("@mat_pers", itm.SubItems(0).Text)
                        .Parameters.AddWithValue("@nom_pers", itm.SubItems(1).Text)
                        .Parameters.AddWithValue("@lib_dep", itm.SubItems(2).Text)
                        .Parameters.AddWithValue("@lib_srv", itm.SubItems(3).Text)
                        .Parameters.AddWithValue("@jour", itm.SubItems(4).Text)
                        .Parameters.AddWithValue("@ent1", itm.SubItems(5).Text)
                        .Parameters.AddWithValue("@srt1", itm.SubItems(6).Text)
                        .Parameters.AddWithValue("@ent2", itm.SubItems(7).Text)
                        .Parameters.AddWithValue("@srt2", itm.SubItems(8).Text)
                        .ExecuteNonQuery()
                    End If
                End With
            Catch ex As Exception
                If insertError Is Nothing Then insertError = ex
            End Try
        Next
        If insertError IsNot Nothing Then
            ' The first failure becomes the inner exception. Rows inserted before and after it
            ' remain in TblPointBrut.
            Throw New InvalidOperationException("One or more rows could not be saved to TblPointBrut.", insertError)
        End If
    End Sub

    ''' <summary>
    ''' Nothing or DBNull becomes an empty string and anything else goes through CStr, so an unset
    ''' Tag or an empty selection binds as "" instead of raising a conversion error.
    ''' </summary>
    Private Shared Function AsText(ByVal value As Object) As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return String.Empty
        Return CStr(value)
    End Function
#End Region

End Class
