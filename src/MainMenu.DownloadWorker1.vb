' Downloads the attendance log of the device in the first row of ListDevicesConnection, looks up
' each record's person in one of three database layouts chosen by My.Settings.plat_form, and shows
' every record as a row in lvLogs before inserting that device's rows into the matching punch
' table. The work has two passes: the read loop drains axCZKEM1 one record at a time and runs
' lookup queries on the shared ClassCon commands and readers, and only after it ends does the
' write loop walk lvLogs and insert rows one by one. The lvLogs column positions set during the
' read are the contract the write loop depends on. The string-ID and integer-ID branches repeat
' the same steps and differ mainly in the device call and in how the enrolment number is
' formatted.
Imports System.IO
Imports CloudToolkitN6
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker1_DoWork), sender, e) : Exit Sub
        ' A fresh BackgroundWorker is built here and passed to BackgroundProcessLogicMethod; it is
        ' a separate object from BackgroundWorker1, which raised this event.
        Dim bwAsync As New BackgroundWorker()
        BackgroundProcessLogicMethod(bwAsync)
        ' These are out variables for the device calls, and each log call overwrites them with the
        ' record it returns. sdwEnrollNumber serves the string-ID branch and idwEnrollNumber
        ' serves the integer-ID branch.
        Dim sdwEnrollNumber As String
        Dim idwTMachineNumber As Integer
        Dim idwVerifyMode As Integer
        Dim idwInOutMode As Integer
        Dim idwYear As Integer
        Dim idwMonth As Integer
        Dim idwDay As Integer
        Dim idwHour As Integer
        Dim idwMinute As Integer
        Dim idwSecond As Integer
        Dim idwWorkCode As Integer
        Dim idwErrorCode As Integer
        Dim idwEnrollNumber As Integer
        Dim idwEMachineNumber As Integer
        ' LineIn counts records read from this device in this run, and okWrite counts rows handed
        ' to an insert. Both start at zero, so the labels show only this device's totals even when
        ' lvLogs still holds rows from other devices.
        Dim LineIn As Integer = 0
        Dim okWrite As Integer = 0

        ' These hold the lookup results for the current record. Which ones a layout fills depends
        ' on plat_form, and only layout 2 fills strReg.
        Dim strNom As String = Nothing
        Dim strSexe As String = Nothing
        Dim strMatricule As String = Nothing
        Dim strService As String = Nothing
        Dim strCompById As String = Nothing
        Dim strReg As String = Nothing

        ' dateconvert and CodeJour are used only by the plat_form 0 insert. myexport is opened and
        ' closed once per failed insert when error logging is on.
        Dim dateconvert As DateTime
        Dim CodeJour As Integer
        Dim myexport As StreamWriter

        ' Column 3 of the first device row chooses the download call. "TFT" and "IFace" use
        ' SSR_GetGeneralLogData, which returns the user ID as a string in sdwEnrollNumber. Any other
        ' value uses GetGeneralLogData, which gives an integer ID in idwEnrollNumber. Only the first
        ' row of ListDevicesConnection is used.
        Dim ConnectionType As String = ListDevicesConnection.Items(0).SubItems(3).Text
        If ConnectionType = "TFT" Or ConnectionType = "IFace" Then

            sdwEnrollNumber = ""
            ' Rows this device produced in an earlier download are removed first. They are matched
            ' by the device label in column 7 against column 2 of the device row, and rows from
            ' other devices stay. ToArray takes a snapshot, so removing items does not disturb the
            ' enumeration.
            If (lvLogs.Items.Count = 0) = False Then
                For Each itm As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                        itm.Remove()
                    End If
                Next
            End If

            ' The device is disabled before reading and is re-enabled only in the Finally below.
            ' It therefore stays disabled through both the read loop and the database write loop,
            ' and an exception in either still re-enables it.
            axCZKEM1.EnableDevice(iMachineNumber, False)
            Try

            ' sReadLogData decides between downloading and reporting why nothing could be read;
            ' when it is False, the Else branch asks the device for its last error.
            If sReadLogData Then
                ' Each True return delivers one record in the out variables, and the loop ends
                ' when the call returns False. Every record is looked up and shown before any row
                ' is written to the database.
                While axCZKEM1.SSR_GetGeneralLogData(iMachineNumber, sdwEnrollNumber, idwVerifyMode, idwInOutMode _
                , idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkCode)

                    ' These are cleared for every record because each lookup assigns values only
                    ' on a match. Without this reset, an unknown ID would show the previous
                    ' person's name and company.
                    strNom = Nothing
                    strSexe = Nothing
                    strMatricule = Nothing
                    strService = Nothing
                    strCompById = Nothing
                    strReg = Nothing

                    ' plat_form selects the database layout. Layout 0 uses ClassCon.mycommand on
                    ' sqlcon, and layouts 1 and 2 use ClassCon.ORAcommand on sqlORA with named :p_
                    ' parameters. Any other value runs no lookup.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection() = ClassCon.sqlcon
                            .Parameters.Clear()
                            ' The query uses ? marks, so values bind in the order they are added:
                            ' company code first, then enrolment ID. In single-company mode the
                            ' company code comes from column 7 of the device row. In multi-company
                            ' mode the filter is on enrolment ID alone, and the view's COD_SOC is
                            ' read back as a fifth column.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText() = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                            Else
                                .CommandText() = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ' If several rows match, the loop keeps the last row's values; with no
                        ' match, every field stays Nothing.
                        While ClassCon.SQLread.Read()
                            strNom = ClassCon.SQLread(0).ToString
                            strSexe = ClassCon.SQLread(1).ToString
                            strMatricule = ClassCon.SQLread(2).ToString
                            strService = ClassCon.SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                strCompById = ClassCon.SQLread(4).ToString
                            End If
                        End While
                        ' The reader is closed and the parameters cleared before the next query or
                        ' record reuses the same shared command.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without card correspondence the enrolment number is the matricule
                        ' itself, zero-padded on the left to matricule_length. With a length of 6,
                        ' ID 42 becomes 000042, and an ID already that long or longer is left
                        ' unchanged.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection() = ClassCon.sqlORA
                                ' The name is NOM_PERS and PRN_PERS joined with a space, and the
                                ' service label comes from a correlated subquery on SERVICE by
                                ' company and service code.
                                .CommandText() = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                                .Parameters.AddWithValue("p_mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read()
                                strNom = ClassCon.SQLReadORA(0).ToString
                                strSexe = ClassCon.SQLReadORA(1).ToString
                                strService = ClassCon.SQLReadORA(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            With ClassCon.ORAcommand
                                .Connection() = ClassCon.sqlORA
                                ' When disabled_pers is True, a card counts only if the linked
                                ' PERSONNEL row has ACTIVE = 'O'; otherwise any card match counts.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText() = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText() = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_num_carte", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read()
                                strCompById = ClassCon.SQLReadORA(0).ToString
                                strMatricule = ClassCon.SQLReadORA(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection() = ClassCon.sqlORA
                                .CommandText() = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                ' If the card query found nothing, both values are still Nothing
                                ' and the If operator substitutes empty strings, so the second
                                ' query still runs. Name, sex and service stay Nothing unless a
                                ' row matches.
                                .Parameters.AddWithValue("p_cod_soc", If(strCompById, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read()
                                strNom = ClassCon.SQLReadORA(0).ToString
                                strSexe = ClassCon.SQLReadORA(1).ToString
                                strService = ClassCon.SQLReadORA(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        ' Layout 2 also maps card to person through PERS_CARTE. In this branch the
                        ' card number is bound exactly as read from the device, without padding
                        ' and without a rownum limit, so the last matching row wins.
                        With ClassCon.ORAcommand
                            .Connection() = ClassCon.sqlORA
                            .CommandText() = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_n_carte", sdwEnrollNumber)
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read()
                            strCompById = ClassCon.SQLReadORA(0).ToString
                            strMatricule = ClassCon.SQLReadORA(1).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection() = ClassCon.sqlORA
                            ' This select returns COD_REG as its second column, ahead of SEXE,
                            ' which is why the reads below use a different column order than
                            ' layout 1.
                            .CommandText() = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_cod_soc", If(strCompById, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read()
                            strNom = ClassCon.SQLReadORA(0).ToString
                            strReg = ClassCon.SQLReadORA(1).ToString
                            strSexe = ClassCon.SQLReadORA(2).ToString
                            strService = ClassCon.SQLReadORA(3).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If

                    'Afficher la liste des pointages
                    lvLogs.Items.Add(If(My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1, If(My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0, ListDevicesConnection.Items(0).SubItems(7).Text, strCompById), strCompById))
                    ' Column 0 of the row just added holds the company code. It comes from column
                    ' 7 of the device row for layout 0 in single-company mode, for layout 1
                    ' without correspondence, and for layout 2 in single-company mode without
                    ' correspondence; otherwise it is the looked-up strCompById. The subitems
                    ' added next fix the layout the write loop reads: 1 matricule, 2 enrolment
                    ' number, 3 name, 4 service, 5 date, 6 time, 7 device label, 8 region code.
                    With lvLogs.Items(lvLogs.Items.Count - 1).SubItems
                        If My.Settings.plat_form = 0 Then
                            .Add(strMatricule)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                ' Layout 1 without correspondence shows the padded enrolment
                                ' number as the matricule, the same value its lookup searched for.
                                .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                .Add(strMatricule)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            .Add(strMatricule)
                        End If

                        ' Column 2 keeps the enrolment number exactly as the device returned it,
                        ' unpadded; every insert sends this column as the card or enrolment ID.
                        .Add(sdwEnrollNumber.ToString)
                        .Add(strNom)
                        ' The read counter rises with each record, and the write counter is reset
                        ' to 0 of the new total, so during the read it shows 0/N.
                        LineIn = LineIn + 1 : LblReadCount.Text = LineIn & " ligne(s)"
                        LblWriteCount.Text = "0/" & LineIn & " ligne(s)"

                        .Add(strService)
                        ' The date text is dd/MM followed by the unpadded year, so day 5 and month
                        ' 3 give 05/03/ plus the year. The layout 2 insert cuts this text at fixed
                        ' positions, so the format must keep this shape.
                        .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                        .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                        ' Column 7 copies the device label from column 2 of the device row, and
                        ' every later step finds this device's rows by comparing against it.
                        .Add(ListDevicesConnection.Items(0).SubItems(2).Text)
                        .Add(strReg)
                        ' Sex picks the row icon. Homme or M gives image 0, Femme or F gives image
                        ' 1, and anything else, including Nothing when no person was found, gives
                        ' image 2.
                        If strSexe = "Homme" Or strSexe = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf strSexe = "Femme" Or strSexe = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                End While

                ' Styling runs once, after the whole download. Setting UseItemStyleForSubItems to
                ' False is what lets per-subitem colours and fonts show in a WinForms ListView.
                If (lvLogs.Items.Count = 0) = False Then
                    For Each lwitm As ListViewItem In lvLogs.Items
                        If lwitm.SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                            lwitm.UseItemStyleForSubItems = False
                            ' Column 6 of the device row holds nine digits, three per channel,
                            ' read as red, green and blue, so 255128000 gives 255, 128, 0. Text
                            ' shorter than nine characters, or any channel above 255, makes this
                            ' line throw.
                            lwitm.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(0).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(0).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' In Visual Basic, comparing a string with Nothing also matches an empty
                        ' string, so only rows with a non-empty name are set in bold. This pass
                        ' covers every row, not only this device's rows.
                        If lwitm.SubItems(3).Text <> Nothing Then
                            lwitm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' EnsureVisible scrolls the list to the newest row, so the end of the download is
                ' on screen.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                ' Only the newest row's name is highlighted in blue. Every other row goes back
                ' to white.
                For Each lwitm As ListViewItem In lvLogs.Items
                    lwitm.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 of every row are shaded Gainsboro, which alternates
                ' shading across columns. This runs after the device-colour pass and leaves column
                ' 7's colour in place.
                If (lvLogs.Items.Count = 0) = False Then
                    For Each lwitm As ListViewItem In lvLogs.Items
                        lwitm.UseItemStyleForSubItems = False
                        lwitm.SubItems(0).BackColor = Color.Gainsboro
                        lwitm.SubItems(2).BackColor = Color.Gainsboro
                        lwitm.SubItems(4).BackColor = Color.Gainsboro
                        lwitm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The status pictures move from the read step to the write step: the first is
                ' marked done, and the second shows a waiting animation until the write loop ends.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' In the write pass, only rows whose column 7 matches this device are inserted,
                ' with one statement per row. okWrite rises before each attempt, so the label
                ' counts failed rows too. A failure on one row is caught and logged without
                ' stopping the loop.
                For Each itm As ListViewItem In lvLogs.Items
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                        okWrite = okWrite + 1 : LblWriteCount.Text = okWrite & "/" & LineIn & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' CodeJour joins the year with the day of year padded to three
                                ' digits, and Visual Basic converts that text to an integer, so
                                ' day 45 of year Y gives Y followed by 045. CDate reads column 5
                                ' with the current culture, so the dd/MM text is parsed day-first
                                ' only under a day-first culture.
                                dateconvert = CDate(itm.SubItems(5).Text) : CodeJour = dateconvert.Year & (dateconvert.DayOfYear).ToString.PadLeft(3, "0")
                                With ClassCon.mycommand
                                    .Connection() = ClassCon.sqlcon
                                    ' Rows from this path are inserted with mouchard fixed to 'A',
                                    ' and the ? marks again bind in the order the six values are
                                    ' added.
                                    .CommandText() = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & "values(?,?,?,?,?,?,'A')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection() = ClassCon.sqlORA
                                    ' Layout 1 stores the raw punch with the date and time text as
                                    ' shown, the card number from column 2, and REF and IND both
                                    ' set to '0'.
                                    .CommandText() = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & "values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_num_carte", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", itm.SubItems(7).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                'Table POINTER_IND
                                With ClassCon.ORAcommand
                                    .Connection() = ClassCon.sqlORA
                                    ' Layout 2 stores the date and time split into parts,
                                    ' NAT_POINT and NUM_POINT as empty strings, ETAT_IND as 'I'
                                    ' and TYP_VALID as 'M', plus the region code taken from column
                                    ' 8.
                                    .CommandText() = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & "values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_mat_pers", itm.SubItems(1).Text)
                                    ' These are fixed positions over HH:mm, so 08:30 gives hour 08
                                    ' from positions 0-1 and minute 30 from positions 3-4.
                                    .Parameters.AddWithValue("p_h_point", itm.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", itm.SubItems(6).Text.Substring(3, 2))
                                    ' Over dd/MM/yyyy the day sits at positions 0-1 and the month
                                    ' at 3-4. The year parameter takes positions 8-9, which are
                                    ' only the last two digits of a four-digit year.
                                    .Parameters.AddWithValue("p_days", itm.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", itm.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_years", itm.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", itm.SubItems(8).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            End If
                            ' Column 8 becomes the status cell, turning green on success. Its text
                            ' is cleared only after the insert has already used it as p_cod_reg,
                            ' so the order of these lines matters for layout 2.
                            itm.SubItems(8).BackColor = Color.DarkSeaGreen
                            If (itm.SubItems(8).Text = "") = False Then itm.SubItems(8).Text = ""
                        Catch err As Exception
                            ' Logging happens only when back_report holds exactly back_report.
                            ' Each failure appends one line, made of date, time and message, to
                            ' strPath.log under str_startup_path.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                myexport = New StreamWriter(ClassCon.myExportFile, True)
                                myexport.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & err.Message)
                                myexport.Close()
                            End If
                            ' A failed row is marked salmon and stays in the list; this loop does
                            ' not retry it.
                            itm.SubItems(8).BackColor = Color.Salmon
                            If (itm.SubItems(8).Text = "") = False Then itm.SubItems(8).Text = ""

                        End Try
                    End If
                Next

                ' This is shown once the write loop has passed every row, whether or not each
                ' insert succeeded.
                Pic2B.Image = My.Resources.ok24
            Else
                ' GetLastError distinguishes a failed read from an empty device: a non-zero code
                ' is reported with its number, and zero means there are no records. Both messages
                ' appear only when GetMessageBox is True.
                axCZKEM1.GetLastError(idwErrorCode)
                If (idwErrorCode <> 0) Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ' Only this path re-enables ToolStrip2 and hides PnlLoading here; the download
                ' path leaves them as they are.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ' This runs on success, on the no-data path, and when a query or device call
                ' throws, calling ClassCon.CloseReaders and enabling the device again. With no
                ' Catch around the read loop, such an exception still leaves the method after this
                ' block.
                ClassCon.CloseReaders()
                axCZKEM1.EnableDevice(iMachineNumber, True)
            End Try

        Else

            ' The integer-ID branch starts by removing this device's earlier rows, again over a
            ' snapshot, so the new download replaces rather than duplicates them.
            If (lvLogs.Items.Count = 0) = False Then
                For Each itm As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                        itm.Remove()
                    End If
                Next
            End If

            ' The device is disabled here and re-enabled only by the Finally at the end of this
            ' branch, whichever way the branch ends.
            axCZKEM1.EnableDevice(iMachineNumber, False)
            Try

            ' sReadLogData gates this branch the same way. The loop below differs from the
            ' string-ID loop only in its device call and in how the ID is turned into text.
            If sReadLogData Then
                ' The legacy call fills its arguments by position, not by name.
                While axCZKEM1.GetGeneralLogData(iMachineNumber, idwTMachineNumber, idwEnrollNumber, idwEMachineNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute)

                    ' These are reset per record so that an unmatched ID shows empty cells rather
                    ' than the previous person's data.
                    strNom = Nothing
                    strSexe = Nothing
                    strMatricule = Nothing
                    strService = Nothing
                    strCompById = Nothing
                    strReg = Nothing

                    ' The integer ID is converted to text before binding; layout 0 sends it
                    ' unpadded.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection() = ClassCon.sqlcon
                            .Parameters.Clear()
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText() = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", idwEnrollNumber.ToString)
                            Else
                                .CommandText() = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", idwEnrollNumber.ToString)
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        While ClassCon.SQLread.Read()
                            strNom = ClassCon.SQLread(0).ToString
                            strSexe = ClassCon.SQLread(1).ToString
                            strMatricule = ClassCon.SQLread(2).ToString
                            strService = ClassCon.SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                strCompById = ClassCon.SQLread(4).ToString
                            End If
                        End While
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' Layout 1 pads the integer ID to matricule_length, exactly as the string
                        ' branch pads its text.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection() = ClassCon.sqlORA
                                .CommandText() = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                                .Parameters.AddWithValue("p_mat_pers", idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read()
                                strNom = ClassCon.SQLReadORA(0).ToString
                                strSexe = ClassCon.SQLReadORA(1).ToString
                                strService = ClassCon.SQLReadORA(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            ' This is the same two-step card-to-person lookup, with the padded
                            ' integer ID as the card number and the same ACTIVE filter when
                            ' disabled_pers is True.
                            With ClassCon.ORAcommand
                                .Connection() = ClassCon.sqlORA
                                If My.Settings.disabled_pers = False Then
                                    .CommandText() = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText() = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_num_carte", idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read()
                                strCompById = ClassCon.SQLReadORA(0).ToString
                                strMatricule = ClassCon.SQLReadORA(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection() = ClassCon.sqlORA
                                .CommandText() = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", If(strCompById, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read()
                                strNom = ClassCon.SQLReadORA(0).ToString
                                strSexe = ClassCon.SQLReadORA(1).ToString
                                strService = ClassCon.SQLReadORA(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        ' Unlike the string branch, layout 2 here pads the card number and keeps
                        ' at most one PERS_CARTE row through rownum.
                        With ClassCon.ORAcommand
                            .Connection() = ClassCon.sqlORA
                            .CommandText() = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_n_carte", idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read()
                            strCompById = ClassCon.SQLReadORA(0).ToString
                            strMatricule = ClassCon.SQLReadORA(1).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        ' This is the same PERSONNEL select as the string branch, with COD_REG
                        ' read into strReg for the region column.
                        With ClassCon.ORAcommand
                            .Connection() = ClassCon.sqlORA
                            .CommandText() = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_cod_soc", If(strCompById, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read()
                            strNom = ClassCon.SQLReadORA(0).ToString
                            strReg = ClassCon.SQLReadORA(1).ToString
                            strSexe = ClassCon.SQLReadORA(2).ToString
                            strService = ClassCon.SQLReadORA(3).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If

                    'Afficher la liste des pointages
                    lvLogs.Items.Add(If(My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1, If(My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0, ListDevicesConnection.Items(0).SubItems(7).Text, strCompById), strCompById))
                    ' The column layout is the same as in the string branch, and the company cell
                    ' added just above follows the same rule.
                    With lvLogs.Items(lvLogs.Items.Count - 1).SubItems
                        If My.Settings.plat_form = 0 Then
                            .Add(strMatricule)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                ' The ID is padded as in the lookup, so column 1 matches the
                                ' matricule that was searched for.
                                .Add(idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                .Add(strMatricule)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            .Add(strMatricule)
                        End If
                        ' Column 2 holds the integer ID in plain decimal with no padding, and the
                        ' inserts send it as the card or enrolment ID.
                        .Add(idwEnrollNumber.ToString)
                        .Add(strNom)
                        ' Counters are updated per record, as in the string branch, with the write
                        ' total reset to 0 of N.
                        LineIn = LineIn + 1 : LblReadCount.Text = LineIn & " ligne(s)"
                        LblWriteCount.Text = "0/" & LineIn & " ligne(s)"

                        .Add(strService)
                        ' This builds the same dd/MM/yyyy text that the layout 2 insert later cuts
                        ' by position.
                        .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                        .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                        .Add(ListDevicesConnection.Items(0).SubItems(2).Text)
                        .Add(strReg)
                        If strSexe = "Homme" Or strSexe = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf strSexe = "Femme" Or strSexe = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                End While

                ' Colouring, bold names, scrolling and column shading repeat the string-ID branch
                ' over the whole list once the loop ends.
                If (lvLogs.Items.Count = 0) = False Then
                    For Each lwitm As ListViewItem In lvLogs.Items
                        If lwitm.SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                            lwitm.UseItemStyleForSubItems = False
                            ' This needs the same nine-digit colour text in column 6 of the device
                            ' row, or it throws.
                            lwitm.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(0).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(0).SubItems(6).Text.Substring(6, 3))
                        End If
                        If lwitm.SubItems(3).Text <> Nothing Then
                            lwitm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' The newest row is scrolled into view and is the only one given a sky-blue name
                ' cell.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                For Each lwitm As ListViewItem In lvLogs.Items
                    lwitm.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                If (lvLogs.Items.Count = 0) = False Then
                    For Each lwitm As ListViewItem In lvLogs.Items
                        lwitm.UseItemStyleForSubItems = False
                        lwitm.SubItems(0).BackColor = Color.Gainsboro
                        lwitm.SubItems(2).BackColor = Color.Gainsboro
                        lwitm.SubItems(4).BackColor = Color.Gainsboro
                        lwitm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The first step is marked done, and the second waits while the rows are written.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Only this device's rows are written, one insert each. A failed row is caught,
                ' logged and coloured, and the loop continues.
                For Each itm As ListViewItem In lvLogs.Items
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                        okWrite = okWrite + 1 : LblWriteCount.Text = okWrite & "/" & LineIn & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' CodeJour is computed as in the string branch, as the year
                                ' followed by the three-digit day of year, read back as an
                                ' integer.
                                dateconvert = CDate(itm.SubItems(5).Text) : CodeJour = dateconvert.Year & (dateconvert.DayOfYear).ToString.PadLeft(3, "0")
                                With ClassCon.mycommand
                                    .Connection() = ClassCon.sqlcon
                                    .CommandText() = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & "values(?,?,?,?,?,?,'A')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection() = ClassCon.sqlORA
                                    ' These are the same raw-punch values as the string branch,
                                    ' taken from columns 0, 2, 5, 6 and 7.
                                    .CommandText() = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & "values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_num_carte", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", itm.SubItems(7).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                'Table pointer_ind 
                                With ClassCon.ORAcommand
                                    .Connection() = ClassCon.sqlORA
                                    ' This is the same POINTER_IND insert, with the fixed values
                                    ' 'I' and 'M' and the region code from column 8.
                                    .CommandText() = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & "values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_mat_pers", itm.SubItems(1).Text)
                                    .Parameters.AddWithValue("p_h_point", itm.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", itm.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_days", itm.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", itm.SubItems(5).Text.Substring(3, 2))
                                    ' Positions 8-9 of dd/MM/yyyy give the two-digit year.
                                    .Parameters.AddWithValue("p_years", itm.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", itm.SubItems(8).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            End If
                            ' The status cell is coloured and cleared only after the insert has
                            ' read column 8.
                            itm.SubItems(8).BackColor = Color.DarkSeaGreen
                            If (itm.SubItems(8).Text = "") = False Then itm.SubItems(8).Text = ""
                        Catch errGL As Exception
                            ' The failure is appended to strPath.log only when back_report holds
                            ' exactly back_report.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                myexport = New StreamWriter(ClassCon.myExportFile, True)
                                myexport.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & errGL.Message)
                                myexport.Close()
                            End If
                            itm.SubItems(8).BackColor = Color.Salmon
                            If (itm.SubItems(8).Text = "") = False Then itm.SubItems(8).Text = ""

                        End Try
                    End If
                Next
                ' This marks the write step done after every row of this device was attempted.
                Pic2B.Image = My.Resources.ok24
            Else
                ' A non-zero code means the read failed, and zero means the device has no records.
                ' Either message depends on GetMessageBox.
                axCZKEM1.GetLastError(idwErrorCode)
                If (idwErrorCode <> 0) Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ' CloseReaders is called and the device re-enabled whether the branch ended
                ' normally or by an exception.
                ClassCon.CloseReaders()
                axCZKEM1.EnableDevice(iMachineNumber, True)
            End Try
        End If

    End Sub

End Class
