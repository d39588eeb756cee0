' Builds a raw punch report for shift schedules, one row per employee per scheduled day. It clears
' the company's rows in TblPointBrut and loads the scheduled days for the chosen date range and
' scope from V_CALENDAR into ListViewPointages. It then fills each row's entry and exit slots from
' the V_POINTAGE punches and writes the row back into TblPointBrut. The list view is the working
' store: later steps address its subitems by fixed index, so the order in which columns are added
' while reading the calendar must match those indexes. All queries share ClassCon.mycommand,
' ClassCon.sqlcon and ClassCon.SQLread, so each reader is closed before the next command runs.
Partial Public Class FrmPointagesBrutShift
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the range from DTP1 and DTP2, the company from CmbCompany and the scope from the check
    ''' boxes. Its results are the list view contents and the inserted TblPointBrut rows.
    ''' </summary>
    Private Sub Get_Pointages()

        Dim DateDu, DateAu As Integer
        Dim dat, dat2, TmpDate As Date
        Dim myitem As ListViewItem
        Dim j As Integer
        Dim dat_fin As Date
        Dim lstViewSub As System.Windows.Forms.ListViewItem.ListViewSubItemCollection

        dat = DTP1.Value
        dat2 = DTP2.Value

        ' Day codes are the year followed by the zero-padded day of year, converted to Integer;
        ' e.g. 5 Feb 2024 gives "2024" & "036" = 2024036. With the year leading, "between" still
        ' orders correctly across years (2023365 < 2024001).
        DateDu = dat.Year & dat.DayOfYear.ToString().PadLeft(3, "0"c)
        DateAu = dat2.Year & dat2.DayOfYear.ToString().PadLeft(3, "0"c)

        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' The delete runs before the new rows are built, so afterwards the table holds only
            ' this run's rows for the company.
            .CommandText = "Delete from TblPointBrut where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'"
            .ExecuteNonQuery()
        End With
        ListViewPointages.Items.Clear()

        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' Unchecked means a single employee from CmbPersonnel; checked means a group chosen by
            ' CheckBox1 and CheckBox2.
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                    ' CheckBox1 checked drops the department and service filters. With it
                    ' unchecked, CheckBox2 checked filters on the department only, and unchecked
                    ' filters on both department and service.
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'" & " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'"
                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'"
                ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'" & " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'" & " and cod_srv='" & SqlText(BtnService.Tag) & "'"
                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'"
                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT,COD_JOUR,COD_SHIFT,TOL_RETARD,ENT01,SRT01,ENT02,SRT02 from V_CALENDAR where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour between " & DateDu & " and " & DateAu & " and activ_prv='Oui'" & " and mat_pers='" & SqlText(CmbPersonnel.SelectedValue) & "'"
            End If

        End With

        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        Do While ClassCon.SQLread.Read
            With ListViewPointages
                .Items.Add(ClassCon.SQLread(0).ToString)
                ' The subitem collection of the item just added: index 0 is mat_pers, then 1 to 4
                ' are name, department, service and day.
                lstViewSub = .Items(.Items.Count - 1).SubItems
                lstViewSub.Add(ClassCon.SQLread(1).ToString)
                lstViewSub.Add(ClassCon.SQLread(2).ToString)
                lstViewSub.Add(ClassCon.SQLread(3).ToString)
                ' The day is stored as a culture-formatted short date and parsed back with CDate
                ' further down.
                lstViewSub.Add(CDate(ClassCon.SQLread(4).ToString).ToShortDateString)
                ' Subitems 5 to 8 start empty and receive ent1, srt1, ent2 and srt2 from the punch
                ' pass.
                lstViewSub.Add("")
                lstViewSub.Add("")
                lstViewSub.Add("")
                lstViewSub.Add("")
                ' Subitems 9 to 16 hold the windows DEB_ENT, FIN_ENT, DEB_SRT, FIN_SRT, DEB_ENT2,
                ' FIN_ENT2, DEB_SRT2 and FIN_SRT2. Then come 17 DBL_SEANCE, 18 NIGHT_SHIFT, 19
                ' COD_JOUR and 20 COD_SHIFT.
                lstViewSub.Add(ClassCon.SQLread(5).ToString)
                lstViewSub.Add(ClassCon.SQLread(6).ToString)
                lstViewSub.Add(ClassCon.SQLread(7).ToString)
                lstViewSub.Add(ClassCon.SQLread(8).ToString)
                lstViewSub.Add(ClassCon.SQLread(9).ToString)
                lstViewSub.Add(ClassCon.SQLread(10).ToString)
                lstViewSub.Add(ClassCon.SQLread(11).ToString)
                lstViewSub.Add(ClassCon.SQLread(12).ToString)
                lstViewSub.Add(ClassCon.SQLread(13).ToString)
                lstViewSub.Add(ClassCon.SQLread(14).ToString)
                lstViewSub.Add(ClassCon.SQLread(15).ToString)
                lstViewSub.Add(ClassCon.SQLread(16).ToString)
                ' Subitems 21 to 23 are inserted as hour_total, retard and hour_supp; nothing in
                ' this method fills them.
                lstViewSub.Add("")
                lstViewSub.Add("")
                lstViewSub.Add("")
                ' Subitems 24 to 28 hold TOL_RETARD, ENT01, SRT01, ENT02 and SRT02; they are not
                ' read again here.
                lstViewSub.Add(ClassCon.SQLread(17).ToString)
                lstViewSub.Add(ClassCon.SQLread(18).ToString)
                lstViewSub.Add(ClassCon.SQLread(19).ToString)
                lstViewSub.Add(ClassCon.SQLread(20).ToString)
                lstViewSub.Add(ClassCon.SQLread(21).ToString)
            End With
        Loop

        ' Closed before the loop, because each row issues further readers on the same command and
        ' connection.
        ClassCon.SQLread.Close()

        For Each myitem In ListViewPointages.Items
            ' Reset for each row, so a row with no punches does not carry the previous row's last
            ' punch into the double-session check.
            TmpDate = Nothing
            ' Only the exact text "False" takes the same-day path; any other text, including
            ' empty, takes the two-day night path.
            If myitem.SubItems(18).Text = "False" Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .CommandText = "select heure from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour=" & CInt(myitem.SubItems(19).Text) & " and mat_pers='" & SqlText(myitem.SubItems(0).Text) & "'"
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                Do While ClassCon.SQLread.Read
                    ' Null or empty punch times are skipped, leaving TmpDate as it was.
                    If ClassCon.SQLread(0).ToString <> "" Then
                        TmpDate = CDate(ClassCon.SQLread(0).ToString)
                        ' Times are compared as text, so the order is right only when both sides
                        ' share the same zero-padded format; e.g. "08:05" falls between "07:30"
                        ' and "09:00". The first-entry window is tested first, then the last-exit
                        ' window. Each in-window punch overwrites the slot, so the last one read
                        ' wins.
                        If TmpDate.ToShortTimeString >= myitem.SubItems(9).Text And TmpDate.ToShortTimeString <= myitem.SubItems(10).Text Then
                            myitem.SubItems(5).Text = TmpDate.ToShortTimeString
                        ElseIf TmpDate.ToShortTimeString >= myitem.SubItems(15).Text And TmpDate.ToShortTimeString <= myitem.SubItems(16).Text Then
                            myitem.SubItems(8).Text = TmpDate.ToShortTimeString
                        ElseIf myitem.SubItems(6).Text = "" Then
                            myitem.SubItems(6).Text = TmpDate.ToShortTimeString
                        ElseIf TmpDate.ToShortTimeString <> myitem.SubItems(6).Text Then
                            myitem.SubItems(7).Text = TmpDate.ToShortTimeString
                        End If
                    End If
                Loop
                ClassCon.SQLread.Close()
            Else
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' A night shift is read in two parts. This first query takes the shift day
                    ' from DEB_ENT to 23:59, e.g. 21:30 to 23:59. The "#" delimiters mark
                    ' date/time literals in the SQL text.
                    .CommandText = "select heure from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour=" & CInt(myitem.SubItems(19).Text) & " and mat_pers='" & SqlText(myitem.SubItems(0).Text) & "'" & " and heure between #" & SqlTime(myitem.SubItems(9).Text) & "# and #" & "23:59" & "#"
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                Do While ClassCon.SQLread.Read
                    If ClassCon.SQLread(0).ToString <> "" Then
                        TmpDate = CDate(ClassCon.SQLread(0).ToString)
                        ' The same classification as the day path, applied to the evening part.
                        If TmpDate.ToShortTimeString >= myitem.SubItems(9).Text And TmpDate.ToShortTimeString <= myitem.SubItems(10).Text Then
                            myitem.SubItems(5).Text = TmpDate.ToShortTimeString
                        ElseIf TmpDate.ToShortTimeString >= myitem.SubItems(15).Text And TmpDate.ToShortTimeString <= myitem.SubItems(16).Text Then
                            myitem.SubItems(8).Text = TmpDate.ToShortTimeString
                        ElseIf myitem.SubItems(6).Text = "" Then
                            myitem.SubItems(6).Text = TmpDate.ToShortTimeString
                        ElseIf TmpDate.ToShortTimeString <> myitem.SubItems(6).Text Then
                            myitem.SubItems(7).Text = TmpDate.ToShortTimeString
                        End If
                    End If
                Loop
                ClassCon.SQLread.Close()

                ' The next day's code cannot be cod_jour + 1 on 31 December, e.g. 2024366 + 1 =
                ' 2024367. It is rebuilt as year + 1 with "001", taking the year from the row's
                ' own date, whatever the culture's short date format.
                dat_fin = CDate(myitem.SubItems(4).Text)
                If dat_fin.Month = 12 AndAlso dat_fin.Day = 31 Then
                    ' Because "&" binds more loosely than "+", the year is incremented first: 2024
                    ' gives "2025001", which is stored in the Integer j.
                    j = dat_fin.Year + 1 & "001"
                Else
                    ' The text code is converted to a number before adding: "2024150" + 1 =
                    ' 2024151.
                    j = myitem.SubItems(19).Text + 1
                End If

                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' The second part takes the next day from 00:00 up to FIN_SRT2, so a 05:50
                    ' punch with an exit window of 05:30 to 06:30 lands in srt2.
                    .CommandText = "select heure from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.SelectedValue) & "'" & " and cod_jour=" & j & " and mat_pers='" & SqlText(myitem.SubItems(0).Text) & "'" & " and heure between #" & "00:00" & "# and #" & SqlTime(myitem.SubItems(16).Text) & "#"
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                Do While ClassCon.SQLread.Read
                    If ClassCon.SQLread(0).ToString <> "" Then
                        TmpDate = CDate(ClassCon.SQLread(0).ToString)
                        If TmpDate.ToShortTimeString >= myitem.SubItems(9).Text And TmpDate.ToShortTimeString <= myitem.SubItems(10).Text Then
                            myitem.SubItems(5).Text = TmpDate.ToShortTimeString
                        ElseIf TmpDate.ToShortTimeString >= myitem.SubItems(15).Text And TmpDate.ToShortTimeString <= myitem.SubItems(16).Text Then
                            myitem.SubItems(8).Text = TmpDate.ToShortTimeString
                        ElseIf myitem.SubItems(6).Text = "" Then
                            myitem.SubItems(6).Text = TmpDate.ToShortTimeString
                        ElseIf TmpDate.ToShortTimeString <> myitem.SubItems(6).Text Then
                            myitem.SubItems(7).Text = TmpDate.ToShortTimeString
                        End If
                    End If
                Loop

                ClassCon.SQLread.Close()

            End If
            ' For double sessions, only the last punch read (TmpDate) is checked against the
            ' first-exit and second-entry windows. It replaces srt1 or ent2 when it falls inside
            ' one. A day with no punch has none to place.
            If myitem.SubItems(17).Text = "True" And TmpDate <> Nothing Then
                ' Tested after every punch has been read, so a window match here overrides the
                ' srt1 or ent2 value set during classification.
                If TmpDate.ToShortTimeString >= myitem.SubItems(11).Text And TmpDate.ToShortTimeString <= myitem.SubItems(12).Text Then
                    myitem.SubItems(6).Text = TmpDate.ToShortTimeString
                ElseIf TmpDate.ToShortTimeString >= myitem.SubItems(13).Text And TmpDate.ToShortTimeString <= myitem.SubItems(14).Text Then
                    myitem.SubItems(7).Text = TmpDate.ToShortTimeString
                End If
            End If

            ' Any exception from building or running the insert is caught and ignored, and the
            ' loop moves on to the next row.
            Try
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' With PgtsRDB checked, an insert is built only for rows where at least one of
                    ' the four slots holds a punch.
                    If PgtsRDB.Checked = True Then
                        If myitem.SubItems(5).Text <> "" Or myitem.SubItems(6).Text <> "" Or myitem.SubItems(7).Text <> "" Or myitem.SubItems(8).Text <> "" Then
                            .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values('" & SqlText(CmbCompany.SelectedValue) & "','" & SqlText(myitem.SubItems(0).Text) & "','" & SqlText(myitem.SubItems(1).Text) & "','" & SqlText(myitem.SubItems(2).Text) & "','" & SqlText(myitem.SubItems(3).Text) & "','" & SqlText(myitem.SubItems(4).Text) & "','" & SqlText(myitem.SubItems(5).Text) & "','" & SqlText(myitem.SubItems(6).Text) & "','" & SqlText(myitem.SubItems(7).Text) & "','" & SqlText(myitem.SubItems(8).Text) & "','" & SqlText(myitem.SubItems(21).Text) & "','" & SqlText(myitem.SubItems(22).Text) & "','" & SqlText(myitem.SubItems(23).Text) & "')"
                        End If
                    Else
                        ' Otherwise every calendar row is inserted, including days with all four
                        ' slots empty.
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1,ent2,srt2,hour_total,retard,hour_supp)values('" & SqlText(CmbCompany.SelectedValue) & "','" & SqlText(myitem.SubItems(0).Text) & "','" & SqlText(myitem.SubItems(1).Text) & "','" & SqlText(myitem.SubItems(2).Text) & "','" & SqlText(myitem.SubItems(3).Text) & "','" & SqlText(myitem.SubItems(4).Text) & "','" & SqlText(myitem.SubItems(5).Text) & "','" & SqlText(myitem.SubItems(6).Text) & "','" & SqlText(myitem.SubItems(7).Text) & "','" & SqlText(myitem.SubItems(8).Text) & "','" & SqlText(myitem.SubItems(21).Text) & "','" & SqlText(myitem.SubItems(22).Text) & "','" & SqlText(myitem.SubItems(23).Text) & "')"
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Doubles apostrophes so a value stays inside its quoted SQL literal, e.g. "O'Neil" becomes
    ''' "O''Neil". Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Removes "#" so a time value cannot end the "#...#" date literal it is placed in.
    ''' </summary>
    Private Shared Function SqlTime(ByVal value As String) As String
        Return value.Replace("#", "")
    End Function

End Class
