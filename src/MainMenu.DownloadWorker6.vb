' Downloads attendance records from the clock terminal in the sixth row of ListDevicesConnection
' into the lvLogs list, then writes each of those rows to the configured database. The DoWork
' handler reruns itself on the window thread, removes that terminal's earlier rows, and disables
' the terminal while it reads. TFT and IFace models are read with the string-based
' SSR_GetGeneralLogData call; every other model uses the integer-based GetGeneralLogData call.
' My.Settings.plat_form selects the SQL or Oracle queries that match each record to an employee,
' and also the table that receives each row. Every row's last cell is coloured by the insert
' result, and the Finally block re-enables the terminal and closes the readers even when a lookup
' throws.
Imports System.ComponentModel

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Backgournd processes"

    ''' <summary>
    ''' Runs one full cycle in order: clear this terminal's rows, read and look up every record,
    ''' restyle the list, then insert this terminal's rows one by one. Both Select branches follow
    ''' this same sequence and differ only in how the enroll number is read and queried.
    ''' </summary>
    Private Sub BackgroundWorker6_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker6.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker6_DoWork), sender, e) : Exit Sub
        ' From here on the code runs on the window thread. The worker thread stays blocked inside
        ' Invoke until the download and upload below have both finished, and the window takes no
        ' input meanwhile.
        Dim sEnrollNumber As String
        ' These variables receive each record's values from the terminal call. The SSR call fills
        ' sEnrollNumber, idwSecond and idwWorkcode. The other call fills idwTMachineNumber,
        ' idwEnrollNumber and idwEMachineNumber. Both calls fill the verify mode, the in/out mode,
        ' the date and the hour and minute.
        Dim idwErrorCode, idwTMachineNumber, idwEnrollNumber, idwEMachineNumber As Integer
        Dim idwVerifyMode, idwInOutMode As Integer
        Dim idwYear, idwMonth, idwDay As Integer
        Dim idwHour, idwMinute As Integer
        Dim idwWorkcode As Integer
        ' The new BackgroundWorker passed to BackgroundProcessLogicMethod is a separate object,
        ' not the worker that raised this DoWork event.
        Dim bw As New BackgroundWorker
        BackgroundProcessLogicMethod(bw)
        Dim idwSecond, i As Integer
        ' a counts records read from the terminal in this run, and i counts rows whose insert was
        ' attempted. Together they feed the "i/a ligne(s)" progress label.
        Dim a = 0
        ' Column 3 of the device row holds the model type. Only the exact texts "TFT" and "IFace"
        ' take the string-ID branch; any other value, including empty text, falls to Case Else.
        Select Case ListDevicesConnection.Items(5).SubItems(3).Text
            Case "TFT", "IFace"
                '==========================================================================
                sEnrollNumber = ""
                Dim cItem0 As New ListViewItem("Items", 0)
                If lvLogs.Items.Count Then
                    ' ToArray takes a snapshot so removing items does not disturb the enumeration.
                    ' The ListViewItem created above is replaced by the loop variable on the first
                    ' pass. Rows from other terminals stay in the list, which is why every later
                    ' loop filters on column 7.
                    For Each cItem0 In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If cItem0.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                            cItem0.Remove()
                        End If
                    Next
                End If
                '==========================================================================
                axCZKEM6.EnableDevice(iMachineNumber6, False)
                Try
                ' When sReadLogData is false, no record is read and the Else branch reports the
                ' cause through GetLastError.
                If sReadLogData Then
                    ' Reads one stored record per call and stops when the call returns False, so
                    ' zero records simply skip the loop body.
                    Do While (axCZKEM6.SSR_GetGeneralLogData(iMachineNumber6, sEnrollNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode))
                        ' Every lookup field starts as Nothing for each record. A record with no
                        ' employee match therefore never shows the previous record's name, and
                        ' fields the chosen platform does not fill stay empty; for example,
                        ' sCod_reg is only set for plat_form 2.
                        Dim sdwName As String = Nothing
                        Dim Sexe As String = Nothing
                        Dim sMatricule As String = Nothing
                        Dim sLibSrv As String = Nothing
                        Dim sCode_soc As String = Nothing
                        Dim sCod_reg As String = Nothing
                        ' plat_form 0 queries view V_PERS over ClassCon.sqlcon, while 1 and 2
                        ' query Oracle tables over ClassCon.sqlORA. Any other value runs no lookup
                        ' at all, and the row is shown with empty employee fields.
                        If My.Settings.plat_form = 0 Then

                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                If My.Settings.multi_cmp_mode = False Then
                                    ' In single-company mode the search is limited to the company
                                    ' in column 7 of the device row. Each value has its single
                                    ' quotes doubled so it stays inside its SQL literal.
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & Replace(ListDevicesConnection.Items(5).SubItems(7).Text, "'", "''") & "' and enroll_id ='" & Replace(sEnrollNumber.ToString, "'", "''") & "'"
                                Else
                                    ' In multi-company mode the search covers every company by
                                    ' enroll_id and also returns COD_SOC as a fifth column, which
                                    ' is read into sCode_soc below.
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & Replace(sEnrollNumber.ToString, "'", "''") & "'"
                                End If
                            End With

                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                            ' Each matching row overwrites the variables, so when several rows
                            ' match, the last one the server returns wins.
                            While ClassCon.SQLread.Read
                                sdwName = ClassCon.SQLread(0).ToString 'Nom et prenom
                                Sexe = ClassCon.SQLread(1).ToString ' sexe
                                sMatricule = ClassCon.SQLread(2).ToString 'matricule
                                sLibSrv = ClassCon.SQLread(3).ToString 'Service
                                If My.Settings.multi_cmp_mode Then
                                    sCode_soc = ClassCon.SQLread(4).ToString 'Code soc
                                End If
                            End While
                            ' The reader is closed before the next record reuses
                            ' ClassCon.mycommand and ClassCon.SQLread.
                            ClassCon.SQLread.Close()
                        Else
                            If My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then

                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        ' Matches the enroll number, left-padded with zeros to
                                        ' matricule_length, against MAT_PERS. With a length of 6,
                                        ' "42" becomes "000042"; an ID already at least that long
                                        ' is left unchanged. The name is NOM_PERS and PRN_PERS
                                        ' joined by a space, and the service label comes from a
                                        ' correlated subquery on SERVICE.
                                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(ListDevicesConnection.Items(5).SubItems(7).Text, "'", "''") & "' and MAT_PERS ='" & Replace(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"), "'", "''") & "'"
                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sdwName = ClassCon.SQLReadORA(0).ToString 'Nom et prenom
                                        Sexe = ClassCon.SQLReadORA(1).ToString ' sexe
                                        sLibSrv = ClassCon.SQLReadORA(2).ToString 'Service
                                    End While
                                    ClassCon.SQLReadORA.Close()
                                Else
                                    With ClassCon.ORAcommand

                                        .Connection = ClassCon.sqlORA
                                        If My.Settings.disabled_pers = False Then
                                            ' With card mapping on, point_personnel turns the
                                            ' padded card number into a company and matricule, and
                                            ' rownum=1 keeps at most one row.
                                            .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & Replace(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"), "'", "''") & "' And rownum=1"
                                        Else
                                            ' When disabled_pers is set, the mapping only counts
                                            ' if the matching PERSONNEL row has ACTIVE equal to
                                            ' 'O'. Inactive staff therefore get no company,
                                            ' matricule or name.
                                            .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & Replace(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"), "'", "''") & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                        End If
                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sCode_soc = ClassCon.SQLReadORA(0).ToString
                                        sMatricule = ClassCon.SQLReadORA(1).ToString
                                    End While
                                    ClassCon.SQLReadORA.Close()

                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        ' The second query uses the company and matricule found by
                                        ' the mapping query above, so it depends on that query
                                        ' having run and closed first.
                                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(sCode_soc, "'", "''") & "' and MAT_PERS ='" & Replace(sMatricule, "'", "''") & "'"
                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sdwName = ClassCon.SQLReadORA(0).ToString 'Nom et prenom
                                        Sexe = ClassCon.SQLReadORA(1).ToString ' sexe
                                        sLibSrv = ClassCon.SQLReadORA(2).ToString 'Service
                                    End While
                                    ClassCon.SQLReadORA.Close()
                                End If
                            Else
                                If My.Settings.plat_form = 2 Then
                                    With ClassCon.ORAcommand

                                        .Connection = ClassCon.sqlORA
                                        ' In this branch the card number goes through Val and is
                                        ' sent as an unquoted number: "00042" becomes 42, and text
                                        ' with no leading digits becomes 0.
                                        .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=" & Val(sEnrollNumber) & ""

                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sCode_soc = ClassCon.SQLReadORA(0).ToString
                                        sMatricule = ClassCon.SQLReadORA(1).ToString
                                    End While
                                    ClassCon.SQLReadORA.Close()

                                    With ClassCon.ORAcommand

                                        .Connection = ClassCon.sqlORA
                                        ' The plat_form 2 schema uses PREN_PERS, SEXE, LIB_SERV
                                        ' and COD_SERV, and also returns COD_REG. COD_REG is shown
                                        ' in column 8 and is later inserted into POINTER_IND.
                                        .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & Replace(sCode_soc, "'", "''") & "' and MAT_PERS ='" & Replace(sMatricule, "'", "''") & "'"

                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sdwName = ClassCon.SQLReadORA(0).ToString 'Nom et prenom
                                        sCod_reg = ClassCon.SQLReadORA(1).ToString
                                        Sexe = ClassCon.SQLReadORA(2).ToString ' sexe
                                        sLibSrv = ClassCon.SQLReadORA(3).ToString 'Service
                                    End While
                                    ClassCon.SQLReadORA.Close()
                                End If
                            End If
                        End If
                        With lvLogs
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                ' The company column comes from the device row only in
                                ' single-company mode (or plat_form 1) without card mapping (plat_form 0 maps no cards). Otherwise it comes
                                ' from the lookup and is empty when no employee matched.
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then .Items.Add(ListDevicesConnection.Items(5).SubItems(7).Text) Else .Items.Add(sCode_soc)
                            Else
                                .Items.Add(sCode_soc)
                            End If
                            ' The order of the Adds below fixes the columns: 1 matricule, 2 enroll
                            ' ID, 3 name, 4 service, 5 date, 6 time, 7 machine number, 8 region
                            ' code. All later loops and inserts read these by index, so reordering
                            ' them means updating every index below.
                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(sMatricule) 'matricule
                                Else
                                    If My.Settings.plat_form = 1 Then
                                        If My.Settings.corresp_mat_pers = False Then
                                            ' Without card mapping, plat_form 1 shows the same
                                            ' padded enroll ID that the lookup used as the
                                            ' matricule.
                                            .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) 'matricule
                                        Else
                                            .Add(sMatricule)
                                        End If
                                    Else
                                        If My.Settings.plat_form = 2 Then
                                            .Add(sMatricule)
                                        End If
                                    End If
                                End If
                                .Add(sEnrollNumber.ToString) 'Reference
                                .Add(sdwName) 'Nom et prénom
                                a = a + 1
                                ' The counters are updated after each record. The write label
                                ' stays at "0/a" because no insert has run yet.
                                LblReadCount.Text = a & " ligne(s)"
                                LblWriteCount.Text = "0" & "/" & a & " ligne(s)"

                                .Add(sLibSrv) 'Service
                                ' Day and month are padded to two digits but the year is written
                                ' as returned, so day 5 and month 3 give "05/03/" followed by the
                                ' year. The time keeps only hour and minute, so idwSecond is read
                                ' but never shown.
                                .Add((idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)) 'Date
                                .Add((idwHour.ToString("00") & ":" & idwMinute.ToString("00"))) 'Heure
                                ' Column 7 copies the machine number from column 2 of the device
                                ' row. This value is what the removal loop, the colour loop and
                                ' the insert loop all compare against.
                                .Add(ListDevicesConnection.Items(5).SubItems(2).Text) ' numéro de machine
                                .Add(sCod_reg) ' code client

                                ' The icon follows the exact sex text: "Homme" or "M" gives image
                                ' 0, "Femme" or "F" gives image 1, and anything else, including no
                                ' match, gives image 2.
                                If Sexe = "Homme" Or Sexe = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf Sexe = "Femme" Or Sexe = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With
                        End With

                    Loop
                    If lvLogs.Items.Count Then
                        For Each ai As ListViewItem In lvLogs.Items
                            If ai.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                                ' UseItemStyleForSubItems must be False, or the ListView ignores
                                ' the per-cell colours set on subitems.
                                ai.UseItemStyleForSubItems = False
                                ' The device row's column 6 is read as three 3-character groups
                                ' for red, green and blue, each converted to an integer.
                                ' "255128000" gives 255, 128, 0. Text shorter than nine characters
                                ' makes Substring throw, which leaves this handler through the
                                ' Finally block.
                                ai.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(5).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(5).SubItems(6).Text.Substring(6, 3))
                            End If
                            ' In Visual Basic, comparing a string with Nothing treats Nothing as
                            ' empty text. Only rows with a non-empty name get the bold Tahoma
                            ' font, and this applies to rows from every terminal.
                            If ai.SubItems(3).Text <> Nothing Then
                                ai.SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                            End If
                        Next
                    End If
                    ' Only the newest row keeps the sky-blue name cell, because every other row is
                    ' reset to white.
                    If lvLogs.Items.Count <> 0 Then
                    ' Scrolls the list so the last row added is on screen.
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each ai As ListViewItem In lvLogs.Items
                        ai.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If
                    If lvLogs.Items.Count Then
                        ' Every row, from any terminal, gets grey backgrounds on columns 0, 2, 4
                        ' and 6. This also overrides per-item styling through
                        ' UseItemStyleForSubItems.
                        For Each item01 As ListViewItem In lvLogs.Items
                            item01.UseItemStyleForSubItems = False
                            item01.SubItems(0).BackColor = Color.Gainsboro
                            item01.SubItems(2).BackColor = Color.Gainsboro
                            item01.SubItems(4).BackColor = Color.Gainsboro
                            item01.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    ' The status pictures mark the read step as done and show the arrow and the
                    ' waiting animation on the write step. Pic2B changes to the done icon once the
                    ' insert loop ends.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing
                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24
                    ' Only this terminal's rows are inserted. i counts attempts, not successes, so
                    ' the label reaches a/a even when some inserts fail.
                    For Each item0 As ListViewItem In lvLogs.Items
                        If item0.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                            i = i + 1
                            LblWriteCount.Text = i & "/" & a & " ligne(s)"
                            ' Each row has its own Try, so one failed insert colours that row and
                            ' the loop moves on to the next.
                            Try
                                If My.Settings.plat_form = 0 Then
                                    ' The date text is converted with the current culture's date
                                    ' order.
                                    Dim dte As Date = item0.SubItems(5).Text
                                    ' CodeJour concatenates the year with the day of year padded
                                    ' to three digits, then converts the result to an integer. Day
                                    ' 64 (5 March in a non-leap year) gives the four-digit year
                                    ' followed by "064".
                                    Dim CodeJour As Integer = (dte.Year & dte.DayOfYear.ToString.PadLeft(3, "0"))
                                    With ClassCon.mycommand
                                        .Connection = ClassCon.sqlcon
                                        ' Writes company, enroll ID, the date and time text as
                                        ' shown, the machine number and the day code, with
                                        ' mouchard fixed to "A".
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & Replace(item0.SubItems(0).Text, "'", "''") & "','" & Replace(item0.SubItems(2).Text, "'", "''") & "','" & item0.SubItems(5).Text & "','" & item0.SubItems(6).Text & "','" & Replace(item0.SubItems(7).Text, "'", "''") & "','" & CodeJour & "','" & "A" & "')"
                                        .ExecuteNonQuery()
                                    End With
                                Else
                                    If My.Settings.plat_form = 1 Then
                                        With ClassCon.ORAcommand
                                            .Connection = ClassCon.sqlORA
                                            ' NUM_CARTE takes column 2, the enroll ID, and REF and
                                            ' IND are both fixed to '0'.
                                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values('" & Replace(item0.SubItems(0).Text, "'", "''") & "','" & Replace(item0.SubItems(2).Text, "'", "''") & "','" & item0.SubItems(5).Text & "','" & item0.SubItems(6).Text & "','" & Replace(item0.SubItems(7).Text, "'", "''") & "','0','0')"
                                            .ExecuteNonQuery()
                                        End With
                                    Else
                                        If My.Settings.plat_form = 2 Then
                                            With ClassCon.ORAcommand
                                                .Connection = ClassCon.sqlORA
                                                ' This splits the displayed text by fixed positions,
                                                ' so it depends on the zero-padded formats built
                                                ' when the row was added. Time "HH:mm" gives the
                                                ' hour at 0–1 and the minute at 3–4. Date
                                                ' "dd/MM/yyyy" gives the day at 0–1 and the month at
                                                ' 3–4, and Substring(8, 2) keeps only the last two
                                                ' digits of the year. For "05/03/yyyy" and "08:07"
                                                ' that is DAYS 05, MONTHS 03, H_POINT 08, MIN_POINT
                                                ' 07. COD_REG takes column 8, which holds the
                                                ' region code read by the lookup.
                                                .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values('" & Replace(item0.SubItems(0).Text, "'", "''") & "','" & Replace(item0.SubItems(1).Text, "'", "''") & "','" & item0.SubItems(6).Text.Substring(0, 2) & "','" & item0.SubItems(6).Text.Substring(3, 2) & "','" & item0.SubItems(5).Text.Substring(0, 2) & "','" & item0.SubItems(5).Text.Substring(3, 2) & "','" & item0.SubItems(5).Text.Substring(8, 2) & "','" & Replace(item0.SubItems(2).Text, "'", "''") & "','" & Replace(item0.SubItems(7).Text, "'", "''") & "','','" & Replace(item0.SubItems(8).Text, "'", "''") & "','I','','M')"
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                    End If
                                End If
                                ' Column 8 holds the region code and also shows the result:
                                ' DarkSeaGreen here, Salmon when the insert throws.
                                item0.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' The failure is logged only when the back_report setting holds
                                ' exactly "back_report". One line with the date, time and
                                ' exception message is appended, because True opens the file in
                                ' append mode.
                                If My.Settings.back_report = "back_report" Then
                                    ' Pass the file path and the file name to the StreamWriter constructor.
                                    ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim sw As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                    sw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    ' Close the file 
                                    sw.Close()
                                End If
                                item0.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    ' Set after the loop even when some rows failed; per-row results are visible
                    ' only in the column 8 colours.
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' GetLastError tells the two failure cases apart. A non-zero code is reported
                    ' as a read failure, and zero is reported as a terminal holding no records.
                    axCZKEM6.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        ' Messages appear only when GetMessageBox is set, but the toolbar and
                        ' loading panel below are restored either way.
                        If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Else
                        If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                    ' ToolStrip2 is re-enabled and PnlLoading hidden only on this failed-read
                    ' path, not after a successful download.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Finally
                    ' Runs after a success, a failed read, or any exception from the lookups or
                    ' list updates. The readers are closed before the terminal is re-enabled, and
                    ' an exception still leaves the handler once this block ends.
                    ClassCon.CloseReaders()
                axCZKEM6.EnableDevice(iMachineNumber6, True)
                End Try
            ' Same sequence as the TFT and IFace branch, but with the integer enroll number from
            ' GetGeneralLogData. The remaining differences are in the query text.
            Case Else
                '==========================================================================
                Dim cItem0 As New ListViewItem("Items", 0)
                If lvLogs.Items.Count Then
                    For Each cItem0 In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If cItem0.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                            cItem0.Remove()
                        End If
                    Next
                End If
                '==========================================================================
                axCZKEM6.EnableDevice(iMachineNumber6, False)
                ' The same Try and Finally pattern as above keeps the terminal re-enabled if any
                ' step throws.
                Try
                If sReadLogData Then
                    ' This older call gives no seconds and no work code. The enroll number arrives
                    ' as an Integer, so its text holds only digits and an optional minus sign.
                    Do While (axCZKEM6.GetGeneralLogData(iMachineNumber6, idwTMachineNumber, idwEnrollNumber, idwEMachineNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute))
                        Dim sdwName As String = Nothing
                        Dim Sexe As String = Nothing
                        Dim sMatricule As String = Nothing
                        Dim sLibSrv As String = Nothing
                        Dim sCode_soc As String = Nothing
                        Dim sCod_reg As String = Nothing
                        If My.Settings.plat_form = 0 Then

                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                If My.Settings.multi_cmp_mode = False Then
                                    ' The integer text is put into the query without quote
                                    ' doubling, since it cannot contain a quote.
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & Replace(ListDevicesConnection.Items(5).SubItems(7).Text, "'", "''") & "' and enroll_id ='" & idwEnrollNumber.ToString & "'"
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & idwEnrollNumber.ToString & "'"
                                End If
                            End With

                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                            While ClassCon.SQLread.Read
                                sdwName = ClassCon.SQLread(0).ToString 'Nom et prenom
                                Sexe = ClassCon.SQLread(1).ToString ' sexe
                                sMatricule = ClassCon.SQLread(2).ToString 'matricule
                                sLibSrv = ClassCon.SQLread(3).ToString 'Service
                                If My.Settings.multi_cmp_mode Then
                                    sCode_soc = ClassCon.SQLread(4).ToString 'Code soc
                                End If
                            End While
                            ClassCon.SQLread.Close()
                        Else
                            If My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then

                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        ' Same PERSONNEL lookup as the other branch, with the
                                        ' integer ID padded to matricule_length: 42 with a length
                                        ' of 6 gives "000042".
                                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(ListDevicesConnection.Items(5).SubItems(7).Text, "'", "''") & "' and MAT_PERS ='" & idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "'"
                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sdwName = ClassCon.SQLReadORA(0).ToString 'Nom et prenom
                                        Sexe = ClassCon.SQLReadORA(1).ToString ' sexe
                                        sLibSrv = ClassCon.SQLReadORA(2).ToString 'Service
                                    End While
                                    ClassCon.SQLReadORA.Close()
                                Else
                                    With ClassCon.ORAcommand

                                        .Connection = ClassCon.sqlORA
                                        If My.Settings.disabled_pers = False Then
                                            .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                                        Else
                                            ' Same mapping as the other branch: at most one row,
                                            ' limited to staff whose ACTIVE is 'O' when
                                            ' disabled_pers is set.
                                            .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                        End If
                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sCode_soc = ClassCon.SQLReadORA(0).ToString
                                        sMatricule = ClassCon.SQLReadORA(1).ToString
                                    End While
                                    ClassCon.SQLReadORA.Close()


                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(sCode_soc, "'", "''") & "' and MAT_PERS ='" & Replace(sMatricule, "'", "''") & "'"
                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sdwName = ClassCon.SQLReadORA(0).ToString 'Nom et prenom
                                        Sexe = ClassCon.SQLReadORA(1).ToString ' sexe
                                        sLibSrv = ClassCon.SQLReadORA(2).ToString 'Service
                                    End While
                                    ClassCon.SQLReadORA.Close()
                                End If
                            Else
                                If My.Settings.plat_form = 2 Then
                                    With ClassCon.ORAcommand

                                        .Connection = ClassCon.sqlORA
                                        ' Unlike the TFT and IFace branch, this PERS_CARTE lookup
                                        ' pads and quotes the card number and adds rownum=1.
                                        .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE='" & idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"

                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sCode_soc = ClassCon.SQLReadORA(0).ToString
                                        sMatricule = ClassCon.SQLReadORA(1).ToString
                                    End While
                                    ClassCon.SQLReadORA.Close()

                                    With ClassCon.ORAcommand

                                        .Connection = ClassCon.sqlORA
                                        ' Second step of the plat_form 2 lookup. It reads name,
                                        ' region code, sex and service for the company and
                                        ' matricule found just above.
                                        .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & Replace(sCode_soc, "'", "''") & "' and MAT_PERS ='" & Replace(sMatricule, "'", "''") & "'"

                                    End With
                                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                    While ClassCon.SQLReadORA.Read
                                        sdwName = ClassCon.SQLReadORA(0).ToString 'Nom et prenom
                                        sCod_reg = ClassCon.SQLReadORA(1).ToString
                                        Sexe = ClassCon.SQLReadORA(2).ToString ' sexe
                                        sLibSrv = ClassCon.SQLReadORA(3).ToString 'Service
                                    End While
                                    ClassCon.SQLReadORA.Close()
                                End If
                            End If
                        End If
                        With lvLogs
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                ' The company column here follows the same rule as in the TFT and
                                ' IFace branch.
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then .Items.Add(ListDevicesConnection.Items(5).SubItems(7).Text) Else .Items.Add(sCode_soc)
                            Else
                                .Items.Add(sCode_soc)
                            End If
                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(sMatricule) 'matricule
                                Else
                                    If My.Settings.plat_form = 1 Then
                                        If My.Settings.corresp_mat_pers = False Then
                                            ' Shows the padded integer ID as the matricule,
                                            ' matching the text used in the plat_form 1 lookup.
                                            .Add(idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) 'matricule
                                        Else
                                            .Add(sMatricule)
                                        End If
                                    Else
                                        If My.Settings.plat_form = 2 Then
                                            .Add(sMatricule)
                                        End If
                                    End If
                                End If
                                ' The reference column holds the unpadded integer text, so 42
                                ' shows as "42" even when the matricule column shows "000042".
                                .Add(idwEnrollNumber.ToString) 'Reference
                                .Add(sdwName) 'Nom et prénom
                                a = a + 1
                                LblReadCount.Text = a & " ligne(s)"
                                LblWriteCount.Text = "0" & "/" & a & " ligne(s)"

                                .Add(sLibSrv) 'Service
                                .Add((idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)) 'Date
                                .Add((idwHour.ToString("00") & ":" & idwMinute.ToString("00"))) 'Heure
                                .Add(ListDevicesConnection.Items(5).SubItems(2).Text) ' numéro de machine
                                ' Only plat_form 2 fills this cell; for other platforms it stays
                                ' empty.
                                .Add(sCod_reg) ' code client
                                If Sexe = "Homme" Or Sexe = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf Sexe = "Femme" Or Sexe = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With
                        End With

                    Loop
                    If lvLogs.Items.Count Then

                        For Each ai As ListViewItem In lvLogs.Items
                            If ai.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then

                                ai.UseItemStyleForSubItems = False
                                ' Same RGB split of the device row's column 6 as above; at least
                                ' nine characters are needed.
                                ai.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(5).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(5).SubItems(6).Text.Substring(6, 3))

                            End If
                            If ai.SubItems(3).Text <> Nothing Then
                                ai.SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                            End If
                        Next
                    End If
                    If lvLogs.Items.Count <> 0 Then
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each ai As ListViewItem In lvLogs.Items
                        ai.SubItems(3).BackColor = Color.White
                    Next
                    ' The newest row's name cell is highlighted after all name cells are reset to
                    ' white.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If
                    If lvLogs.Items.Count Then
                        For Each item01 As ListViewItem In lvLogs.Items
                            item01.UseItemStyleForSubItems = False
                            item01.SubItems(0).BackColor = Color.Gainsboro
                            item01.SubItems(2).BackColor = Color.Gainsboro
                            item01.SubItems(4).BackColor = Color.Gainsboro
                            item01.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing
                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24
                    ' The upload loop again filters on column 7, so rows from other terminals are
                    ' neither counted nor inserted.
                    For Each item0 As ListViewItem In lvLogs.Items
                        If item0.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                            i = i + 1
                            LblWriteCount.Text = i & "/" & a & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    Dim dte As Date = item0.SubItems(5).Text
                                    ' Same day code as above: year followed by the three-digit day
                                    ' of year.
                                    Dim CodeJour As Integer = (dte.Year & dte.DayOfYear.ToString.PadLeft(3, "0"))
                                    With ClassCon.mycommand
                                        .Connection = ClassCon.sqlcon
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & Replace(item0.SubItems(0).Text, "'", "''") & "','" & Replace(item0.SubItems(2).Text, "'", "''") & "','" & item0.SubItems(5).Text & "','" & item0.SubItems(6).Text & "','" & Replace(item0.SubItems(7).Text, "'", "''") & "','" & CodeJour & "','" & "A" & "')"
                                        .ExecuteNonQuery()
                                    End With
                                Else
                                    If My.Settings.plat_form = 1 Then
                                        With ClassCon.ORAcommand
                                            .Connection = ClassCon.sqlORA
                                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values('" & Replace(item0.SubItems(0).Text, "'", "''") & "','" & Replace(item0.SubItems(2).Text, "'", "''") & "','" & item0.SubItems(5).Text & "','" & item0.SubItems(6).Text & "','" & Replace(item0.SubItems(7).Text, "'", "''") & "','0','0')"
                                            .ExecuteNonQuery()
                                        End With
                                    Else
                                        If My.Settings.plat_form = 2 Then
                                            With ClassCon.ORAcommand
                                                .Connection = ClassCon.sqlORA
                                                ' Same fixed-position split of the date and time
                                                ' text as described in the TFT and IFace branch, so
                                                ' it relies on the zero-padded formats added above.
                                                .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values('" & Replace(item0.SubItems(0).Text, "'", "''") & "','" & Replace(item0.SubItems(1).Text, "'", "''") & "','" & item0.SubItems(6).Text.Substring(0, 2) & "','" & item0.SubItems(6).Text.Substring(3, 2) & "','" & item0.SubItems(5).Text.Substring(0, 2) & "','" & item0.SubItems(5).Text.Substring(3, 2) & "','" & item0.SubItems(5).Text.Substring(8, 2) & "','" & Replace(item0.SubItems(2).Text, "'", "''") & "','" & Replace(item0.SubItems(7).Text, "'", "''") & "','','" & Replace(item0.SubItems(8).Text, "'", "''") & "','I','','M')"
                                                .ExecuteNonQuery()
                                            End With
                                        End If
                                    End If
                                End If
                                ' A green region-code cell marks a row whose insert ran without an
                                ' exception.
                                item0.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                If My.Settings.back_report = "back_report" Then
                                    ' Pass the file path and the file name to the StreamWriter constructor.
                                    ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim sw As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                    sw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    ' Close the file 
                                    sw.Close()
                                End If
                                ' A salmon cell marks a failed insert, whether or not the error
                                ' was logged to the file.
                                item0.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    ' Marks the write step as finished once every row of this terminal has been
                    ' tried.
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' An error code of zero is shown as an empty terminal rather than as a
                    ' failure.
                    axCZKEM6.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Else
                        If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Finally
                    ' Same cleanup as the other branch: readers closed first, then the terminal
                    ' re-enabled.
                    ClassCon.CloseReaders()
                axCZKEM6.EnableDevice(iMachineNumber6, True)
                End Try
        End Select
    End Sub
#End Region

End Class
