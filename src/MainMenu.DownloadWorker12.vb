' Downloads the attendance log from the terminal in row 11 of ListDevicesConnection through
' axCZKEM12, looks up each record's person in one of three database layouts chosen by
' My.Settings.plat_form, and shows the results in lvLogs. The DoWork handler re-enters itself on
' the form's thread. It removes this terminal's old rows, disables the terminal, reads every
' record into a new row, and styles the list. It then inserts this terminal's rows into the
' matching punch table and colours each row's last cell by the outcome. The shared commands and
' readers (mycommand, ORAcommand, SQLread, SQLReadORA) are reused for every query, so each reader
' is closed before its command is set up again.
Imports System.IO
Imports System.ComponentModel
Imports zkemkeeper
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form
#Region "Worker12 = dl log data"
''' <summary>
''' The worker thread only waits here while Invoke runs the real work on the form's thread.
''' BackgroundWorker12 therefore reports completion only after both the download and the inserts
''' have finished. An exception raised during the Invoke'd call comes back through Invoke to this
''' worker call.
''' </summary>
Private Sub BackgroundWorker12_DoWork(ByVal sender As System.Object, _
                              ByVal e As System.ComponentModel.DoWorkEventArgs) _
 Handles BackgroundWorker12.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker12_DoWork), sender, e) : Exit Sub
        ' A new BackgroundWorker is created locally and passed to BackgroundProcessLogicMethod
        ' before the terminal is touched. No later line in this handler uses it again.
        Dim BackgroundWorker3 As New BackgroundWorker
        Call BackgroundProcessLogicMethod(BackgroundWorker3)

        ' cpt counts the records read from the terminal in this run. cpt_ counts the rows sent to
        ' the database, and LblWriteCount shows the two as "written/read".
        Dim cpt As Integer = 0
        Dim idwErrorCode As Integer
        Dim CodeJour, dwTMachineNumber, dwEMachineNumber, dwWorkCode As Integer
        ' These integers are passed by reference to the SDK read call, which overwrites them with
        ' each record's fields. They are then formatted into the row's date and time cells.
        Dim dwVerifyMode, dwInOutMode, sAnnée, sMois, sJour, sheure, sMinute, sSeconde As Integer
        Dim EnrollNum As String
        Dim dwEnrollNumber As Integer

        Dim cpt_ As Integer

        ' Column 3 of the device row holds the terminal type. "TFT" and "IFace" use
        ' SSR_GetGeneralLogData, which returns the enrollment number as a string; every other type
        ' goes to Case Else, which uses GetGeneralLogData with an integer number. Apart from that,
        ' the two branches follow the same steps.
        Select Case ListDevicesConnection.Items(11).SubItems(3).Text
            Case "TFT", "IFace"

                EnrollNum = ""
                ' This variable is reused as the loop variable of every For Each below, so the
                ' item built here is replaced on the first pass.
                Dim item As New ListViewItem("Items", 0)
                If lvLogs.Items.Count <> 0 Then
                    ' ToArray takes a snapshot of the items, so removing rows does not disturb the
                    ' enumeration. Only rows whose column 7 matches this terminal's identifier are
                    ' dropped, so rows from other terminals stay in the list.
                    For Each item In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If item.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then item.Remove()
                    Next
                End If
                ' The terminal is disabled while its log is read. The Finally block re-enables it
                ' even if a query or insert throws.
                axCZKEM12.EnableDevice(iMachineNumber12, False)
                Try
                ' sReadLogData decides between reading the log and reporting why there is nothing
                ' to read.
                If sReadLogData = True Then
                    ' Each call yields the next log record and returns False when none remain, so
                    ' the loop runs once per stored record.
                    While axCZKEM12.SSR_GetGeneralLogData(iMachineNumber12, EnrollNum, dwVerifyMode, dwInOutMode, sAnnée, sMois, sJour, sheure, sMinute, sSeconde, dwWorkCode)
                        ' These are reset for every record, so a person who is not found leaves
                        ' blank cells instead of carrying over the previous record's values.
                        Dim sNomPers As String = Nothing
                        Dim TYPESEXE As String = Nothing
                        Dim sMAT_PERS As String = Nothing
                        Dim lib_srv As String = Nothing
                        Dim COD_SOC As String = Nothing
                        Dim COD_REG As String = Nothing
                        ' plat_form 0 uses mycommand with positional "?" placeholders, so the
                        ' parameters bind in the order they are added, not by their names.
                        If My.Settings.plat_form = 0 Then
                            With mycommand
                                .Connection = sqlcon
                                .Parameters.Clear()
                                If My.Settings.multi_cmp_mode = False Then
                                    ' In single-company mode the company code comes from column 7
                                    ' of the device row, and the lookup is limited to that
                                    ' company.
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS" & " where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(11).SubItems(7).Text)
                                    .Parameters.AddWithValue("enroll_id", EnrollNum.ToString)
                                Else
                                    ' In multi-company mode only the enrollment id filters the
                                    ' view. COD_SOC is read back from the fifth column so the row
                                    ' can carry the person's own company.
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS" & " where enroll_id =?"
                                    .Parameters.AddWithValue("enroll_id", EnrollNum.ToString)
                                End If

                            End With
                            ' If several rows match, the last one read supplies the values. If
                            ' none match, the fields stay Nothing.
                            SQLread = mycommand.ExecuteReader
                            Do While SQLread.Read
                                sNomPers = SQLread.Item(0).ToString()
                                TYPESEXE = SQLread.Item(1).ToString()
                                sMAT_PERS = SQLread.Item(2).ToString()
                                lib_srv = SQLread.Item(3).ToString()
                                If My.Settings.multi_cmp_mode = True Then COD_SOC = SQLread.Item(4).ToString()
                            Loop
                            ' The reader is closed before the next record reuses mycommand.
                            SQLread.Close()
                        ElseIf My.Settings.plat_form = 1 Then
                            ' Without matricule correspondence, the enrollment number is treated
                            ' as the matricule within the device's company.
                            If My.Settings.corresp_mat_pers = False Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS," & _
                                    "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV" & _
                                    ") as SRV from PERSONNEL" & " where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(11).SubItems(7).Text)
                                    ' The number is left-padded with zeros to matricule_length.
                                    ' For example, "123" with a length of 6 becomes "000123".
                                    .Parameters.AddWithValue("mat_pers", EnrollNum.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    sNomPers = SQLReadORA.Item(0).ToString()
                                    TYPESEXE = SQLReadORA.Item(1).ToString()
                                    lib_srv = SQLReadORA.Item(2).ToString()
                                Loop
                                SQLReadORA.Close()
                            Else
                                ' With correspondence enabled, the lookup takes two steps. First
                                ' the card number is mapped to a company and matricule in
                                ' point_personnel, then those two values fetch the person's
                                ' details.
                                With ORAcommand
                                    .Connection = sqlORA
                                    If My.Settings.disabled_pers = False Then
                                        .CommandText = "Select COD_SOC,MAT_PERS" & " From point_personnel" & " Where NUM_CARTE=:num_carte And rownum=1"
                                    Else
                                        ' With disabled_pers set, a card only maps to a person
                                        ' whose PERSONNEL.ACTIVE is 'O'. An inactive person is
                                        ' treated like an unknown card.
                                        .CommandText = "Select COD_SOC,MAT_PERS" & " From point_personnel" & " Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE" & " from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("num_carte", EnrollNum.ToString.PadLeft(My.Settings.matricule_length, "0"))

                                End With
                                ' Because of rownum=1, at most one mapping row is returned.
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    COD_SOC = SQLReadORA.Item(0).ToString()
                                    sMAT_PERS = SQLReadORA.Item(1).ToString()
                                Loop
                                SQLReadORA.Close()
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS," & _
                                    "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV" & _
                                    ") as SRV from PERSONNEL" & " where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                    .Parameters.Clear()
                                    ' If the card was not mapped, If() turns Nothing into
                                    ' String.Empty so the parameter still receives a value.
                                    .Parameters.AddWithValue("cod_soc", If(COD_SOC, String.Empty))
                                    .Parameters.AddWithValue("mat_pers", If(sMAT_PERS, String.Empty))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    sNomPers = SQLReadORA.Item(0).ToString()
                                    TYPESEXE = SQLReadORA.Item(1).ToString()
                                    lib_srv = SQLReadORA.Item(2).ToString()
                                Loop
                                SQLReadORA.Close()
                            End If

                        ElseIf My.Settings.plat_form = 2 Then
                            ' plat_form 2 maps the card through PERS_CARTE. With no rownum limit,
                            ' the last matching row decides the company and matricule.
                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "Select COD_SOC,MAT_PERS" & " From PERS_CARTE" & " Where N_CARTE=:n_carte"
                                .Parameters.Clear()
                                ' The string number is parsed as an invariant-culture integer
                                ' Decimal. Text that is not plain digits throws a FormatException,
                                ' which is not caught here: the Finally block re-enables the
                                ' terminal and the exception leaves the handler.
                                .Parameters.AddWithValue("n_carte", Decimal.Parse(EnrollNum, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                COD_SOC = SQLReadORA.Item(0).ToString()
                                sMAT_PERS = SQLReadORA.Item(1).ToString()
                            Loop
                            SQLReadORA.Close()
                            With ORAcommand
                                .Connection = sqlORA
                                ' Only this layout returns COD_REG, which later fills column 8 and
                                ' feeds the POINTER_IND insert.
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE," & _
                                    "(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV" & _
                                    ") as SRV from PERSONNEL" & " where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("cod_soc", If(COD_SOC, String.Empty))
                                .Parameters.AddWithValue("mat_pers", If(sMAT_PERS, String.Empty))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                sNomPers = SQLReadORA.Item(0).ToString()
                                COD_REG = SQLReadORA.Item(1).ToString()
                                TYPESEXE = SQLReadORA.Item(2).ToString()
                                lib_srv = SQLReadORA.Item(3).ToString()
                            Loop
                            SQLReadORA.Close()
                        End If
                        With lvLogs
                            ' This condition fills column 0, the company code. For example, with
                            ' plat_form 2, multi_cmp_mode False and corresp_mat_pers True, the
                            ' outer test passes and the inner test fails, so the code looked up in
                            ' the database is used. With multi_cmp_mode True on plat_form 0 or 2,
                            ' the database value is always used.
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                    ' In single-company mode (or plat_form 1) with direct matricules (always on plat_form 0), the company
                                    ' code comes from column 7 of the device row rather than from
                                    ' the database.
                                    .Items.Add(ListDevicesConnection.Items(11).SubItems(7).Text)
                                Else
                                    .Items.Add(COD_SOC)
                                End If

                            Else
                                .Items.Add(COD_SOC)
                            End If
                            ' The sub-items are added in fixed order, and the rest of the handler
                            ' reads them by index: 1 matricule, 2 enrollment number, 3 name, 4
                            ' service, 5 date, 6 time, 7 terminal identifier, 8 COD_REG.
                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    ' On plat_form 0 the matricule comes from V_PERS. On plat_form
                                    ' 1 it is the padded enrollment number unless correspondence
                                    ' mapped it.
                                    .Add(sMAT_PERS)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If My.Settings.corresp_mat_pers = False Then
                                        .Add(EnrollNum.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(sMAT_PERS)
                                    End If

                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(sMAT_PERS)
                                End If
                                .Add(EnrollNum.ToString)
                                .Add(sNomPers)
                                ' The labels are updated as each record is added. LblWriteCount
                                ' keeps showing zero written until the insert loop starts.
                                cpt = cpt + 1
                                Me.LblReadCount.Text = cpt & " ligne(s)"
                                Me.LblWriteCount.Text = "0" & "/" & cpt & " ligne(s)"
                                .Add(lib_srv)
                                ' The date is stored as dd/MM/yyyy text and the time as HH:mm. For
                                ' example, day 5, month 3, year 2024 at 7:45 gives "05/03/2024"
                                ' and "07:45". The plat_form 2 insert cuts these strings back
                                ' apart by position.
                                .Add(sJour.ToString("00") & "/" & sMois.ToString("00") & "/" & sAnnée.ToString)
                                .Add(sheure.ToString("00") & ":" & sMinute.ToString("00"))
                                ' Column 7 ties each row to this terminal. The removal step, the
                                ' colouring and the insert loop all match on it.
                                .Add(ListDevicesConnection.Items(11).SubItems(2).Text)
                                ' COD_REG is set only on plat_form 2. On other platforms column 8
                                ' is an empty string, which still gives the status colour a cell
                                ' to paint.
                                .Add(If(COD_REG, ""))
                                ' Image 0 is used for "Homme" or "M", image 1 for "Femme" or "F",
                                ' and image 2 for anything else, including a person who was not
                                ' found.
                                If TYPESEXE = "Homme" Or TYPESEXE = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf TYPESEXE = "Femme" Or TYPESEXE = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If

                            End With
                        End With
                    End While
                    ' Column 6 of the device row is read as three three-digit groups for red,
                    ' green and blue. For example, "255128000" gives the colour (255, 128, 0),
                    ' which then marks this terminal's identifier cell.
                    If lvLogs.Items.Count <> 0 Then
                        For Each item In lvLogs.Items
                            If item.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                                item.UseItemStyleForSubItems = False
                                item.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(6, 3)))
                            End If
                            ' In VB, comparing a string with Nothing treats Nothing as "", so only
                            ' non-empty names are made bold.
                            If item.SubItems(3).Text <> Nothing Then item.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        Next
                    End If
                    ' The newest row is scrolled into view and its name cell is highlighted. The
                    ' other rows' highlight is cleared back to white.
                    If lvLogs.Items.Count <> 0 Then
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each item In lvLogs.Items
                        item.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If

                    ' Columns 0, 2, 4 and 6 of every row, from every terminal, are shaded grey.
                    ' Turning off UseItemStyleForSubItems lets each cell keep its own colour.
                    If lvLogs.Items.Count <> 0 Then
                        For Each item In lvLogs.Items
                            item.UseItemStyleForSubItems = False
                            item.SubItems(0).BackColor = Color.Gainsboro
                            item.SubItems(2).BackColor = Color.Gainsboro
                            item.SubItems(4).BackColor = Color.Gainsboro
                            item.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    ' The status images show that reading has finished and writing has started.
                    ' Pic2B switches to ok24 once the insert loop ends.
                    Me.Pic1A.Image = My.Resources.ok24
                    Me.Pic1Loading.Image = Nothing
                    Me.Pic2Loading.Image = My.Resources.arrowright24
                    Me.Pic2B.Image = My.Resources.waitgif24


                    ' Only this terminal's rows are inserted. Since its older rows were removed
                    ' before reading, cpt_ ends equal to cpt.
                    For Each item In lvLogs.Items
                        If item.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                            cpt_ = cpt_ + 1
                            Me.LblWriteCount.Text = cpt_ & "/" & cpt & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    ' CDate reads the text with the current culture's date order,
                                    ' so the dd/MM/yyyy cell is read day first only when that
                                    ' culture puts the day first.
                                    Dim dtJour As Date = CDate(item.SubItems(5).Text)
                                    ' cod_jour is the year followed by the day of the year padded
                                    ' to three digits. Day 36 of year 2024 gives 2024036.
                                    CodeJour = (dtJour.Year & dtJour.DayOfYear.ToString.PadLeft(3, "0"))
                                    With mycommand
                                        .Connection = sqlcon
                                        ' The values are bound by position. Every inserted row
                                        ' gets 'A' in mouchard and the computed day code in
                                        ' cod_jour.
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & "values(?,?,?,?,?,?,'A')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                                        .Parameters.AddWithValue("enroll_id", item.SubItems(2).Text)
                                        .Parameters.AddWithValue("jour", item.SubItems(5).Text)
                                        .Parameters.AddWithValue("heure", item.SubItems(6).Text)
                                        .Parameters.AddWithValue("num_point", item.SubItems(7).Text)
                                        .Parameters.AddWithValue("cod_jour", CodeJour.ToString)
                                        .ExecuteNonQuery()
                                    End With
                                ElseIf My.Settings.plat_form = 1 Then
                                    With ORAcommand
                                        .Connection = sqlORA
                                        ' num_carte takes column 2, the enrollment number as read
                                        ' from the terminal, not the padded matricule in column 1.
                                        ' REF and IND are fixed to '0'.
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                     "values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                                        .Parameters.AddWithValue("num_carte", item.SubItems(2).Text)
                                        .Parameters.AddWithValue("jour", item.SubItems(5).Text)
                                        .Parameters.AddWithValue("heure", item.SubItems(6).Text)
                                        .Parameters.AddWithValue("num_point", item.SubItems(7).Text)
                                        .ExecuteNonQuery()
                                    End With
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ORAcommand
                                        .Connection = sqlORA
                                        ' POINTER_IND takes the date and time as separate parts.
                                        ' NAT_POINT and NUM_POINT are given empty strings,
                                        ' ETAT_IND 'I' and TYP_VALID 'M'.
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                "values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                                        .Parameters.AddWithValue("mat_pers", item.SubItems(1).Text)
                                        ' Fixed positions are used. From "07:45" the hour is "07"
                                        ' and the minute "45". From "05/03/2024" the day is "05",
                                        ' the month "03" and, from positions 8 and 9, the year
                                        ' "24".
                                        .Parameters.AddWithValue("h_point", item.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("min_point", item.SubItems(6).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("days", item.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("months", item.SubItems(5).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("years", item.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("n_carte", item.SubItems(2).Text)
                                        .Parameters.AddWithValue("num_pointeuse", item.SubItems(7).Text)
                                        .Parameters.AddWithValue("cod_reg", item.SubItems(8).Text)
                                        .ExecuteNonQuery()
                                    End With
                                End If

                                ' A green cell 8 marks a row that was inserted. The colour is the
                                ' only per-row record of the outcome.
                                item.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' Errors are written to the log file only when back_report holds
                                ' "back_report". The file is opened in append mode, so one line is
                                ' added per failure.
                                If My.Settings.back_report = "back_report" Then
                                    myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim re As StreamWriter = New StreamWriter(myExportFile, True)
                                    re.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & "" & " " & ex.Message)
                                    re.Close()
                                End If

                                ' After a failure the row turns salmon and the loop continues with
                                ' the next row, so one bad insert does not stop the others.
                                item.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    Me.Pic2B.Image = My.Resources.ok24

                Else
                    ' When nothing could be read, GetLastError tells a failure (a non-zero code
                    ' shown to the user) apart from an empty terminal (zero).
                    axCZKEM12.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        ' GetMessageBox controls whether these dialogs appear, so batch runs can
                        ' stay silent.
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If

                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If

                    End If
                    ' The toolbar is re-enabled and the loading panel hidden only on this no-data
                    ' path. The success path leaves them as they are.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Finally
                ' This runs on every exit from the Try, including exceptions, so the terminal does
                ' not stay disabled.
                axCZKEM12.EnableDevice(iMachineNumber12, True)
                End Try
            ' All other terminal types use the older integer-based log call. The clearing and
            ' disabling steps are the same as in the first branch.
            Case Else

                Dim item As New ListViewItem("Items", 0)
                If lvLogs.Items.Count <> 0 Then
                    For Each item In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If item.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then item.Remove()
                    Next
                End If
                axCZKEM12.EnableDevice(iMachineNumber12, False)
                Try
                If sReadLogData = True Then
                    ' The badge number arrives as an integer in dwEnrollNumber.
                    While axCZKEM12.GetGeneralLogData(iMachineNumber12, dwTMachineNumber, dwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, sAnnée, sMois, sJour, sheure, sMinute)
                        Dim sNomPers As String = Nothing
                        Dim TYPESEXE As String = Nothing
                        Dim sMAT_PERS As String = Nothing
                        Dim lib_srv As String = Nothing
                        Dim COD_SOC As String = Nothing
                        Dim COD_REG As String = Nothing
                        If My.Settings.plat_form = 0 Then
                            With mycommand
                                .Connection = sqlcon
                                .Parameters.Clear()
                                If My.Settings.multi_cmp_mode = False Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS" & " where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(11).SubItems(7).Text)
                                    ' The integer number is converted to text for the same V_PERS
                                    ' lookup used in the first branch.
                                    .Parameters.AddWithValue("enroll_id", dwEnrollNumber.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS" & " where enroll_id =?"
                                    .Parameters.AddWithValue("enroll_id", dwEnrollNumber.ToString)
                                End If

                            End With
                            SQLread = mycommand.ExecuteReader
                            Do While SQLread.Read
                                sNomPers = SQLread.Item(0).ToString()
                                TYPESEXE = SQLread.Item(1).ToString()
                                sMAT_PERS = SQLread.Item(2).ToString()
                                lib_srv = SQLread.Item(3).ToString()
                                If My.Settings.multi_cmp_mode = True Then COD_SOC = SQLread.Item(4).ToString()
                            Loop
                            SQLread.Close()
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS," & _
                                    "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV" & _
                                    ") as SRV from PERSONNEL" & " where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(11).SubItems(7).Text)
                                    ' As in the first branch, the number is padded to
                                    ' matricule_length. For example, 42 with a length of 5 gives
                                    ' "00042".
                                    .Parameters.AddWithValue("mat_pers", dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    sNomPers = SQLReadORA.Item(0).ToString()
                                    TYPESEXE = SQLReadORA.Item(1).ToString()
                                    lib_srv = SQLReadORA.Item(2).ToString()
                                Loop
                                SQLReadORA.Close()
                            Else
                                With ORAcommand
                                    .Connection = sqlORA
                                    If My.Settings.disabled_pers = False Then
                                        .CommandText = "Select COD_SOC,MAT_PERS" & " From point_personnel" & " Where NUM_CARTE=:num_carte And rownum=1"
                                    Else
                                        .CommandText = "Select COD_SOC,MAT_PERS" & " From point_personnel" & " Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE" & " from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("num_carte", dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    COD_SOC = SQLReadORA.Item(0).ToString()
                                    sMAT_PERS = SQLReadORA.Item(1).ToString()
                                Loop
                                SQLReadORA.Close()
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS," & _
                                    "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV" & _
                                    ") as SRV from PERSONNEL" & " where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("cod_soc", If(COD_SOC, String.Empty))
                                    .Parameters.AddWithValue("mat_pers", If(sMAT_PERS, String.Empty))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    sNomPers = SQLReadORA.Item(0).ToString()
                                    TYPESEXE = SQLReadORA.Item(1).ToString()
                                    lib_srv = SQLReadORA.Item(2).ToString()
                                Loop
                                SQLReadORA.Close()
                            End If

                        ElseIf My.Settings.plat_form = 2 Then
                            With ORAcommand
                                .Connection = sqlORA
                                ' Unlike the first branch, the card number here is a zero-padded
                                ' string and rownum=1 keeps a single mapping row.
                                .CommandText = "Select COD_SOC,MAT_PERS" & " From PERS_CARTE" & " Where N_CARTE=:n_carte And rownum=1"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("n_carte", dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                COD_SOC = SQLReadORA.Item(0).ToString()
                                sMAT_PERS = SQLReadORA.Item(1).ToString()
                            Loop
                            SQLReadORA.Close()
                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE," & _
                                 "(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV" & _
                                ") as SRV from PERSONNEL" & " where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("cod_soc", If(COD_SOC, String.Empty))
                                .Parameters.AddWithValue("mat_pers", If(sMAT_PERS, String.Empty))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                sNomPers = SQLReadORA.Item(0).ToString()
                                COD_REG = SQLReadORA.Item(1).ToString()
                                TYPESEXE = SQLReadORA.Item(2).ToString()
                                lib_srv = SQLReadORA.Item(3).ToString()
                            Loop
                            SQLReadORA.Close()
                        End If
                        With lvLogs
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                    .Items.Add(ListDevicesConnection.Items(11).SubItems(7).Text)
                                Else
                                    .Items.Add(COD_SOC)
                                End If

                            Else
                                .Items.Add(COD_SOC)
                            End If
                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(sMAT_PERS)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If My.Settings.corresp_mat_pers = False Then
                                        .Add(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(sMAT_PERS)
                                    End If

                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(sMAT_PERS)
                                End If
                                ' Column 2 holds the unpadded integer text, which the inserts
                                ' later use as enroll_id, num_carte or n_carte.
                                .Add(dwEnrollNumber.ToString)
                                .Add(sNomPers)
                                cpt = cpt + 1
                                Me.LblReadCount.Text = cpt & " ligne(s)"
                                Me.LblWriteCount.Text = "0" & "/" & cpt & " ligne(s)"
                                .Add(lib_srv)
                                ' This read call returns no seconds, so the time cell has the same
                                ' HH:mm form as in the first branch.
                                .Add(sJour.ToString("00") & "/" & sMois.ToString("00") & "/" & sAnnée.ToString)
                                .Add(sheure.ToString("00") & ":" & sMinute.ToString("00"))
                                .Add(ListDevicesConnection.Items(11).SubItems(2).Text)
                                .Add(If(COD_REG, ""))
                                If TYPESEXE = "Homme" Or TYPESEXE = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf TYPESEXE = "Femme" Or TYPESEXE = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If

                            End With
                        End With
                    End While
                    ' The same colour parsing and bold-name rule as in the first branch are
                    ' applied to this terminal's rows.
                    If lvLogs.Items.Count <> 0 Then
                        For Each item In lvLogs.Items
                            If item.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                                item.UseItemStyleForSubItems = False
                                item.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(6, 3)))
                            End If
                            If item.SubItems(3).Text <> Nothing Then item.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        Next
                    End If
                    ' The newest row is scrolled into view and its name cell turns sky blue. All
                    ' other name cells are reset to white.
                    If lvLogs.Items.Count <> 0 Then
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each item In lvLogs.Items
                        item.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If

                    If lvLogs.Items.Count <> 0 Then
                        For Each item In lvLogs.Items
                            item.UseItemStyleForSubItems = False
                            item.SubItems(0).BackColor = Color.Gainsboro
                            item.SubItems(2).BackColor = Color.Gainsboro
                            item.SubItems(4).BackColor = Color.Gainsboro
                            item.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    Me.Pic1A.Image = My.Resources.ok24
                    Me.Pic1Loading.Image = Nothing
                    Me.Pic2Loading.Image = My.Resources.arrowright24
                    Me.Pic2B.Image = My.Resources.waitgif24


                    ' The rows are written in list order, and the label is updated before each
                    ' attempt.
                    For Each item In lvLogs.Items
                        If item.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                            cpt_ = cpt_ + 1
                            Me.LblWriteCount.Text = cpt_ & "/" & cpt & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    Dim dtJour As Date = CDate(item.SubItems(5).Text)
                                    ' For example, day 300 of 2023 gives the text 2023300, which
                                    ' is stored in the Integer CodeJour.
                                    CodeJour = (dtJour.Year & dtJour.DayOfYear.ToString.PadLeft(3, "0"))
                                    With mycommand
                                        .Connection = sqlcon
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & "values(?,?,?,?,?,?,'A')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                                        .Parameters.AddWithValue("enroll_id", item.SubItems(2).Text)
                                        .Parameters.AddWithValue("jour", item.SubItems(5).Text)
                                        .Parameters.AddWithValue("heure", item.SubItems(6).Text)
                                        .Parameters.AddWithValue("num_point", item.SubItems(7).Text)
                                        .Parameters.AddWithValue("cod_jour", CodeJour.ToString)
                                        .ExecuteNonQuery()
                                    End With
                                ElseIf My.Settings.plat_form = 1 Then
                                    With ORAcommand
                                        .Connection = sqlORA
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                     "values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                                        .Parameters.AddWithValue("num_carte", item.SubItems(2).Text)
                                        .Parameters.AddWithValue("jour", item.SubItems(5).Text)
                                        .Parameters.AddWithValue("heure", item.SubItems(6).Text)
                                        .Parameters.AddWithValue("num_point", item.SubItems(7).Text)
                                        .ExecuteNonQuery()
                                    End With
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ORAcommand
                                        .Connection = sqlORA
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                "values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                                        .Parameters.AddWithValue("mat_pers", item.SubItems(1).Text)
                                        .Parameters.AddWithValue("h_point", item.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("min_point", item.SubItems(6).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("days", item.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("months", item.SubItems(5).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("years", item.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("n_carte", item.SubItems(2).Text)
                                        .Parameters.AddWithValue("num_pointeuse", item.SubItems(7).Text)
                                        .Parameters.AddWithValue("cod_reg", item.SubItems(8).Text)
                                        .ExecuteNonQuery()
                                    End With
                                End If

                                ' The green or salmon colour on cell 8 works the same way as in
                                ' the first branch.
                                item.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                If My.Settings.back_report = "back_report" Then
                                    myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim re As StreamWriter = New StreamWriter(myExportFile, True)
                                    re.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & "" & " " & ex.Message)
                                    re.Close()
                                End If

                                item.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    ' The second-step image turns to ok24 after every row has been attempted,
                    ' whether or not some failed.
                    Me.Pic2B.Image = My.Resources.ok24
                Else
                    ' The same error-code check decides between the failure message and the "no
                    ' data" message.
                    axCZKEM12.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If

                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If

                    End If
                    ' As in the first branch, only this path restores the toolbar and hides the
                    ' loading panel.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Finally
                    ' Re-enables the terminal whatever happened while reading or writing.
                    axCZKEM12.EnableDevice(iMachineNumber12, True)
                End Try
        End Select


    End Sub
#End Region

End Class
