' Downloads the attendance punches of the clock described by row 15 of ListDevicesConnection into
' lvLogs, looks each badge up in one of three personnel databases chosen by My.Settings.plat_form,
' then inserts every listed punch of that clock into the punch table of the same database. The
' DoWork handler re-enters itself on the form's thread and picks a string-badge or an
' integer-badge device call from the row's type column. Both branches then run the same clear,
' read, look up, display, colour and write sequence. Every query shares ClassCon's command, reader
' and connection objects, clearing parameters after each use, and OracleValue16 turns empty text
' into a database NULL.
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles BackgroundWorker16.DoWork, but the Invoke below is synchronous, so the whole body
    ''' runs on the form's thread and holds its message loop until the last insert finishes; e is
    ''' only passed through and no result is set on it.
    ''' </summary>
    Private Sub BackgroundWorker16_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker16.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker16_DoWork), sender, e) : Exit Sub
        ' BW3 is a fresh BackgroundWorker created only to be handed to
        ' BackgroundProcessLogicMethod; nothing later in this method reads it again.
        Dim BW3 As New BackgroundWorker

        BackgroundProcessLogicMethod(BW3)

        ' CountWrite starts at 0 and rises once per row handed to the write loop; IReadcount rises
        ' once per punch read, and the two make up the "written/read" text of LblWriteCount.
        Dim CountWrite As Integer

        ' Filled by GetLastError only on the path where sReadLogData is False.
        Dim iErrNo16 As Integer
        Dim IReadcount As Integer = 0

        '///Variables des machines biométriques
        Dim iday16_Log As Integer
        ' ByRef outputs of SSR_GetGeneralLogData in the string-badge branch; each loop pass
        ' overwrites them with the next punch, and only day, month, year, hour and minute reach
        ' the list.
        Dim imonth16_Log As Integer
        Dim iyear16_Log As Integer
        Dim ihour16_Log As Integer
        Dim iminute16_Log As Integer
        Dim isecond16_Log As Integer
        Dim iverifymode16_Log As Integer
        Dim istatus16_Log As Integer
        Dim iworkcode16_Log As Integer

        ' ByRef outputs of GetGeneralLogData in the integer-badge branch; iEnrollNumber16 carries
        ' the badge as an Integer, and this call returns no seconds.
        Dim iTMachineNumber16 As Integer
        Dim iEnrollNumber16 As Integer
        Dim iEMachineNumber16 As Integer
        Dim iVerifyMode16 As Integer
        Dim iInOutMode16 As Integer
        Dim iYear16 As Integer
        Dim iMonth16 As Integer
        Dim iDay16 As Integer
        Dim iHour16 As Integer
        Dim iMinute16 As Integer
        '/////////////////////////////////

        Dim ctrlCode As Integer

        '///////////////////////////////////////////////////////////////////////
        Select Case ListDevicesConnection.Items(15).SubItems(3).Text
            ' ctrlCode 1 selects the SSR_ call, whose badge comes back as a String; any other text
            ' in column 3 of row 15, an empty one included, leaves ctrlCode 0 and takes the
            ' integer-badge branch.
            Case "TFT", "IFace"
                ctrlCode = 1
            Case Else
                ctrlCode = 0
        End Select
        '/////////////////////////////////////////////////////////////////////////

        If ctrlCode <> 0 Then

            ' sEnrollNumber is rewritten by every SSR_GetGeneralLogData call; CodeJour is
            ' recomputed per row inside the write loop.
            Dim sEnrollNumber As String = ""
            Dim CodeJour As Integer

            '///////////////////////////////////////////
            Dim ObjReadItemClear As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Items", 0)
            ' Rows already listed for this clock, matched by its column-2 label in column 7, are
            ' dropped before reading so a second download does not list them twice, while rows of
            ' other clocks stay. Looping over a ToArray copy lets Remove shrink lvLogs.Items
            ' without breaking the enumeration.
            If Me.lvLogs.Items.Count <> 0 Then
                For Each ReadItemClear As ListViewItem In Me.lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If ReadItemClear.SubItems(7).Text = Me.ListDevicesConnection.Items(15).SubItems(2).Text Then
                        ReadItemClear.Remove()
                    End If
                Next
            End If
            '//////////////////////////////////////////

            Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, False)
            Try
            ' sReadLogData is not assigned in this method; when it is False nothing is read and
            ' the Else part reports either the device error code or an empty log.
            If sReadLogData Then
                ' Each call puts the next punch into the ByRef variables and returns False
                ' after the last one. sEnrollNumber comes back as the badge string.
                While Me.axCZKEM16.SSR_GetGeneralLogData(Me.iMachineNumber16, sEnrollNumber, iverifymode16_Log, istatus16_Log, iyear16_Log, imonth16_Log, iday16_Log, ihour16_Log, iminute16_Log, isecond16_Log, iworkcode16_Log)

                    ' The looked-up fields are declared inside the loop, so each punch starts from
                    ' Nothing and a badge with no match never carries the previous employee's
                    ' name, sex, matricule or service.
                    Dim sNomPers As String = Nothing
                    Dim sSexPers As String = Nothing
                    Dim PersID As String = Nothing
                    Dim sLibSrv As String = Nothing
                    Dim sCode_soc As String = Nothing
                    Dim sCodReg As String = Nothing

                    ' plat_form picks the personnel database: 0 uses ClassCon.sqlcon with ?
                    ' placeholders, 1 and 2 use ClassCon.sqlORA with named :p_ parameters. For any
                    ' other value no lookup runs and no column 1 is added to the row.
                    If My.Settings.plat_form = 0 Then

                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()

                            ' In single-company mode the search is limited to the company code
                            ' held in column 7 of row 15; in multi-company mode an employee of any
                            ' company with this enroll_id matches, and that company's COD_SOC is
                            ' read as a fifth column.
                            If Not My.Settings.multi_cmp_mode Then

                                ' With ? placeholders the values bind in the order they are added,
                                ' so COD_SOC must be added before enroll_id; the @ names are only
                                ' labels here.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", Me.ListDevicesConnection.Items(15).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                            End If
                        End With
                        ' ClassCon.SQLread is shared, so it is closed right after reading; the
                        ' same command and connection are reused for every punch and for the
                        ' inserts later.
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        ' When several rows match, the loop keeps the last row's values; when none
                        ' match, every field stays Nothing and the punch is still listed.
                        While ClassCon.SQLread.Read()
                            sNomPers = ClassCon.SQLread.Item(0).ToString()
                            sSexPers = ClassCon.SQLread.Item(1).ToString()
                            PersID = ClassCon.SQLread.Item(2).ToString()
                            sLibSrv = ClassCon.SQLread.Item(3).ToString()
                            If My.Settings.multi_cmp_mode Then sCode_soc = ClassCon.SQLread.Item(4).ToString()
                        End While
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then

                        ' Without corresp_mat_pers the badge is taken as the matricule itself,
                        ' zero-padded to matricule_length: badge "123" with length 6 becomes
                        ' "000123", and a badge already longer than the length is left unchanged.
                        If Not My.Settings.corresp_mat_pers Then

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' The name is NOM_PERS and PRN_PERS joined by one space, and the
                                ' service label comes from a scalar subquery on SERVICE, so an
                                ' employee without a matching service row still returns a row,
                                ' with a null SRV.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", OracleValue16(Me.ListDevicesConnection.Items(15).SubItems(7).Text))
                                .Parameters.AddWithValue("p_mat_pers", OracleValue16(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0")))
                            End With
                            ' Only name, sex and service are read here; PersID stays Nothing
                            ' because column 1 of the row shows the padded badge in this mode.
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                sNomPers = ClassCon.SQLReadORA.Item(0).ToString
                                sSexPers = ClassCon.SQLReadORA.Item(1).ToString
                                sLibSrv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            ' With corresp_mat_pers the badge is first mapped to a company and
                            ' matricule through point_personnel, and PERSONNEL is then queried
                            ' with that pair.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' When disabled_pers is set, the subquery requires the mapped
                                ' employee's ACTIVE flag to equal 'O', so a card of an inactive
                                ' employee finds no mapping and the punch is listed without name,
                                ' matricule or looked-up company.
                                If Not My.Settings.disabled_pers Then
                                    ' rownum=1 returns a single mapping even when the card number
                                    ' appears on several point_personnel rows.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                ' The card number is padded with zeros to matricule_length exactly
                                ' as in the branch without correspondence.
                                .Parameters.AddWithValue("p_num_carte", OracleValue16(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0")))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                sCode_soc = ClassCon.SQLReadORA.Item(0).ToString
                                PersID = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            ' When the mapping found nothing, sCode_soc and PersID are Nothing,
                            ' OracleValue16 binds them as NULL, and an equality test against NULL
                            ' matches no PERSONNEL row, so the name stays Nothing.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", OracleValue16(sCode_soc))
                                .Parameters.AddWithValue("p_mat_pers", OracleValue16(PersID))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                sNomPers = ClassCon.SQLReadORA.Item(0).ToString
                                sSexPers = ClassCon.SQLReadORA.Item(1).ToString
                                sLibSrv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' plat_form 2 maps the card through PERS_CARTE; the badge text goes
                            ' unpadded and is converted with TO_NUMBER inside the query before
                            ' being compared with N_CARTE.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:p_n_carte)"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_n_carte", OracleValue16(sEnrollNumber))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read
                            sCode_soc = ClassCon.SQLReadORA.Item(0).ToString
                            PersID = ClassCon.SQLReadORA.Item(1).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' This PERSONNEL layout uses PREN_PERS, SEXE, COD_SERV and LIB_SERV,
                            ' and also returns COD_REG, which only plat_form 2 reads and later
                            ' sends to POINTER_IND.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_cod_soc", OracleValue16(sCode_soc))
                            .Parameters.AddWithValue("p_mat_pers", OracleValue16(PersID))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read
                            sNomPers = ClassCon.SQLReadORA.Item(0).ToString
                            sCodReg = ClassCon.SQLReadORA.Item(1).ToString
                            sSexPers = ClassCon.SQLReadORA.Item(2).ToString
                            sLibSrv = ClassCon.SQLReadORA.Item(3).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If

                    ' The first column is the company code. It is the device row's code in
                    ' single-company mode (or plat_form 1) without correspondence (plat_form 0 maps no cards). Otherwise it is the code
                    ' found by lookup, which is Nothing when nothing matched.
                    With Me.lvLogs
                        ' Two traced cases the rule gives: plat_form 0 in multi-company mode takes
                        ' the COD_SOC read from V_PERS, and plat_form 2 in single-company mode
                        ' takes the device row's code unless corresp_mat_pers is set.
                        If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                            If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                                .Items.Add(Me.ListDevicesConnection.Items(15).SubItems(7).Text)
                            Else
                                .Items.Add(sCode_soc)
                            End If
                        Else
                            .Items.Add(sCode_soc)
                        End If
                        ' The sub-items added below fix the column layout that the colouring and
                        ' write loops index by number: 1 matricule, 2 badge, 3 name, 4 service, 5
                        ' date, 6 time, 7 clock label, 8 COD_REG.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                ' Column 1 is mat_pers from V_PERS for plat_form 0, the mapped
                                ' MAT_PERS for plat_form 2 and for plat_form 1 with
                                ' correspondence, and the padded badge for plat_form 1 without it.
                                .Add(PersID)
                            ElseIf My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Then
                                    .Add(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(PersID)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(PersID)
                            End If

                            .Add(sEnrollNumber.ToString)
                            .Add(sNomPers)
                            ' The counters move per punch while reading, and the write label is
                            ' reset to "0/" plus the running total until the write loop starts
                            ' updating it.
                            IReadcount = IReadcount + 1
                            LblReadCount.Text = IReadcount & " ligne(s)"
                            LblWriteCount.Text = "0/" & IReadcount & " ligne(s)"
                            .Add(sLibSrv)
                            ' Day and month are padded to two digits and the year kept whole, so
                            ' day 5 and month 3 give "05/03/" followed by the four-digit year; the
                            ' plat_form 2 insert later cuts this text at fixed positions.
                            .Add(iday16_Log.ToString("00") & "/" & imonth16_Log.ToString("00") & "/" & iyear16_Log.ToString())
                            ' Hour and minute are padded to two digits, so 9 and 7 give "09:07";
                            ' the seconds read from the clock are neither shown nor written.
                            .Add(ihour16_Log.ToString("00") & ":" & iminute16_Log.ToString("00"))
                            ' Column 7 ties the row to this clock: the clearing step, the
                            ' colouring and the write loop all compare it with column 2 of row 15.
                            .Add(Me.ListDevicesConnection.Items(15).SubItems(2).Text)
                            ' COD_REG in the status cell; its back colour becomes green or salmon once
                            ' the write is tried.
                            .Add(If(sCodReg, ""))


                            ' The row's image follows the sex text: index 0 for "Homme" or "M", 1
                            ' for "Femme" or "F", and 2 for anything else, a failed lookup
                            ' included.
                            If sSexPers = "Homme" Or sSexPers = "M" Then
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sSexPers = "Femme" Or sSexPers = "F" Then
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 2
                            End If

                        End With
                    End With

                End While

                ' Colouring runs once after the whole log is read. UseItemStyleForSubItems must be
                ' False, otherwise a sub-item's own BackColor and Font are ignored in favour of
                ' the item's style.
                If (Me.lvLogs.Items.Count <> 0) Then
                    Dim ObjReadItem As System.Windows.Forms.ListViewItem
                    For Each ObjReadItem In Me.lvLogs.Items
                        If ObjReadItem.SubItems(7).Text = Me.ListDevicesConnection.Items(15).SubItems(2).Text Then
                            ObjReadItem.UseItemStyleForSubItems = False
                            ' Column 6 of row 15 holds the clock's colour as nine digits, three
                            ' per channel: "255128000" gives red 255, green 128, blue 0. Text
                            ' shorter than nine characters, non-digits or a part above 255 throws
                            ' here.
                            ObjReadItem.SubItems(7).BackColor = Color.FromArgb(CInt(Me.ListDevicesConnection.Items(15).SubItems(6).Text.Substring(0, 3)), CInt(Me.ListDevicesConnection.Items(15).SubItems(6).Text.Substring(3, 3)), CInt(Me.ListDevicesConnection.Items(15).SubItems(6).Text.Substring(6, 3)))
                        End If
                        ' Visual Basic compares a string with Nothing as if it were "", so only
                        ' rows whose name lookup returned text get the bold font.
                        If ObjReadItem.SubItems(3).Text <> Nothing Then
                            ObjReadItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next ObjReadItem
                End If
                ' The newest row is scrolled into view and its name cell highlighted. Every
                ' other row is reset to white so only one highlight shows.
                If Me.lvLogs.Items.Count <> 0 Then
                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).EnsureVisible()
                ' This loop covers rows of every clock, so downloading one clock also clears a
                ' highlight left by another clock's download.
                For Each ObjReadItem In Me.lvLogs.Items
                    ObjReadItem.SubItems(3).BackColor = Color.White
                Next
                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 of every listed row, other clocks' rows included, get a
                ' grey background, so shaded and plain columns alternate.
                If (Me.lvLogs.Items.Count <> 0) Then
                    Dim ObjReadItem As System.Windows.Forms.ListViewItem
                    For Each ObjReadItem In Me.lvLogs.Items
                        ObjReadItem.UseItemStyleForSubItems = False
                        ObjReadItem.SubItems(0).BackColor = Color.Gainsboro
                        ObjReadItem.SubItems(2).BackColor = Color.Gainsboro
                        ObjReadItem.SubItems(4).BackColor = Color.Gainsboro
                        ObjReadItem.SubItems(6).BackColor = Color.Gainsboro
                    Next ObjReadItem
                End If

                ' The progress panel marks the read step done and moves its pointer to the write
                ' step, which shows a waiting image until the loop below ends.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing

                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Every listed row of this clock is sent to the payroll table one at a time,
                ' each in its own Try, so one failed insert does not stop the rest. CountWrite
                ' counts attempts, failed ones included.
                For Each itm As Windows.Forms.ListViewItem In lvLogs.Items
                    ' Rows of other clocks are skipped; since this clock's earlier rows were
                    ' removed before reading, only the punches just downloaded are sent.
                    If itm.SubItems(7).Text = Me.ListDevicesConnection.Items(15).SubItems(2).Text Then
                        ' The label shows attempts over punches read, so with ten punches it reads
                        ' "3/10 ligne(s)" while the third row is being sent.
                        CountWrite = CountWrite + 1
                        LblWriteCount.Text = CountWrite & "/" & IReadcount & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then

                                ' CDate reads the dd/MM/yyyy text of column 5 with the current
                                ' culture's date order.
                                Dim _DateLignePointage As Date = CDate(itm.SubItems(5).Text)
                                ' The year and the day of year padded to three digits are joined
                                ' as text and converted to Integer: day 7 appends "007", day 145
                                ' appends "145", so the value always has the year followed by
                                ' exactly three digits.
                                CodeJour = _DateLignePointage.Year & (_DateLignePointage.DayOfYear).ToString().PadLeft(3, "0")
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    ' mouchard is fixed at 'A' for rows written here; date and
                                    ' time go in as the displayed text rather than as typed date
                                    ' values.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    ' The inner Finally clears the parameters even when the insert
                                    ' fails, so the next row starts from an empty collection; the
                                    ' exception still reaches the Catch below.
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With

                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    ' REF and IND are fixed at '0'; company, card, date text, time
                                    ' text and clock label come straight from columns 0, 2, 5, 6
                                    ' and 7 of the row.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", OracleValue16(itm.SubItems(0).Text))
                                    .Parameters.AddWithValue("p_num_carte", OracleValue16(itm.SubItems(2).Text))
                                    .Parameters.AddWithValue("p_jour", OracleValue16(itm.SubItems(5).Text))
                                    .Parameters.AddWithValue("p_heure", OracleValue16(itm.SubItems(6).Text))
                                    .Parameters.AddWithValue("p_num_point", OracleValue16(itm.SubItems(7).Text))
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With

                            ElseIf My.Settings.plat_form = 2 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    ' NAT_POINT and NUM_POINT get the literal '', which Oracle
                                    ' stores as NULL; ETAT_IND is fixed at 'I' and TYP_VALID at
                                    ' 'M'.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", OracleValue16(itm.SubItems(0).Text))
                                    .Parameters.AddWithValue("p_mat_pers", OracleValue16(itm.SubItems(1).Text))
                                    ' The HH:mm text of column 6 is cut by position, characters 0
                                    ' to 1 for the hour and 3 to 4 for the minute, so "09:07"
                                    ' sends "09" and "07".
                                    .Parameters.AddWithValue("p_h_point", OracleValue16(itm.SubItems(6).Text.ToString().Substring(0, 2)))
                                    .Parameters.AddWithValue("p_min_point", OracleValue16(itm.SubItems(6).Text.ToString().Substring(3, 2)))
                                    ' From the dd/MM/yyyy text, characters 0 to 1 give the day, 3
                                    ' to 4 the month and 8 to 9 the last two digits of the year.
                                    .Parameters.AddWithValue("p_days", OracleValue16(itm.SubItems(5).Text.ToString().Substring(0, 2)))
                                    .Parameters.AddWithValue("p_months", OracleValue16(itm.SubItems(5).Text.ToString().Substring(3, 2)))
                                    .Parameters.AddWithValue("p_years", OracleValue16(itm.SubItems(5).Text.ToString().Substring(8, 2)))
                                    .Parameters.AddWithValue("p_n_carte", OracleValue16(itm.SubItems(2).Text))
                                    .Parameters.AddWithValue("p_num_pointeuse", OracleValue16(itm.SubItems(7).Text))
                                    ' Column 8 holds the COD_REG read into sCodReg; an empty
                                    ' one is sent as NULL by OracleValue16.
                                    .Parameters.AddWithValue("p_cod_reg", OracleValue16(itm.SubItems(8).Text))

                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With

                            End If
                            ' Reached only when the chosen insert returned without throwing; with
                            ' a plat_form outside 0 to 2 no insert runs and the cell still turns
                            ' green.
                            itm.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception
                            ' Failures are logged only when back_report holds the text
                            ' "back_report"; each is one appended line made of the long date, the
                            ' short time and the exception message.
                            If My.Settings.back_report = "back_report" Then
                                ' The log sits under str_startup_path and is named after strPath
                                ' plus ".log"; the StreamWriter opens it in append mode and
                                ' creates it when it does not exist.
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & Me.strPath & ".log"
                                Dim sw3 As New StreamWriter(ClassCon.myExportFile, True)
                                sw3.WriteLine(Today.ToLongDateString() & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                sw3.Close()
                            End If

                            ' The row stays in the list, and the loop continues with the next row
                            ' of this clock.
                            itm.SubItems(8).BackColor = Color.Salmon
                        End Try

                    End If
                Next

                ' The write step is marked done even when some rows failed; the salmon cells in
                ' column 8 are the only per-row failure marker.
                Pic2B.Image = My.Resources.ok24

            Else
                ' A zero error code is taken as an empty log and a non-zero one as a failed read;
                ' GetMessageBox decides whether either message appears.
                Me.axCZKEM16.GetLastError(iErrNo16)
                If iErrNo16 <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & iErrNo16, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ' On this path the toolbar is re-enabled and the loading panel hidden here; after
                ' a successful read this method leaves both as they are.
                Me.ToolStrip2.Enabled = True
                Me.PnlLoading.Hide()
            End If

            Finally
                ' Runs after a successful write, an empty log or any exception: the shared readers
                ' are closed and the clock is re-enabled to undo the EnableDevice(False) above.
                ClassCon.CloseReaders()
                Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, True)
            End Try

        Else

            ' Integer-badge branch: the same clear, read, look up, display and write steps, fed by
            ' GetGeneralLogData, whose badge is an Integer turned into text with ToString wherever
            ' a query or column needs it.
            Dim CodeJour As Integer

            '///////////////////////////////////////////
            Dim ObjReadItemClear As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Items", 0)
            ' As in the other branch, this clock's earlier rows are removed through an array copy
            ' before the new read.
            If Me.lvLogs.Items.Count <> 0 Then
                For Each ReadItemClear As ListViewItem In Me.lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If ReadItemClear.SubItems(7).Text = Me.ListDevicesConnection.Items(15).SubItems(2).Text Then
                        ReadItemClear.Remove()
                    End If
                Next
            End If
            '//////////////////////////////////////////

            Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, False)
            Try
            If sReadLogData Then
                ' Each call fills the next punch into the integer outputs and returns False after
                ' the last; only the badge, date, hour and minute are used below.
                While Me.axCZKEM16.GetGeneralLogData(Me.iMachineNumber16, iTMachineNumber16, iEnrollNumber16, iEMachineNumber16, iVerifyMode16, iInOutMode16, iYear16, iMonth16, iDay16, iHour16, iMinute16)

                    ' Reset per punch, so an unmatched badge shows a blank name and service rather
                    ' than the previous employee's.
                    Dim sNomPers As String = Nothing
                    Dim sSexPers As String = Nothing
                    Dim PersID As String = Nothing
                    Dim sLibSrv As String = Nothing
                    Dim sCode_soc As String = Nothing
                    Dim sCodReg As String = Nothing

                    If My.Settings.plat_form = 0 Then

                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()

                            ' The integer badge is sent to V_PERS as unpadded text, in the same
                            ' way as the string badge in the other branch.
                            If Not My.Settings.multi_cmp_mode Then

                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", Me.ListDevicesConnection.Items(15).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", iEnrollNumber16.ToString())
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", iEnrollNumber16.ToString())
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        While ClassCon.SQLread.Read()
                            sNomPers = ClassCon.SQLread.Item(0).ToString()
                            sSexPers = ClassCon.SQLread.Item(1).ToString()
                            PersID = ClassCon.SQLread.Item(2).ToString()
                            sLibSrv = ClassCon.SQLread.Item(3).ToString()
                            If My.Settings.multi_cmp_mode Then sCode_soc = ClassCon.SQLread.Item(4).ToString()
                        End While
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then

                        ' The integer is padded in the same way: 45 with a matricule_length of 5
                        ' becomes "00045".
                        If Not My.Settings.corresp_mat_pers Then

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", OracleValue16(Me.ListDevicesConnection.Items(15).SubItems(7).Text))
                                .Parameters.AddWithValue("p_mat_pers", OracleValue16(iEnrollNumber16.ToString().PadLeft(My.Settings.matricule_length, "0")))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                sNomPers = ClassCon.SQLReadORA.Item(0).ToString
                                sSexPers = ClassCon.SQLReadORA.Item(1).ToString
                                sLibSrv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' The ACTIVE = 'O' condition applies under disabled_pers here too,
                                ' with rownum=1 keeping one mapping per card.
                                If Not My.Settings.disabled_pers Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("p_num_carte", OracleValue16(iEnrollNumber16.ToString().PadLeft(My.Settings.matricule_length, "0")))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                sCode_soc = ClassCon.SQLReadORA.Item(0).ToString
                                PersID = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            ' With no mapping found, both parameters bind as NULL and this query
                            ' returns no row.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", OracleValue16(sCode_soc))
                                .Parameters.AddWithValue("p_mat_pers", OracleValue16(PersID))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                sNomPers = ClassCon.SQLReadORA.Item(0).ToString
                                sSexPers = ClassCon.SQLReadORA.Item(1).ToString
                                sLibSrv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' Here PERS_CARTE is searched with the zero-padded badge text and
                            ' rownum=1, where the string-badge branch compares TO_NUMBER of the
                            ' unpadded text.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_n_carte", OracleValue16(iEnrollNumber16.ToString().PadLeft(My.Settings.matricule_length, "0")))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read
                            sCode_soc = ClassCon.SQLReadORA.Item(0).ToString
                            PersID = ClassCon.SQLReadORA.Item(1).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' COD_REG is read here as well, so it reaches column 8 and the
                            ' POINTER_IND insert of this branch.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_cod_soc", OracleValue16(sCode_soc))
                            .Parameters.AddWithValue("p_mat_pers", OracleValue16(PersID))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read
                            sNomPers = ClassCon.SQLReadORA.Item(0).ToString
                            sCodReg = ClassCon.SQLReadORA.Item(1).ToString
                            sSexPers = ClassCon.SQLReadORA.Item(2).ToString
                            sLibSrv = ClassCon.SQLReadORA.Item(3).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If

                    With Me.lvLogs
                        ' Company column chosen by the same rule as in the string-badge branch,
                        ' with sCode_soc Nothing when no lookup supplied it.
                        If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                            If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                                .Items.Add(Me.ListDevicesConnection.Items(15).SubItems(7).Text)
                            Else
                                .Items.Add(sCode_soc)
                            End If
                        Else
                            .Items.Add(sCode_soc)
                        End If
                        ' Same column layout as above, with column 2 holding iEnrollNumber16 as
                        ' unpadded text.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(PersID)
                            ElseIf My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Then
                                    ' Only plat_form 1 without correspondence shows the padded
                                    ' badge in column 1.
                                    .Add(iEnrollNumber16.ToString().PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(PersID)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(PersID)
                            End If

                            .Add(iEnrollNumber16.ToString)
                            .Add(sNomPers)
                            ' Counters move per punch exactly as in the other branch.
                            IReadcount = IReadcount + 1
                            LblReadCount.Text = IReadcount & " ligne(s)"
                            LblWriteCount.Text = "0/" & IReadcount & " ligne(s)"
                            .Add(sLibSrv)
                            ' The date is built from iDay16, iMonth16 and iYear16 in the
                            ' dd/MM/yyyy form that the write loop later slices by position.
                            .Add(iDay16.ToString("00") & "/" & iMonth16.ToString("00") & "/" & iYear16.ToString())
                            .Add(iHour16.ToString("00") & ":" & iMinute16.ToString("00"))
                            .Add(Me.ListDevicesConnection.Items(15).SubItems(2).Text)
                            .Add(If(sCodReg, ""))


                            ' Same image rule: 0 for a male code, 1 for a female code, 2
                            ' otherwise.
                            If sSexPers = "Homme" Or sSexPers = "M" Then
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sSexPers = "Femme" Or sSexPers = "F" Then
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 2
                            End If

                        End With
                    End With

                End While

                If (Me.lvLogs.Items.Count <> 0) Then
                    Dim ObjReadItem As System.Windows.Forms.ListViewItem
                    For Each ObjReadItem In Me.lvLogs.Items
                        ' Same nine-digit colour split from column 6 of row 15, applied only to
                        ' this clock's rows.
                        If ObjReadItem.SubItems(7).Text = Me.ListDevicesConnection.Items(15).SubItems(2).Text Then
                            ObjReadItem.UseItemStyleForSubItems = False
                            ObjReadItem.SubItems(7).BackColor = Color.FromArgb(CInt(Me.ListDevicesConnection.Items(15).SubItems(6).Text.Substring(0, 3)), CInt(Me.ListDevicesConnection.Items(15).SubItems(6).Text.Substring(3, 3)), CInt(Me.ListDevicesConnection.Items(15).SubItems(6).Text.Substring(6, 3)))
                        End If
                        If ObjReadItem.SubItems(3).Text <> Nothing Then
                            ObjReadItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next ObjReadItem
                End If
                ' The newest row is scrolled into view and highlighted, and the rows of every
                ' clock are reset to white first.
                If Me.lvLogs.Items.Count <> 0 Then
                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).EnsureVisible()
                For Each ObjReadItem In Me.lvLogs.Items
                    ObjReadItem.SubItems(3).BackColor = Color.White
                Next
                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Grey shading of columns 0, 2, 4 and 6 on every listed row, as in the other
                ' branch.
                If (Me.lvLogs.Items.Count <> 0) Then
                    Dim ObjReadItem As System.Windows.Forms.ListViewItem
                    For Each ObjReadItem In Me.lvLogs.Items
                        ObjReadItem.UseItemStyleForSubItems = False
                        ObjReadItem.SubItems(0).BackColor = Color.Gainsboro
                        ObjReadItem.SubItems(2).BackColor = Color.Gainsboro
                        ObjReadItem.SubItems(4).BackColor = Color.Gainsboro
                        ObjReadItem.SubItems(6).BackColor = Color.Gainsboro
                    Next ObjReadItem
                End If

                ' Progress images switch from the read step to the write step.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing

                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Same per-row write loop as above: each insert has its own Try, and
                ' CountWrite counts attempts.
                For Each itm As Windows.Forms.ListViewItem In lvLogs.Items
                    ' Only this clock's rows are written; the attempt is counted and shown before
                    ' the insert runs.
                    If itm.SubItems(7).Text = Me.ListDevicesConnection.Items(15).SubItems(2).Text Then
                        CountWrite = CountWrite + 1
                        LblWriteCount.Text = CountWrite & "/" & IReadcount & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then

                                ' The date parsed back here is the text this branch wrote into
                                ' column 5 from the device's day, month and year.
                                Dim _DateLignePointage As Date = CDate(itm.SubItems(5).Text)
                                CodeJour = _DateLignePointage.Year & (_DateLignePointage.DayOfYear).ToString().PadLeft(3, "0")

                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                                    ' CodeJour is bound as its decimal text, such as the year
                                    ' digits followed by "045" for the 45th day.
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

                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", OracleValue16(itm.SubItems(0).Text))
                                    .Parameters.AddWithValue("p_num_carte", OracleValue16(itm.SubItems(2).Text))
                                    .Parameters.AddWithValue("p_jour", OracleValue16(itm.SubItems(5).Text))
                                    .Parameters.AddWithValue("p_heure", OracleValue16(itm.SubItems(6).Text))
                                    .Parameters.AddWithValue("p_num_point", OracleValue16(itm.SubItems(7).Text))
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With

                            ElseIf My.Settings.plat_form = 2 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", OracleValue16(itm.SubItems(0).Text))
                                    ' MAT_PERS comes from column 1, filled from the PERS_CARTE
                                    ' mapping in this branch.
                                    .Parameters.AddWithValue("p_mat_pers", OracleValue16(itm.SubItems(1).Text))
                                    .Parameters.AddWithValue("p_h_point", OracleValue16(itm.SubItems(6).Text.ToString().Substring(0, 2)))
                                    .Parameters.AddWithValue("p_min_point", OracleValue16(itm.SubItems(6).Text.ToString().Substring(3, 2)))
                                    .Parameters.AddWithValue("p_days", OracleValue16(itm.SubItems(5).Text.ToString().Substring(0, 2)))
                                    .Parameters.AddWithValue("p_months", OracleValue16(itm.SubItems(5).Text.ToString().Substring(3, 2)))
                                    .Parameters.AddWithValue("p_years", OracleValue16(itm.SubItems(5).Text.ToString().Substring(8, 2)))
                                    .Parameters.AddWithValue("p_n_carte", OracleValue16(itm.SubItems(2).Text))
                                    .Parameters.AddWithValue("p_num_pointeuse", OracleValue16(itm.SubItems(7).Text))
                                    ' Column 8 holds the COD_REG here too.
                                    .Parameters.AddWithValue("p_cod_reg", OracleValue16(itm.SubItems(8).Text))

                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With

                            End If
                            ' Green only when the insert returned without throwing.
                            itm.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception
                            ' Same logging rule: one appended line per failure when back_report
                            ' matches.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & Me.strPath & ".log"
                                Dim sw3 As New StreamWriter(ClassCon.myExportFile, True)
                                sw3.WriteLine(Today.ToLongDateString() & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                sw3.Close()
                            End If

                            itm.SubItems(8).BackColor = Color.Salmon
                        End Try

                    End If
                Next

                ' Marked done whatever the outcome of the individual rows.
                Pic2B.Image = My.Resources.ok24

            Else
                ' Reached when sReadLogData is False: non-zero code reports a failed read, zero
                ' reports an empty log.
                Me.axCZKEM16.GetLastError(iErrNo16)
                If iErrNo16 <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & iErrNo16, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ' As in the other branch, only this path restores the toolbar and hides the
                ' loading panel.
                Me.ToolStrip2.Enabled = True
                Me.PnlLoading.Hide()
            End If

            Finally
                ' Closes the shared readers and re-enables the clock after success, an empty log
                ' or an exception.
                ClassCon.CloseReaders()
                Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, True)
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Returns DBNull.Value for Nothing or "" and the string itself otherwise, so every Oracle
    ''' parameter built through it binds empty text as a database NULL; it is Shared and keeps no
    ''' state.
    ''' </summary>
    Private Shared Function OracleValue16(ByVal value As String) As Object
        If String.IsNullOrEmpty(value) Then
            Return DBNull.Value
        End If
        Return value
    End Function

End Class
