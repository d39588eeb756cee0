' Pulls attendance records from the device in row 14 of ListDevicesConnection, matches each badge
' to a person, lists the records in lvLogs and then writes them to the database chosen by
' My.Settings.plat_form. The DoWork handler picks one of two record-reading calls from the row's
' connection type, but both paths run the same steps in the same order: drop this device's old
' rows, disable the device, read and look up each record, restyle the list, insert this device's
' rows, and re-enable the device in a Finally. Every lookup and insert goes through the shared
' ClassCon command, reader and connection objects, so each query closes its reader and clears its
' parameters before the next one starts. lvLogs carries the data from the reading phase to the
' writing phase, because the insert loop reads each value back from a fixed subitem position.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "BackgroundWorker15"


    ''' <summary>
    ''' Runs the whole read-and-store cycle for one device. Row 14 of ListDevicesConnection supplies
    ''' every device-specific value: SubItems(2) is the text matched against each log row's column
    ''' 7, SubItems(3) is the connection type, SubItems(6) is a colour string and SubItems(7) is the
    ''' default company code.
    ''' </summary>
    Private Sub BackgroundWorker15_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker15.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker15_DoWork), sender, e) : Exit Sub
        ' This local worker shadows the form's BackgroundWorker15 field inside this method, and it
        ' is the local object that is passed on.
        Dim BackgroundWorker15 As New System.ComponentModel.BackgroundWorker
        BackgroundProcessLogicMethod(BackgroundWorker15)
        ' These are declared outside both branches because both record-reading calls write the
        ' year, and Mat_pers and CodReg are reset for each record in either branch.
        Dim iLastError, iYear As Integer
        Dim Mat_pers, CodReg As String
        Dim nmonth, nday, nhour, nmin As Integer
        ' Counts every record read in this run, and this count becomes the denominator of the
        ' "written/read" progress label.
        Dim mLineNumber As Integer = 0
        Dim ConnectionType As String = ListDevicesConnection.Items(14).SubItems(3).Text
        Dim iMode As Integer
        ' The comparison is exact and case-sensitive: only "TFT" or "IFace" selects the
        ' string-badge call with seconds and work code, and any other text, including an empty
        ' one, selects the integer-badge call.
        If ConnectionType = "TFT" OrElse ConnectionType = "IFace" Then
            iMode = 1
        Else
            iMode = 0
        End If

        If iMode <> 0 Then
            Dim sdwEnrollNumber As String = ""
            Dim iVerifyMode, iInOutMode, iMonth, iDay, iHour, iMinute, iSecond, iWorkCode As Integer
            Dim iGetNumber As ListViewItem
            iGetNumber = New ListViewItem("Items", 0)
            ' Removes the rows that an earlier run left for this same device, so reading the
            ' device again does not duplicate its records. Rows from other devices stay in the
            ' list.
            If Not lvLogs.Items.Count = 0 Then
                Dim SearchTblvLogs As ListViewItem
                ' Iterates over an array copy because removing items from lvLogs.Items while
                ' enumerating that collection directly would invalidate the enumerator.
                For Each SearchTblvLogs In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If SearchTblvLogs.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                        SearchTblvLogs.Remove()
                    End If
                Next
            End If
            ' The device stays disabled while records are read and inserted. The Finally below
            ' re-enables it even when a lookup query throws.
            axCZKEM15.EnableDevice(iMachineNumber15, False)
            Try
            ' When sReadLogData is False, no record is read, and the Else branch reports the
            ' device's last error code instead.
            If sReadLogData = True Then
                ' Each True return fills the out arguments with one record. The loop ends at the
                ' first False return, which happens at the end of the log or on a read error.
                Do While axCZKEM15.SSR_GetGeneralLogData(iMachineNumber15, sdwEnrollNumber, iVerifyMode, iInOutMode, iYear, iMonth, iDay, iHour, iMinute, iSecond, iWorkCode)
                    Dim SexePers, NomPers, CodSoc, SrvPers As String
                    ' Resetting these for every record stops an unmatched badge from inheriting
                    ' the name, company or service of the record before it.
                    NomPers = Nothing
                    SexePers = Nothing
                    Mat_pers = Nothing
                    SrvPers = Nothing
                    CodSoc = Nothing
                    CodReg = Nothing
                    ' Only values 0, 1 and 2 run a lookup. With any other value, every person
                    ' field stays Nothing and the row still gets added.
                    If My.Settings.plat_form = 0 Then
                        ' The "?" placeholders are bound by position, so the AddWithValue calls
                        ' must stay in the same order as the placeholders. The parameter names are
                        ' only labels.
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            If My.Settings.multi_cmp_mode = False Then
                                ' In single-company mode, the badge is matched only within the
                                ' device row's company. Multi-company mode matches on the badge
                                ' alone and reads the company back from a fifth column.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(14).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString())
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString())
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                        ' If several people match, the last row read wins. If none match, every
                        ' field keeps the Nothing set above.
                        While ClassCon.SQLread.Read
                            NomPers = ClassCon.SQLread(0).ToString()
                            SexePers = ClassCon.SQLread(1).ToString()
                            Mat_pers = ClassCon.SQLread(2).ToString()
                            SrvPers = ClassCon.SQLread(3).ToString()
                            If My.Settings.multi_cmp_mode = True Then CodSoc = ClassCon.SQLread(4).ToString()
                        End While
                        ' The reader has to be closed before the shared command runs again for the
                        ' next record.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without card correspondence, the badge number is taken as the personnel
                        ' number. It is zero-padded to matricule_length, so enroll "42" with a
                        ' length of 6 becomes "000042".
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV" & _
            " from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                                .Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(14).SubItems(7).Text)
                                ' The padded text must match the stored personnel number exactly,
                                ' so changing matricule_length changes which people are found.
                                .Parameters.AddWithValue("MAT_PERS", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                            While ClassCon.SQLReadORA.Read
                                NomPers = ClassCon.SQLReadORA(0).ToString()
                                SexePers = ClassCon.SQLReadORA(1).ToString()
                                SrvPers = ClassCon.SQLReadORA(2).ToString()
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            ' With card correspondence, the lookup takes two steps: the card
                            ' number is first mapped to a company and personnel number, and that
                            ' pair is then used to fetch the name, sex and service.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' When disabled_pers is True, a card maps only to a person whose
                                ' ACTIVE value is 'O'. Cards belonging to other people are then
                                ' treated as unmatched.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("NUM_CARTE", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                            While ClassCon.SQLReadORA.Read
                                CodSoc = ClassCon.SQLReadORA(0).ToString()
                                Mat_pers = ClassCon.SQLReadORA(1).ToString()
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV" & _
  " from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                                ' If no card matched, CodSoc and Mat_pers are still Nothing, and
                                ' empty text is bound in their place.
                                .Parameters.AddWithValue("COD_SOC", If(CodSoc, ""))
                                .Parameters.AddWithValue("MAT_PERS", If(Mat_pers, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                            While ClassCon.SQLReadORA.Read
                                NomPers = ClassCon.SQLReadORA(0).ToString()
                                SexePers = ClassCon.SQLReadORA(1).ToString()
                                SrvPers = ClassCon.SQLReadORA(2).ToString()
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        ' plat_form 2 always maps through PERS_CARTE first. It also reads COD_REG,
                        ' which is kept on the row's Tag for the insert step.
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:N_CARTE"
                            ' In this branch, the badge text is bound unpadded and without a
                            ' rownum limit, so if several rows share a card, the last one read
                            ' sets CodSoc and Mat_pers.
                            .Parameters.AddWithValue("N_CARTE", sdwEnrollNumber)
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                        While ClassCon.SQLReadORA.Read
                            CodSoc = ClassCon.SQLReadORA(0).ToString()
                            Mat_pers = ClassCon.SQLReadORA(1).ToString()
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' This platform's person table uses PREN_PERS, SEXE, COD_SERV and
                            ' LIB_SERV, and the column order here puts COD_REG second, which the
                            ' reads below follow.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV" & _
" from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                            .Parameters.AddWithValue("COD_SOC", If(CodSoc, ""))
                            .Parameters.AddWithValue("MAT_PERS", If(Mat_pers, ""))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                        While ClassCon.SQLReadORA.Read
                            NomPers = ClassCon.SQLReadORA(0).ToString()
                            CodReg = ClassCon.SQLReadORA(1).ToString()
                            SexePers = ClassCon.SQLReadORA(2).ToString()
                            SrvPers = ClassCon.SQLReadORA(3).ToString()
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If
                    ' The first column is the device row's company code only in single-company
                    ' mode (or plat_form 1) without card correspondence (plat_form 0 maps no cards). Otherwise it is the looked-up company,
                    ' which is Nothing for an unmatched badge.
                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(14).SubItems(7).Text) 'Premier item
                            Else
                                .Items.Add(CodSoc) 'Premier item
                            End If
                        Else
                            .Items.Add(CodSoc) 'Premier item
                        End If

                        ' The subitems are appended in a fixed order: 1 personnel number, 2 badge,
                        ' 3 name, 4 service, 5 date, 6 time, 7 device text, 8 status. Every
                        ' colouring and insert step below reads these indexes, so adding a column
                        ' shifts them all.
                        With .Items(.Items.Count - 1).SubItems
                            ' Column 1 is the looked-up personnel number, except on plat_form 1
                            ' without correspondence, where it is the padded badge itself. When a
                            ' lookup finds nothing, this column stays empty.
                            If My.Settings.plat_form = 0 Then
                                .Add(Mat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(Mat_pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(Mat_pers)
                            End If
                            .Add(sdwEnrollNumber.ToString)
                            .Add(NomPers)
                            ' The read count rises for each record, and the write label is reset
                            ' to "0/n" until the insert phase starts updating it.
                            mLineNumber = mLineNumber + 1
                            LblReadCount.Text = mLineNumber & " ligne(s)"
                            LblWriteCount.Text = "0" & "/" & mLineNumber & " ligne(s)"
                            .Add(SrvPers)
                            ' Builds "dd/MM/yyyy" text. For example, day 3 of month 7 gives
                            ' "03/07/" followed by the four-digit year. The insert step slices
                            ' this exact layout.
                            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                            ' Builds "HH:mm" text, and the seconds are dropped. The plat_form 2
                            ' insert takes characters 0–1 as the hour and 3–4 as the minute.
                            .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(14).SubItems(2).Text) 'IP
                            ' Column 8 starts empty and later becomes the status cell, coloured by
                            ' the insert step.
                            .Add("")
                            ' CodReg is set only on plat_form 2, so every other platform stores
                            ' Nothing here.
                            lvLogs.Items(lvLogs.Items.Count - 1).Tag = CodReg
                            ' Both the long and the one-letter sex values are accepted. Anything
                            ' else, including an unmatched badge, gets image 2.
                            If SexePers = "Homme" Or SexePers = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf SexePers = "Femme" Or SexePers = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With

                Loop
                ' Restyles every row in the list, not only the rows just read. The device cell is
                ' tinted only on this device's rows.
                If Not lvLogs.Items.Count = 0 Then
                    Dim SearchItemColor As ListViewItem
                    For Each SearchItemColor In lvLogs.Items
                        If SearchItemColor.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                            SearchItemColor.UseItemStyleForSubItems = False
                            ' The colour text is read as three 3-digit channels, so "255128000"
                            ' gives red 255, green 128 and blue 0. The text must be at least nine
                            ' digit characters, or Substring or FromArgb throws.
                            SearchItemColor.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(14).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' In VB, a string compared with Nothing is compared with empty text, so
                        ' only rows that show a name get the bold font.
                        If SearchItemColor.SubItems(3).Text <> Nothing Then
                            SearchItemColor.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If
                If lvLogs.Items.Count <> 0 Then
                ' Scrolls the list so that the last row added is in view.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                ' Only the newest row's name cell is highlighted. The others go back to
                ' white.
                For Each SearchItemColor In lvLogs.Items
                    SearchItemColor.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' UseItemStyleForSubItems must be False, or the per-cell back colours set here and
                ' above are not drawn. Columns 0, 2, 4 and 6 are shaded grey.
                If Not lvLogs.Items.Count = 0 Then
                    Dim SearchItemColor As ListViewItem
                    For Each SearchItemColor In lvLogs.Items
                        SearchItemColor.UseItemStyleForSubItems = False
                        SearchItemColor.SubItems(0).BackColor = Color.Gainsboro
                        SearchItemColor.SubItems(2).BackColor = Color.Gainsboro
                        SearchItemColor.SubItems(4).BackColor = Color.Gainsboro
                        SearchItemColor.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Moves the progress icons from the reading step to the writing step.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                Dim iCtnIns As Integer = 0
                ' Only rows whose device text matches this device are written. Rows left in the
                ' list from other devices are skipped, so each row is written once per read of its
                ' own device.
                For Each itm As ListViewItem In lvLogs.Items
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                        iCtnIns = iCtnIns + 1
                        LblWriteCount.Text = iCtnIns & "/" & mLineNumber & " ligne(s)"
                        ' Each row has its own Try, so one failed insert marks that row and the
                        ' loop continues with the next one.
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' The "dd/MM/yyyy" text is converted with the current culture, so
                                ' that culture must read day before month.
                                Dim myDate As Date = itm.SubItems(5).Text
                                ' Appends the zero-padded day of the year to the year's digits.
                                ' For example, the 37th day gives the year followed by "037", and
                                ' the result is stored as an integer.
                                Dim CodeJour As Integer = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .Parameters.Clear()
                                    ' The date and time are inserted as the displayed text, and
                                    ' 'A' is written as a constant for the last column.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    .Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    ' Inserts the row's badge, date text, time text and device
                                    ' text, with '0' constants for REF and IND.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                                    .Parameters.AddWithValue("COD_SOC", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("NUM_CARTE", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("JOUR", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("HEURE", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("NUM_POINT", itm.SubItems(7).Text)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(" &
                                        ":COD_SOC,:MAT_PERS,:H_POINT,:MIN_POINT,:DAYS,:MONTHS,:YEARS,:N_CARTE,:NUM_POINTEUSE,'',:COD_REG,'I','','M')"
                                    .Parameters.AddWithValue("COD_SOC", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("MAT_PERS", itm.SubItems(1).Text)
                                    ' These substrings depend on the "HH:mm" and "dd/MM/yyyy"
                                    ' layouts. YEARS takes characters 8–9, which are the last two
                                    ' digits of the year.
                                    .Parameters.AddWithValue("H_POINT", itm.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("MIN_POINT", itm.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("DAYS", itm.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("MONTHS", itm.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("YEARS", itm.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("N_CARTE", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("NUM_POINTEUSE", itm.SubItems(7).Text)
                                    ' CStr of a Nothing Tag stays Nothing, so COD_REG is bound as
                                    ' empty text for rows that have no region code.
                                    .Parameters.AddWithValue("COD_REG", If(CStr(itm.Tag), ""))
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            End If
                            ' Green in the status cell means the insert ran without throwing. This
                            ' also covers a plat_form value outside 0–2, which inserts nothing.
                            itm.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' The error is logged only when back_report holds exactly
                            ' "back_report". The log file is opened in append mode, so each
                            ' failure adds one line to the same file.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim logFile As New IO.StreamWriter(ClassCon.myExportFile, True)
                                ' If writing the log itself throws, that exception leaves this
                                ' Catch, skips the Salmon marking, and ends the method through the
                                ' outer Finally.
                                logFile.WriteLine(Today.ToLongDateString() & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                logFile.Close()
                            End If
                            itm.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                ' Marks the writing step as done after the last row, whatever the outcome of each
                ' individual insert.
                Pic2B.Image = My.Resources.ok24
            Else
                ' A non-zero last error is reported as a read failure, and zero is reported as a
                ' device with no data. Both messages appear only when GetMessageBox is True.
                axCZKEM15.GetLastError(iLastError)
                If iLastError <> 0 Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & iLastError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ' The toolbar is re-enabled and the loading panel hidden here, on the no-read
                ' path. The success path does not touch them in this method.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ' Runs on every exit, including when a lookup throws between ExecuteReader and
                ' Close, and it runs before the device is re-enabled.
                ClassCon.CloseReaders()
                axCZKEM15.EnableDevice(iMachineNumber15, True)
            End Try
        Else
            ' This branch reads the badge as an integer, so its text has no leading zeros until it
            ' is padded for a lookup. Its log call returns no seconds.
            Dim sdwEnrollNumber As Integer
            Dim iTMachineNumber, iEMachineNumber, iVerifyMode, iInOutMode As Integer
            Dim iGetNumber As ListViewItem
            iGetNumber = New ListViewItem("Items", 0)
            ' As in the first branch, the old rows for this device are removed through an array
            ' copy before reading starts.
            If Not lvLogs.Items.Count = 0 Then
                Dim SearchTblvLogs As ListViewItem
                For Each SearchTblvLogs In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If SearchTblvLogs.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                        SearchTblvLogs.Remove()
                    End If
                Next
            End If
            ' Disabled for the read and the inserts. The Finally at the end of this branch
            ' re-enables the device.
            axCZKEM15.EnableDevice(iMachineNumber15, False)
            Try
            If sReadLogData = True Then
                ' Fills one record per True return. The day, month, hour and minute arrive in the
                ' method-level variables rather than the ones used in the first branch.
                Do While axCZKEM15.GetGeneralLogData(iMachineNumber15, iTMachineNumber, sdwEnrollNumber, iEMachineNumber, iVerifyMode, iInOutMode, iYear, nmonth, nday, nhour, nmin)
                    Dim SexePers, NomPers, CodSoc, SrvPers As String
                    ' Each record starts with empty person fields, so an unmatched badge shows
                    ' blanks instead of the previous record's person.
                    NomPers = Nothing
                    SexePers = Nothing
                    Mat_pers = Nothing
                    SrvPers = Nothing
                    CodSoc = Nothing
                    CodReg = Nothing
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            ' The positional "?" parameters must be added in the same order as the
                            ' placeholders. Multi-company mode drops the company filter and reads
                            ' the company from a fifth column.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(14).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString())
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString())
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                        ' The last matching row wins, and no match leaves every field as Nothing.
                        While ClassCon.SQLread.Read
                            NomPers = ClassCon.SQLread(0).ToString()
                            SexePers = ClassCon.SQLread(1).ToString()
                            Mat_pers = ClassCon.SQLread(2).ToString()
                            SrvPers = ClassCon.SQLread(3).ToString()
                            If My.Settings.multi_cmp_mode = True Then CodSoc = ClassCon.SQLread(4).ToString()
                        End While
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without correspondence, the integer badge is zero-padded to
                        ' matricule_length and used directly as the personnel number.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV" & _
            " from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                                .Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(14).SubItems(7).Text)
                                .Parameters.AddWithValue("MAT_PERS", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                            While ClassCon.SQLReadORA.Read
                                NomPers = ClassCon.SQLReadORA(0).ToString()
                                SexePers = ClassCon.SQLReadORA(1).ToString()
                                SrvPers = ClassCon.SQLReadORA(2).ToString()
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            ' With correspondence, the card is first mapped to a company and
                            ' personnel number, and the person is then looked up by that pair.
                            ' When disabled_pers is True, only people with ACTIVE 'O' are matched.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("NUM_CARTE", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                            While ClassCon.SQLReadORA.Read
                                CodSoc = ClassCon.SQLReadORA(0).ToString()
                                Mat_pers = ClassCon.SQLReadORA(1).ToString()
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV" & _
  " from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                                ' An unmatched card binds empty text here, so the person fields
                                ' stay Nothing.
                                .Parameters.AddWithValue("COD_SOC", If(CodSoc, ""))
                                .Parameters.AddWithValue("MAT_PERS", If(Mat_pers, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                            While ClassCon.SQLReadORA.Read
                                NomPers = ClassCon.SQLReadORA(0).ToString()
                                SexePers = ClassCon.SQLReadORA(1).ToString()
                                SrvPers = ClassCon.SQLReadORA(2).ToString()
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' Unlike the first branch, this one pads the badge and takes only the
                            ' first mapping row.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:N_CARTE And rownum=1"
                            .Parameters.AddWithValue("N_CARTE", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                        While ClassCon.SQLReadORA.Read
                            CodSoc = ClassCon.SQLReadORA(0).ToString()
                            Mat_pers = ClassCon.SQLReadORA(1).ToString()
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' COD_REG is read as the second column and is later stored on the
                            ' row's Tag for the insert.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV" & _
" from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                            .Parameters.AddWithValue("COD_SOC", If(CodSoc, ""))
                            .Parameters.AddWithValue("MAT_PERS", If(Mat_pers, ""))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                        While ClassCon.SQLReadORA.Read
                            NomPers = ClassCon.SQLReadORA(0).ToString()
                            CodReg = ClassCon.SQLReadORA(1).ToString()
                            SexePers = ClassCon.SQLReadORA(2).ToString()
                            SrvPers = ClassCon.SQLReadORA(3).ToString()
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If
                    With lvLogs
                        ' Uses the same rule as the first branch for the first column: the
                        ' device's company code, or the company looked up from the card.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(14).SubItems(7).Text) 'Premier item
                            Else
                                .Items.Add(CodSoc) 'Premier item
                            End If
                        Else
                            .Items.Add(CodSoc) 'Premier item
                        End If

                        ' The same column order as the first branch, with indexes 1 to 8, which
                        ' the styling and insert code below rely on.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(Mat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(Mat_pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(Mat_pers)
                            End If
                            .Add(sdwEnrollNumber.ToString)
                            .Add(NomPers)
                            mLineNumber = mLineNumber + 1
                            LblReadCount.Text = mLineNumber & " ligne(s)"
                            LblWriteCount.Text = "0" & "/" & mLineNumber & " ligne(s)"
                            .Add(SrvPers)
                            ' Uses the same "dd/MM/yyyy" and "HH:mm" layout as the first branch,
                            ' built from the variables this call fills.
                            .Add(nday.ToString("00") & "/" & nmonth.ToString("00") & "/" & iYear.ToString)
                            .Add(nhour.ToString("00") & ":" & nmin.ToString("00"))
                            .Add(ListDevicesConnection.Items(14).SubItems(2).Text) 'IP
                            .Add("")
                            ' Holds the region code only on plat_form 2, and Nothing otherwise.
                            lvLogs.Items(lvLogs.Items.Count - 1).Tag = CodReg
                            If SexePers = "Homme" Or SexePers = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf SexePers = "Femme" Or SexePers = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With

                Loop
                ' Tints this device's cells with its 3-digit colour channels and bolds every
                ' non-empty name in the list.
                If Not lvLogs.Items.Count = 0 Then
                    Dim SearchItemColor As ListViewItem
                    For Each SearchItemColor In lvLogs.Items
                        If SearchItemColor.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                            SearchItemColor.UseItemStyleForSubItems = False
                            SearchItemColor.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(14).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(6, 3))
                        End If
                        If SearchItemColor.SubItems(3).Text <> Nothing Then
                            SearchItemColor.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If
                ' Scrolls to the newest row and highlights only that row's name cell in sky blue.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                For Each SearchItemColor In lvLogs.Items
                    SearchItemColor.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Per-cell colours need UseItemStyleForSubItems set to False, and columns 0, 2, 4
                ' and 6 are shaded grey for every row.
                If Not lvLogs.Items.Count = 0 Then
                    Dim SearchItemColor As ListViewItem
                    For Each SearchItemColor In lvLogs.Items
                        SearchItemColor.UseItemStyleForSubItems = False
                        SearchItemColor.SubItems(0).BackColor = Color.Gainsboro
                        SearchItemColor.SubItems(2).BackColor = Color.Gainsboro
                        SearchItemColor.SubItems(4).BackColor = Color.Gainsboro
                        SearchItemColor.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                Dim iCtnIns As Integer = 0
                ' Writes only this device's rows and updates the "written/read" label before each
                ' attempt.
                For Each itm As ListViewItem In lvLogs.Items
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                        iCtnIns = iCtnIns + 1
                        LblWriteCount.Text = iCtnIns & "/" & mLineNumber & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' The displayed date text is parsed with the current culture and
                                ' then turned into year digits followed by the 3-digit day of the
                                ' year.
                                Dim myDate As Date = itm.SubItems(5).Text
                                Dim CodeJour As Integer = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .Parameters.Clear()
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    .Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    ' The Finally keeps the shared command's parameters cleared
                                    ' whether or not the insert succeeds.
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                                    .Parameters.AddWithValue("COD_SOC", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("NUM_CARTE", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("JOUR", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("HEURE", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("NUM_POINT", itm.SubItems(7).Text)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    ' Hour, minute, day, month and two-digit year are sliced from
                                    ' the displayed texts at fixed positions, so those formats
                                    ' must stay unchanged.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(" &
                                        ":COD_SOC,:MAT_PERS,:H_POINT,:MIN_POINT,:DAYS,:MONTHS,:YEARS,:N_CARTE,:NUM_POINTEUSE,'',:COD_REG,'I','','M')"
                                    .Parameters.AddWithValue("COD_SOC", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("MAT_PERS", itm.SubItems(1).Text)
                                    .Parameters.AddWithValue("H_POINT", itm.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("MIN_POINT", itm.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("DAYS", itm.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("MONTHS", itm.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("YEARS", itm.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("N_CARTE", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("NUM_POINTEUSE", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("COD_REG", If(CStr(itm.Tag), ""))
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            End If
                            ' Green marks a row whose insert did not throw, and Salmon below marks
                            ' a failed one. The loop carries on either way.
                            itm.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' Logs only when back_report equals "back_report", appending one line
                            ' with the current date, time and the exception message.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim logFile As New IO.StreamWriter(ClassCon.myExportFile, True)
                                logFile.WriteLine(Today.ToLongDateString() & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                logFile.Close()
                            End If
                            itm.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                ' No record was read. The last error code decides between the failure message and
                ' the empty-device message.
                axCZKEM15.GetLastError(iLastError)
                If iLastError <> 0 Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & iLastError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ' Cleans up the readers and re-enables the device on every exit from this branch.
                ClassCon.CloseReaders()
                axCZKEM15.EnableDevice(iMachineNumber15, True)
            End Try
        End If

    End Sub


#End Region


End Class
