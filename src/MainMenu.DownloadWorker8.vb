' Runs BackgroundWorker8's DoWork on the form's thread to pull every stored punch from the device
' behind axCZKEM8 and row index 7 of ListDevicesConnection, list the punches in lvLogs and write
' each one to a database. The device type in that row picks one of two near-identical branches,
' which differ mainly in the device call used and in whether the enroll number arrives as a String
' or an Integer. Inside a branch the steps run in order: remove this device's old rows, disable
' the device, read records one by one while looking up each person in the store chosen by
' My.Settings.plat_form, style the list, then insert each of this device's rows and color its
' status cell. Every query reuses the shared ClassCon command and reader objects, so each reader
' is closed and its parameters cleared before the next query. The Finally block closes the readers
' and re-enables the device.
Imports System.IO
Imports System.ComponentModel

Partial Public Class MainMenu
    Inherits Form

#Region " Traitement Des Données En Arrière-plan "

    ''' <summary>
    ''' Handles DoWork of BackgroundWorker8. When entered on the worker thread, the InvokeRequired
    ''' line calls this same handler through the form's Invoke with the original sender and e, then
    ''' exits. The body below therefore runs once, on the form's thread, while the worker thread
    ''' waits for Invoke to return.
    ''' </summary>
    Private Sub BackgroundWorker8_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker8.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker8_DoWork), sender, e) : Exit Sub

        ' A new, separate BackgroundWorker is built here and passed to
        ' BackgroundProcessLogicMethod before any device access. BackgroundWorker8 itself is not
        ' the worker handed over.
        Dim bwr As BackgroundWorker = New BackgroundWorker
        BackgroundProcessLogicMethod(bwr)

        ' ReadCount counts the records pulled from the device in this run. icount counts this
        ' device's rows attempted in the write loop, failures included. idvErrorCode is filled by
        ' GetLastError only when reading is skipped. All three start at zero.
        Dim idvErrorCode, icount, ReadCount As Integer

        ReadCount = 0

        ' The unprefixed date, mode and enroll variables receive SSR_GetGeneralLogData's output in
        ' the TFT/IFace branch, and the NU-prefixed ones receive GetGeneralLogData's output in the
        ' other branch. Each successful call overwrites them with the next record.
        Dim idwVerifyMode, idwInOutMode As Integer, NUdwTMachineNumber, NUdwEMachineNumber, NUidwVerifyMode, NUidwInOutMode As Integer
        Dim idwYear As Integer, idwMonth As Integer, idwDay As Integer, idwHour As Integer, idwMinute As Integer
        Dim idwSecond, idwWorkcode As Integer

        Dim NUidwYear As Integer, NUidwMonth As Integer, NUidwDay As Integer, NUidwHour As Integer, NUidwMinute As Integer

        Dim sdwEnrollNumber As String, NUsdwEnrollNumber As Integer

        ' Row index 7 of ListDevicesConnection describes this device throughout the method.
        ' Sub-item 2 is the label stamped into column 7 of each log row, sub-item 3 the type
        ' tested here, sub-item 6 a nine-digit color text and sub-item 7 the company code. "TFT"
        ' and "IFace" use the string-enroll call; every other type falls to Case Else.
        Select Case ListDevicesConnection.Items(7).SubItems(3).Text
            Case "TFT", "IFace"
                '================================================================================================================================================
                '========================================================= BLOCK SI TFT OU IFACE ================================================================
                '================================================================================================================================================
                sdwEnrollNumber = ""
                ' ls also serves as the loop variable of every For Each in this branch, so the
                ' item created here is replaced on the first iteration.
                Dim ls As New ListViewItem("Items", 0)
                '   Seach the Export Datagridview items for the value by the machine that is selected
                '   If the value is found then that specific row or item is removed prior to adding the items
                '    into this gridview again.
                If lvLogs.Items.Count <> 0 Then
                    ' Rows already listed for this device are removed first, so a repeated
                    ' download replaces them instead of adding duplicates. Iterating over a
                    ' ToArray snapshot keeps Remove from changing the collection being enumerated.
                    ' Rows of other devices stay in the list.
                    For Each ls In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If ls.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                            ls.Remove()
                        End If
                    Next
                End If
                '   Disables the device to prevent the admission confirmation during the process.
                axCZKEM8.EnableDevice(iMachineNumber8, False)
                ' This Try has only a Finally. An exception from a query, the color conversion or
                ' the device call still closes the shared readers and re-enables the device, and
                ' then propagates out of the handler.
                Try
                ' When sReadLogData is False, no record is read. The Else branch reports either
                ' GetLastError's code or a no-data message instead.
                If sReadLogData = True Then
                    ' Each True return fills the ByRef variables with the next stored record, and
                    ' the loop stops at the first False. An empty log therefore adds no rows, but
                    ' control still reaches the styling and write stages, which find nothing of
                    ' this device to write.
                    Do While axCZKEM8.SSR_GetGeneralLogData(iMachineNumber8, sdwEnrollNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode)
                        ' Locals declared inside a VB loop body keep their value from the previous
                        ' pass unless reassigned. These explicit Nothing assignments stop a punch
                        ' with no database match from showing the previous person's name, sex,
                        ' service or codes.
                        Dim CodReg As String
                        Dim Cod_soc, Nom_Pers, Sexe, MatPers, Service_Pers As String
                        Nom_Pers = Nothing
                        Sexe = Nothing
                        MatPers = Nothing
                        Service_Pers = Nothing
                        Cod_soc = Nothing
                        CodReg = Nothing

                        ' plat_form selects the lookup: 0 queries V_PERS through
                        ' ClassCon.mycommand on sqlcon, while 1 and 2 query PERSONNEL through
                        ' ClassCon.ORAcommand on sqlORA. Any other value performs no lookup and
                        ' leaves every person field Nothing.
                        If My.Settings.plat_form = 0 Then
                            '“ return records read
                            With ClassCon.mycommand
                                ' With "?" placeholders the values bind by position, not by the
                                ' names passed to AddWithValue. The parameters must therefore be
                                ' added in the same order as the placeholders appear in the text.
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                ' In single-company mode the person is searched within the company
                                ' on the device row. In multi-company mode only the enroll id is
                                ' matched, and the company code comes back as a fifth column.
                                If My.Settings.multi_cmp_mode = False Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(7).SubItems(7).Text)
                                    .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                    .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                                End If
                            End With
                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                            ' When several rows match, each pass overwrites the fields, so the
                            ' last row returned wins; with no row the fields stay Nothing.
                            While ClassCon.SQLread.Read
                                Nom_Pers = ClassCon.SQLread.Item(0).ToString
                                Sexe = ClassCon.SQLread.Item(1).ToString
                                MatPers = ClassCon.SQLread.Item(2).ToString
                                Service_Pers = ClassCon.SQLread.Item(3).ToString
                                If My.Settings.multi_cmp_mode = True Then Cod_soc = ClassCon.SQLread.Item(4).ToString
                            End While
                            ' Closing the shared reader and clearing the parameters lets
                            ' ClassCon.mycommand be reused for the next record's query.
                            ClassCon.SQLread.Close()
                            ClassCon.mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            ' Without card mapping, the enroll number itself serves as the
                            ' matricule, left-padded with zeros to matricule_length. For example,
                            ' enroll "42" with a length of 6 becomes "000042"; a text already that
                            ' long passes unchanged.
                            If My.Settings.corresp_mat_pers = False Then
                                '“ return records read
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    ' NOM_PERS and PRN_PERS are joined with a space into one name
                                    ' column. The service label comes from a subquery on SERVICE
                                    ' matched by company and service code.
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(7).SubItems(7).Text)
                                    .Parameters.AddWithValue("p_mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                                While ClassCon.SQLReadORA.Read
                                    Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                    Sexe = ClassCon.SQLReadORA.Item(1).ToString
                                    Service_Pers = ClassCon.SQLReadORA.Item(2).ToString
                                End While
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()

                            Else

                                ' With card mapping, two queries run in sequence. The padded
                                ' enroll number is first looked up as a card number in
                                ' point_personnel to get the company and matricule, and those two
                                ' values then fetch the person from PERSONNEL.
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    'Prendre Code Soc Et Mat Pers Si Le Device Veut cochez le controle Actif
                                    If My.Settings.disabled_pers = False Then
                                        ' rownum=1 keeps at most one card row, so a card listed
                                        ' more than once still yields a single company and
                                        ' matricule.
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else
                                        ' When disabled_pers is True, the card row is kept only if
                                        ' the matching PERSONNEL row has ACTIVE = 'O'. A card
                                        ' belonging to an inactive person therefore yields no
                                        ' company or matricule for the second query.
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.AddWithValue("p_num_carte", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                                While ClassCon.SQLReadORA.Read
                                    Cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                                    MatPers = ClassCon.SQLReadORA.Item(1).ToString
                                End While
                                ClassCon.SQLReadORA.Close()
                                '“ return records read
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.Clear()
                                    ' If(Cod_soc, "") binds an empty string in place of Nothing
                                    ' when the card lookup returned no row.
                                    .Parameters.AddWithValue("p_cod_soc", If(Cod_soc, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(MatPers, ""))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                                While ClassCon.SQLReadORA.Read
                                    Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                    Sexe = ClassCon.SQLReadORA.Item(1).ToString
                                    Service_Pers = ClassCon.SQLReadORA.Item(2).ToString
                                End While
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            '“ return records read
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' plat_form 2 maps cards through PERS_CARTE. In this branch the
                                ' raw enroll string is bound without padding or a row limit, so
                                ' when several card rows match, the last one read wins.
                                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_n_carte", If(sdwEnrollNumber, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                Cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                                MatPers = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            '“ return records read
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' Besides name, sex and service, this query returns COD_REG. That
                                ' value is kept on the list row's Tag and later written to
                                ' POINTER_IND.
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", If(Cod_soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(MatPers, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                CodReg = ClassCon.SQLReadORA.Item(1).ToString
                                Sexe = ClassCon.SQLReadORA.Item(2).ToString
                                Service_Pers = ClassCon.SQLReadORA.Item(3).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                        End If

                        ' Each log row is laid out by index: company code as item text (0), then
                        ' matricule (1), enroll number (2), name (3), service (4), date dd/MM/yyyy
                        ' (5), time HH:mm (6), device label (7) and an empty status cell (8). The
                        ' styling and the write loop read these positions directly.
                        With lvLogs
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                    ' The company column comes from the device row only in
                                    ' single-company mode (or plat_form 1) without card mapping (plat_form 0 maps no cards). Otherwise it is
                                    ' the looked-up code, which stays Nothing when the punch
                                    ' matched no one.
                                    .Items.Add(ListDevicesConnection.Items(7).SubItems(7).Text)
                                Else
                                    .Items.Add(Cod_soc)
                                End If
                            Else
                                .Items.Add(Cod_soc)
                            End If

                            ' Column 1 depends on plat_form. It holds the looked-up matricule for
                            ' 0 and 2. For 1 it holds the zero-padded enroll number without card
                            ' mapping, or the matricule from point_personnel with it.
                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(MatPers)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If My.Settings.corresp_mat_pers = False Then
                                        .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(MatPers)
                                    End If
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(MatPers)
                                End If

                                ' The enroll number is stored unpadded here, so column 2 can
                                ' differ from the padded text in column 1 when plat_form is 1.
                                .Add(sdwEnrollNumber.ToString)
                                .Add(Nom_Pers)
                                ' ReadCount rises once per record, and the write label is reset to
                                ' "0/ReadCount" each time. When reading ends, the label shows zero
                                ' written out of the total read.
                                ReadCount = ReadCount + 1
                                LblReadCount.Text = ReadCount & " ligne(s)"

                                LblWriteCount.Text = "0/" & ReadCount & " ligne(s)"
                                .Add(Service_Pers)
                                ' ToString("00") pads single digits, so day 7 and month 3 give
                                ' "07/03/" followed by the full year. The time becomes "HH:mm"
                                ' without seconds, and the plat_form 2 insert slices both texts at
                                ' fixed positions.
                                .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                                .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                                ' The removal, coloring and write loops compare this label to pick
                                ' out this device's rows.
                                .Add(ListDevicesConnection.Items(7).SubItems(2).Text)
                                .Add("")
                            End With
                            ' Tag carries COD_REG from the plat_form 2 lookup and stays Nothing on
                            ' the other platforms.
                            .Items(.Items.Count - 1).Tag = CodReg
                            ' The row gets image 0 for "Homme" or "M", image 1 for "Femme" or "F",
                            ' and image 2 for anything else, including Nothing when the punch
                            ' matched no person.
                            If Sexe = "Homme" Or Sexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf Sexe = "Femme" Or Sexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    Loop
                    ' After reading, this device's label cells take the device's own color, and
                    ' every non-empty name cell is set in bold.
                    If lvLogs.Items.Count <> 0 Then
                        For Each ls In lvLogs.Items
                            If ls.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                                ls.UseItemStyleForSubItems = False
                                ' The color text is cut into three three-character pieces,
                                ' converted to integers for red, green and blue; "255128000" gives
                                ' 255, 128 and 0. Text shorter than nine characters, or a piece
                                ' above 255, throws and leaves through the Finally.
                                ls.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(7).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(7).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(7).SubItems(6).Text.Substring(6, 3))
                            End If
                            'Coloriage des colonnes commune
                            If ls.SubItems(3).Text <> Nothing Then
                                ' In VB, comparing a String with Nothing using <> treats Nothing
                                ' as an empty string, so only non-empty names get the bold font.
                                ls.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                            End If
                        Next
                    End If
                    If lvLogs.Items.Count <> 0 Then
                    ' EnsureVisible scrolls the list so that the last added row is on screen.
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    ' Only the newest row's name cell stays sky blue; the others are reset to
                    ' white.
                    For Each ls In lvLogs.Items
                        ls.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If
                    ' Sub-item colors show only when UseItemStyleForSubItems is False, so it is
                    ' cleared on every row before columns 0, 2, 4 and 6 are shaded gray. This pass
                    ' covers all rows, including those of other devices.
                    If lvLogs.Items.Count <> 0 Then
                        For Each ls In lvLogs.Items
                            ls.UseItemStyleForSubItems = False
                            ls.SubItems(0).BackColor = Color.Gainsboro
                            ls.SubItems(2).BackColor = Color.Gainsboro
                            ls.SubItems(4).BackColor = Color.Gainsboro
                            ls.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If

                    ' The first stage is marked done and the second stage shown as waiting while
                    ' rows are written. Pic2B switches to ok24 once the write loop finishes.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing

                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24

                    ' Only this device's rows are written, and each row has its own Try, so a
                    ' failed insert marks that row and the loop moves on. icount rises before the
                    ' attempt, so the label counts failed rows too.
                    For Each ls In lvLogs.Items
                        If ls.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                            icount = icount + 1
                            LblWriteCount.Text = icount & "/" & ReadCount & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    Dim Annee As String, CodeJour As Integer
                                    Dim dtLog As Date
                                    ' The date text is converted with the current culture. The
                                    ' dd/MM/yyyy text gives the right day of year only under a
                                    ' day-first culture, and text it cannot parse throws into this
                                    ' row's Catch.
                                    dtLog = CType(ls.SubItems(5).Text, Date)
                                    Annee = dtLog.Year
                                    ' CodeJour joins the year with the day of year padded to three
                                    ' digits. Day 7 of a year gives the year followed by "007",
                                    ' read back as one integer.
                                    CodeJour = CInt(Annee & dtLog.DayOfYear.ToString.PadLeft(3, "0"))

                                    With ClassCon.mycommand
                                        '“ insert the records to the MS access table
                                        .Connection = ClassCon.sqlcon
                                        ' The mouchard column is always 'A' for rows written here.
                                        ' Date and time are sent as the same text shown in the
                                        ' list.
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("@cod_soc", ls.SubItems(0).Text)
                                        .Parameters.AddWithValue("@enroll_id", ls.SubItems(2).Text)
                                        .Parameters.AddWithValue("@jour", ls.SubItems(5).Text)
                                        .Parameters.AddWithValue("@heure", ls.SubItems(6).Text)
                                        .Parameters.AddWithValue("@num_point", ls.SubItems(7).Text)
                                        .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    End With
                                    ' Each row is inserted by its own ExecuteNonQuery. A later
                                    ' failure does not stop the rows already inserted before it.
                                    ClassCon.mycommand.ExecuteNonQuery()
                                    ClassCon.mycommand.Parameters.Clear()

                                ElseIf My.Settings.plat_form = 1 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        ' POINT_BRUT receives the unpadded enroll number from
                                        ' column 2 as NUM_CARTE, with REF and IND fixed at '0'.
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("p_cod_soc", ls.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_num_carte", ls.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_jour", ls.SubItems(5).Text)
                                        .Parameters.AddWithValue("p_heure", ls.SubItems(6).Text)
                                        .Parameters.AddWithValue("p_num_point", ls.SubItems(7).Text)
                                    End With
                                    ClassCon.ORAcommand.ExecuteNonQuery()
                                    ClassCon.ORAcommand.Parameters.Clear()
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        ' POINTER_IND stores the punch split into hour, minute,
                                        ' day, month and year. NAT_POINT and NUM_POINT are empty,
                                        ' ETAT_IND is fixed at 'I' and TYP_VALID at 'M'.
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("p_cod_soc", ls.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_mat_pers", ls.SubItems(1).Text)
                                        ' The offsets rely on the formats built above. A time of
                                        ' "08:15" gives hour "08" and minute "15", and in the
                                        ' dd/MM/yyyy date, offsets 0 and 3 give day and month.
                                        .Parameters.AddWithValue("p_h_point", ls.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_min_point", ls.SubItems(6).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("p_days", ls.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_months", ls.SubItems(5).Text.Substring(3, 2))
                                        ' Offset 8 of "dd/MM/yyyy" is the third digit of a
                                        ' four-digit year, so YEARS receives only the last two
                                        ' digits.
                                        .Parameters.AddWithValue("p_years", ls.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("p_n_carte", ls.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_num_pointeuse", ls.SubItems(7).Text)
                                        ' If supplies an empty string when the row's Tag holds no
                                        ' COD_REG.
                                        .Parameters.AddWithValue("p_cod_reg", If(CStr(ls.Tag), ""))
                                    End With
                                    ClassCon.ORAcommand.ExecuteNonQuery()
                                    ClassCon.ORAcommand.Parameters.Clear()

                                End If
                                ' Column 8 turns DarkSeaGreen after a successful insert and Salmon
                                ' after any exception raised for this row.
                                ls.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' Error lines are appended, not overwritten, and only when the
                                ' back_report setting holds the text "back_report". The file is
                                ' strPath with a .log extension under str_startup_path, and each
                                ' line carries the long date, short time and exception message.
                                If My.Settings.back_report = "back_report" Then
                                    ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim sw As StreamWriter = New StreamWriter(ClassCon.myExportFile, True)
                                    sw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    sw.Close()
                                End If
                                ls.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' This branch runs only when sReadLogData is False. A nonzero code from
                    ' GetLastError is shown as a read failure and zero as an empty device, each
                    ' only when GetMessageBox is True; the toolbar is then re-enabled and the
                    ' loading panel hidden.
                    axCZKEM8.GetLastError(idvErrorCode)
                    'ON AFFICHE LA MESSAGE SI LA CONNEXION EST ETABLIE
                    If idvErrorCode <> 0 Then

                        If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idvErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Else
                        If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()

                End If
                Finally
                ' Runs on success and on exception alike. It closes the shared readers so later
                ' commands can run, and lets the device, disabled before reading, accept punches
                ' again.
                ClassCon.CloseReaders()
                axCZKEM8.EnableDevice(iMachineNumber8, True)
                End Try
            ' Follows the same flow as the TFT/IFace branch, but GetGeneralLogData returns the
            ' enroll number as an Integer and also reports machine numbers, with no seconds or
            ' work code. The same settings choose the lookups, columns and inserts.
            Case Else
                '================================================================================================================================================
                '======================================================== BLOCK SI AUTRES DEVICES ===============================================================
                '================================================================================================================================================
                Dim NUls As New ListViewItem("Items", 0)
                '   Seach the Export Datagridview items for the value by the machine that is selected
                '   If the value is found then that specific row or item is removed prior to adding the items
                '    into this gridview again.
                If lvLogs.Items.Count <> 0 Then
                    ' As in the first branch, this device's previous rows are removed through a
                    ' snapshot array before reading, so a repeated download does not duplicate
                    ' them.
                    For Each NUls In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If NUls.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                            NUls.Remove()
                        End If
                    Next
                End If

                '   Disables the device to prevent the admission confirmation during the process.
                axCZKEM8.EnableDevice(iMachineNumber8, False)
                ' The Finally below closes the readers and re-enables the device even when a
                ' lookup, the color conversion or the device call throws.
                Try
                If sReadLogData = True Then
                    ' Loops until GetGeneralLogData returns False. Each call overwrites the
                    ' NU-prefixed variables with the next record.
                    Do While axCZKEM8.GetGeneralLogData(iMachineNumber8, NUdwTMachineNumber, NUsdwEnrollNumber, NUdwEMachineNumber, _
                        NUidwVerifyMode, NUidwInOutMode, NUidwYear, NUidwMonth, NUidwDay, NUidwHour, NUidwMinute)
                        ' These loop-body locals are reset for the same reason as in the first
                        ' branch: otherwise they would carry the previous record's person into an
                        ' unmatched punch.
                        Dim NUCodReg As String
                        Dim Cod_soc, Nom_Pers, Sexe, MatPers, Service_Pers As String
                        Nom_Pers = Nothing
                        Sexe = Nothing
                        MatPers = Nothing
                        Service_Pers = Nothing
                        Cod_soc = Nothing
                        NUCodReg = Nothing

                        If My.Settings.plat_form = 0 Then
                            '“ return records read
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                If My.Settings.multi_cmp_mode = False Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(7).SubItems(7).Text)
                                    ' The Integer enroll number is converted to its decimal text
                                    ' for the enroll_id parameter.
                                    .Parameters.AddWithValue("@enroll_id", NUsdwEnrollNumber.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                    .Parameters.AddWithValue("@enroll_id", NUsdwEnrollNumber.ToString)
                                End If
                            End With
                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                            While ClassCon.SQLread.Read
                                Nom_Pers = ClassCon.SQLread.Item(0).ToString
                                Sexe = ClassCon.SQLread.Item(1).ToString
                                MatPers = ClassCon.SQLread.Item(2).ToString
                                Service_Pers = ClassCon.SQLread.Item(3).ToString
                                If My.Settings.multi_cmp_mode = True Then Cod_soc = ClassCon.SQLread.Item(4).ToString
                            End While
                            ClassCon.SQLread.Close()
                            ClassCon.mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                '“ return records read
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(7).SubItems(7).Text)
                                    ' Padding works on the decimal text of the Integer, so enroll
                                    ' 7 with a matricule_length of 4 is sent as "0007".
                                    .Parameters.AddWithValue("p_mat_pers", NUsdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                                While ClassCon.SQLReadORA.Read
                                    Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                    Sexe = ClassCon.SQLReadORA.Item(1).ToString
                                    Service_Pers = ClassCon.SQLReadORA.Item(2).ToString
                                End While
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()

                            Else

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    'Prendre Code Soc Et Mat Pers Si Le Device Veut cochez le controle Actif
                                    If My.Settings.disabled_pers = False Then
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else
                                        ' Same active-person filter as in the first branch. With
                                        ' disabled_pers True, a card whose PERSONNEL row is not
                                        ' ACTIVE = 'O' returns no company or matricule.
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.AddWithValue("p_num_carte", NUsdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                                While ClassCon.SQLReadORA.Read
                                    Cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                                    MatPers = ClassCon.SQLReadORA.Item(1).ToString
                                End While
                                ClassCon.SQLReadORA.Close()
                                '“ return records read
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", If(Cod_soc, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(MatPers, ""))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                                While ClassCon.SQLReadORA.Read
                                    Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                    Sexe = ClassCon.SQLReadORA.Item(1).ToString
                                    Service_Pers = ClassCon.SQLReadORA.Item(2).ToString
                                End While
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            '“ return records read
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' In this branch the PERS_CARTE lookup binds the zero-padded
                                ' enroll text and keeps at most one row through rownum=1.
                                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_n_carte", NUsdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                Cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                                MatPers = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            '“ return records read
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' The COD_REG read here goes to NUCodReg and then to the row's
                                ' Tag, for the POINTER_IND insert.
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", If(Cod_soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(MatPers, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                NUCodReg = ClassCon.SQLReadORA.Item(1).ToString
                                Sexe = ClassCon.SQLReadORA.Item(2).ToString
                                Service_Pers = ClassCon.SQLReadORA.Item(3).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                        End If

                        With lvLogs
                            ' The company column follows the same rule as the first branch: the
                            ' device row's code unless the code comes from a lookup.
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                    .Items.Add(ListDevicesConnection.Items(7).SubItems(7).Text)
                                Else
                                    .Items.Add(Cod_soc)
                                End If
                            Else
                                .Items.Add(Cod_soc)
                            End If

                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(MatPers)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If My.Settings.corresp_mat_pers = False Then
                                        ' Without card mapping, column 1 holds the padded enroll
                                        ' text, while column 2 below gets the plain Integer text.
                                        .Add(NUsdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(MatPers)
                                    End If
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(MatPers)
                                End If

                                .Add(NUsdwEnrollNumber.ToString)
                                .Add(Nom_Pers)
                                ReadCount = ReadCount + 1
                                LblReadCount.Text = ReadCount & " ligne(s)"

                                LblWriteCount.Text = "0/" & ReadCount & " ligne(s)"
                                .Add(Service_Pers)
                                ' Day and month are padded to two digits, so the date and time
                                ' texts match the fixed offsets read by the plat_form 2 insert.
                                .Add(NUidwDay.ToString("00") & "/" & NUidwMonth.ToString("00") & "/" & NUidwYear.ToString)
                                .Add(NUidwHour.ToString("00") & ":" & NUidwMinute.ToString("00"))
                                .Add(ListDevicesConnection.Items(7).SubItems(2).Text)
                                .Add("")
                            End With
                            ' Tag holds NUCodReg, which only the plat_form 2 lookup fills.
                            .Items(.Items.Count - 1).Tag = NUCodReg
                            If Sexe = "Homme" Or Sexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf Sexe = "Femme" Or Sexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    Loop

                    If lvLogs.Items.Count <> 0 Then
                        For Each NUls In lvLogs.Items
                            If NUls.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                                NUls.UseItemStyleForSubItems = False
                                ' The same nine-character color text is cut into red, green and
                                ' blue; "000128255" gives 0, 128 and 255.
                                NUls.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(7).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(7).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(7).SubItems(6).Text.Substring(6, 3))
                            End If
                            'Coloriage des colonnes commune
                            If NUls.SubItems(3).Text <> Nothing Then
                                NUls.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                            End If
                        Next
                    End If
                    If lvLogs.Items.Count <> 0 Then
                    ' The newest row is scrolled into view and is the only one that keeps a
                    ' sky-blue name cell. Every other row's name cell is set back to white first.
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each NUls In lvLogs.Items
                        NUls.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If
                    If lvLogs.Items.Count <> 0 Then
                        For Each NUls In lvLogs.Items
                            ' Clearing UseItemStyleForSubItems lets the gray shading of columns 0,
                            ' 2, 4 and 6 show on every row.
                            NUls.UseItemStyleForSubItems = False
                            NUls.SubItems(0).BackColor = Color.Gainsboro
                            NUls.SubItems(2).BackColor = Color.Gainsboro
                            NUls.SubItems(4).BackColor = Color.Gainsboro
                            NUls.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If

                    ' The stage images work as in the first branch: the first stage is marked done
                    ' and the second shown as waiting until the write loop ends.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing

                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24

                    For Each NUls In lvLogs.Items
                        ' Only rows carrying this device's label are written. A row that fails is
                        ' marked and skipped, and icount still counts it.
                        If NUls.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                            icount = icount + 1
                            LblWriteCount.Text = icount & "/" & ReadCount & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    Dim NUAnnee As String, NUCodeJour As Integer
                                    Dim NUdtLog As Date
                                    NUdtLog = CType(NUls.SubItems(5).Text, Date)
                                    NUAnnee = NUdtLog.Year
                                    ' Same day code as in the first branch: the year text joined
                                    ' with the day of year padded to three digits, so day 45 gives
                                    ' the year followed by "045".
                                    NUCodeJour = CInt(NUAnnee & NUdtLog.DayOfYear.ToString.PadLeft(3, "0"))

                                    With ClassCon.mycommand
                                        '“ insert the records to the MS access table
                                        .Connection = ClassCon.sqlcon
                                        ' The values bind by position again, so the six values
                                        ' must stay in placeholder order. mouchard is fixed at
                                        ' 'A'.
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("@cod_soc", NUls.SubItems(0).Text)
                                        .Parameters.AddWithValue("@enroll_id", NUls.SubItems(2).Text)
                                        .Parameters.AddWithValue("@jour", NUls.SubItems(5).Text)
                                        .Parameters.AddWithValue("@heure", NUls.SubItems(6).Text)
                                        .Parameters.AddWithValue("@num_point", NUls.SubItems(7).Text)
                                        .Parameters.AddWithValue("@cod_jour", CStr(NUCodeJour))
                                    End With
                                    ClassCon.mycommand.ExecuteNonQuery()
                                    ClassCon.mycommand.Parameters.Clear()

                                ElseIf My.Settings.plat_form = 1 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        ' Writes the same POINT_BRUT row as the first branch:
                                        ' column 2 as NUM_CARTE, with REF and IND fixed at '0'.
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("p_cod_soc", NUls.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_num_carte", NUls.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_jour", NUls.SubItems(5).Text)
                                        .Parameters.AddWithValue("p_heure", NUls.SubItems(6).Text)
                                        .Parameters.AddWithValue("p_num_point", NUls.SubItems(7).Text)
                                    End With
                                    ClassCon.ORAcommand.ExecuteNonQuery()
                                    ClassCon.ORAcommand.Parameters.Clear()
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("p_cod_soc", NUls.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_mat_pers", NUls.SubItems(1).Text)
                                        .Parameters.AddWithValue("p_h_point", NUls.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_min_point", NUls.SubItems(6).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("p_days", NUls.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_months", NUls.SubItems(5).Text.Substring(3, 2))
                                        ' As in the first branch, only the last two digits of a
                                        ' four-digit year reach YEARS.
                                        .Parameters.AddWithValue("p_years", NUls.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("p_n_carte", NUls.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_num_pointeuse", NUls.SubItems(7).Text)
                                        ' If gives an empty COD_REG when the row's Tag is empty.
                                        .Parameters.AddWithValue("p_cod_reg", If(CStr(NUls.Tag), ""))
                                    End With
                                    ClassCon.ORAcommand.ExecuteNonQuery()
                                    ClassCon.ORAcommand.Parameters.Clear()

                                End If
                                NUls.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' Uses the same append-only error log as the first branch, written
                                ' only when back_report holds "back_report".
                                If My.Settings.back_report = "back_report" Then
                                    ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim sw As StreamWriter = New StreamWriter(ClassCon.myExportFile, True)
                                    sw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    sw.Close()
                                End If
                                NUls.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    ' Set only after every row of this device has been attempted.
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' Reached when sReadLogData is False. GetLastError decides between the failure
                    ' message with its code and the no-data message.
                    axCZKEM8.GetLastError(idvErrorCode)
                    'ON AFFICHE LA MESSAGE SI LA CONNEXION EST ETABLIE
                    If idvErrorCode <> 0 Then

                        If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idvErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Else
                        If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                    ' On this path the toolbar is restored and the loading panel hidden.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Finally
                ' Closes the shared readers and re-enables the device whether the branch finished
                ' or threw.
                ClassCon.CloseReaders()
                axCZKEM8.EnableDevice(iMachineNumber8, True)
                End Try
        End Select
    End Sub

#End Region


End Class
