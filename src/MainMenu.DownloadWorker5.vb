' Downloads the attendance log of the terminal in the fifth row of ListDevicesConnection through
' the zkemkeeper object axCZKEM5. It looks up each record's person in the database chosen by
' My.Settings.plat_form, shows the records in lvLogs and inserts them into that database. The
' handler moves itself onto the form's thread, removes this terminal's old rows, disables the
' terminal and reads records until the SDK reports none are left. Each record becomes one list row
' built from ClassCon's shared commands and readers, and the insert step later reads those columns
' back by index. The Finally closes ClassCon's readers and enables the terminal again; the two
' Select branches follow the same steps but differ in the SDK read call, the enroll number's type
' and the plat_form 2 card lookup.
Imports zkemkeeper
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Interop
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After the Invoke below, every step runs on the form's thread, including the SDK calls, the
    ''' lookups and the inserts, so the form's message loop is held until the whole download
    ''' returns. The device row is always Items(4) of ListDevicesConnection; its column 2 is the
    ''' device number, column 3 the device type, column 6 the colour text and column 7 the company
    ''' code.
    ''' </summary>
    Private Sub BackgroundWorker5_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker5.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker5_DoWork), sender, e) : Exit Sub
        ' A fresh BackgroundWorker is created and passed on here; it is not the worker that raised
        ' this DoWork event.
        Dim bw As New System.ComponentModel.BackgroundWorker

        BackgroundProcessLogicMethod(bw)

        ' Filled by GetLastError only on the path where no record could be read, to tell a failed
        ' read from an empty log.
        Dim idwErrorCode As Integer
        ' Counts this terminal's rows handed to the insert step, whether the insert succeeds or
        ' fails; an Integer local starts at zero.
        Dim CountWrite As Integer
        Dim CountRead As Integer = 0

        ' The device type in column 3 picks the SDK call: "TFT" and "IFace" use
        ' SSR_GetGeneralLogData, which returns the enroll number as a String and also seconds and
        ' a work code; any other text falls to Case Else and GetGeneralLogData, whose enroll
        ' number is an Integer.
        Select Case (ListDevicesConnection.Items(4).SubItems(3).Text)
            Case "TFT", "IFace"
                ' Receives each record's enroll number as text; this and the output variables
                ' below are overwritten by every successful read call.
                Dim dwEnrollNumber1Temp As String = ""
                Dim dwVerifyMode As Integer
                Dim dwInOutMode As Integer
                Dim dwYear As Integer
                Dim dwMonth As Integer
                Dim dwDay As Integer
                Dim dwHour As Integer
                Dim dwMinute As Integer
                Dim dwSecond As Integer
                Dim dwWorkCode As Integer

                ' Rows from an earlier download of the same terminal (column 7 equal to the device
                ' number) are removed so a second run neither shows nor inserts them twice; rows
                ' of other terminals stay in the list.
                If Not (lvLogs.Items.Count = 0) Then
                    ' ToArray copies the items first, so removing rows inside the loop does not
                    ' disturb the enumeration.
                    For Each lvItem As System.Windows.Forms.ListViewItem In Me.lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If lvItem.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                            lvItem.Remove()
                        End If
                    Next
                End If

                ' The device stays disabled through the whole read and write and is re-enabled at
                ' the end of this case. Any new early exit must re-enable it. An exception outside
                ' the insert Try, such as a failed lookup query, still re-enables it in the Finally.
                axCZKEM5.EnableDevice(iMachineNumber5, False)
                Try

                ' When sReadLogData is True the records are read, shown and written; otherwise the
                ' Else branch below reports an error or an empty log.
                If sReadLogData Then

                    ' Each call fills the ByRef arguments with the next record and returns False
                    ' once no record is left, which ends the loop.
                    Do While axCZKEM5.SSR_GetGeneralLogData(iMachineNumber5, dwEnrollNumber1Temp, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond, dwWorkCode)
                        ' Declared inside the loop so each record starts from Nothing; a person
                        ' not found leaves these Nothing instead of carrying the previous record's
                        ' values.
                        Dim name As String = Nothing
                        Dim gender As String = Nothing
                        Dim mat_pers As String = Nothing
                        Dim lib_srv As String = Nothing
                        Dim trans_cod_soc As String = Nothing
                        Dim cod_reg As String = Nothing

                        ' plat_form selects the back end: 0 uses ClassCon.mycommand on sqlcon with
                        ' positional ? parameters, 1 and 2 use ClassCon.ORAcommand on sqlORA with
                        ' named :p_ parameters. Any other value runs no lookup and leaves every
                        ' field Nothing.
                        If My.Settings.plat_form = 0 Then
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                ' In single-company mode the search is limited to the device's
                                ' company from column 7; in multi-company mode it searches by
                                ' enroll id alone and reads the person's company back as a fifth
                                ' column.
                                If Not My.Settings.multi_cmp_mode Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                                    ' OleDb binds ? placeholders by the order parameters are
                                    ' added, so the names are labels only and the order must match
                                    ' the query.
                                    .Parameters.AddWithValue("@enroll_id", dwEnrollNumber1Temp.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                    .Parameters.AddWithValue("@enroll_id", dwEnrollNumber1Temp.ToString)
                                End If

                            End With

                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                            ' Each row read overwrites the variables, so with several matches the
                            ' last row wins; with none they stay Nothing.
                            Do While ClassCon.SQLread.Read
                                name = ClassCon.SQLread(0).ToString
                                gender = ClassCon.SQLread(1).ToString
                                mat_pers = ClassCon.SQLread(2).ToString
                                lib_srv = ClassCon.SQLread(3).ToString
                                If My.Settings.multi_cmp_mode Then
                                    trans_cod_soc = ClassCon.SQLread(4).ToString
                                End If
                            Loop
                            ' The shared reader is closed and the parameters cleared before the
                            ' row is built, so the next record's lookup starts from an empty
                            ' command.
                            ClassCon.SQLread.Close()
                            ClassCon.mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            ' Without corresp_mat_pers the enroll number is the staff number
                            ' itself, left-padded with zeros to matricule_length: "42" with a
                            ' length of 6 becomes "000042", searched in the device's company.
                            If Not My.Settings.corresp_mat_pers Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    ' Last and first name are joined with a space, and the service
                                    ' label comes from a correlated subquery on company and
                                    ' service code.
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                                    .Parameters.AddWithValue("p_mat_pers", dwEnrollNumber1Temp.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                Do While ClassCon.SQLReadORA.Read
                                    name = ClassCon.SQLReadORA(0).ToString
                                    gender = ClassCon.SQLReadORA(1).ToString
                                    lib_srv = ClassCon.SQLReadORA(2).ToString
                                Loop
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()
                            Else
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    ' With disabled_pers the mapping is kept only when the
                                    ' matching PERSONNEL row has ACTIVE = 'O'; any other card then
                                    ' yields no row, and the record shows no name.
                                    If Not My.Settings.disabled_pers Then
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.AddWithValue("p_num_carte", dwEnrollNumber1Temp.ToString.PadLeft(My.Settings.matricule_length, "0"))

                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                Do While ClassCon.SQLReadORA.Read
                                    trans_cod_soc = ClassCon.SQLReadORA(0).ToString
                                    mat_pers = ClassCon.SQLReadORA(1).ToString
                                Loop
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()

                                ' The second query reuses the cleared command. If(x, "") binds
                                ' empty strings when the card had no mapping, so the query still
                                ' runs and simply returns no row.
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", If(trans_cod_soc, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(mat_pers, ""))
                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                Do While ClassCon.SQLReadORA.Read
                                    name = ClassCon.SQLReadORA(0).ToString
                                    gender = ClassCon.SQLReadORA(1).ToString
                                    lib_srv = ClassCon.SQLReadORA(2).ToString
                                Loop
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()

                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            ' plat_form 2 always maps through PERS_CARTE. In this branch the
                            ' enroll text is bound without padding and every matching row is read,
                            ' the last one winning.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                                .Parameters.AddWithValue("p_n_carte", dwEnrollNumber1Temp)
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                trans_cod_soc = ClassCon.SQLReadORA(0).ToString
                                mat_pers = ClassCon.SQLReadORA(1).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' This schema's PERSONNEL also returns COD_REG, which is kept in
                                ' the row's Tag for the insert into POINTER_IND.
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", If(trans_cod_soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(mat_pers, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                name = ClassCon.SQLReadORA(0).ToString
                                cod_reg = ClassCon.SQLReadORA(1).ToString
                                gender = ClassCon.SQLReadORA(2).ToString
                                lib_srv = ClassCon.SQLReadORA(3).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If

                        ' Column 0 holds the company code. It is the device's own company in
                        ' single-company mode (or plat_form 1) without card mapping (plat_form 0 maps no cards). Otherwise it is the company
                        ' read by the lookup, which is Nothing when no row was read.
                        With Me.lvLogs
                            If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                                    .Items.Add(ListDevicesConnection.Items(4).SubItems(7).Text)
                                Else
                                    .Items.Add(trans_cod_soc)
                                End If
                            Else
                                .Items.Add(trans_cod_soc)
                            End If

                            ' Columns 1 to 8 are added in this order, and the insert step reads
                            ' them back by index: 1 staff number, 2 enroll number, 3 name, 4
                            ' service, 5 date, 6 time, 7 device number, 8 status cell.
                            With .Items(.Items.Count - 1).SubItems
                                ' Column 1 takes the staff number from the lookup for plat_form 0
                                ' and 2. For plat_form 1 without card mapping it takes the padded
                                ' enroll number, the same value that was searched.
                                If My.Settings.plat_form = 0 Then
                                    .Add(mat_pers)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If Not My.Settings.corresp_mat_pers Then
                                        .Add(dwEnrollNumber1Temp.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(mat_pers)
                                    End If
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(mat_pers)
                                End If
                                ' Column 2 keeps the enroll number exactly as the terminal
                                ' returned it; the plat_form 0 and 1 inserts send this text.
                                .Add(dwEnrollNumber1Temp.ToString)
                                .Add(name)
                                ' CountRead counts the records read in this run. It is also the
                                ' denominator of the write counter, which restarts at zero here.
                                CountRead = CountRead + 1
                                LblReadCount.Text = CountRead & " ligne(s)"
                                LblWriteCount.Text = "0/" & CountRead & " ligne(s)"
                                .Add(lib_srv)
                                ' The "00" format pads to two digits, so day 5 and month 3 give
                                ' "05/03/" followed by the four-digit year. The plat_form 2 insert
                                ' cuts this text at fixed positions and depends on that width.
                                .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                                ' Seconds are not kept. Hour 9 and minute 7 give "09:07", which
                                ' the plat_form 2 insert cuts at positions 0 and 3.
                                .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                                .Add(ListDevicesConnection.Items(4).SubItems(2).Text)
                                ' The status cell starts empty; the insert step colours it green
                                ' on success or salmon on failure.
                                .Add("")
                                ' Only plat_form 2 fills cod_reg; on the other back ends the Tag
                                ' stays Nothing.
                                lvLogs.Items(lvLogs.Items.Count - 1).Tag = cod_reg
                                ' The sex text from the back end picks the image: "Homme" or "M"
                                ' gives 0, "Femme" or "F" gives 1, and anything else, including
                                ' Nothing for a person not found, gives 2.
                                If gender = "Homme" Or gender = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf gender = "Femme" Or gender = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With

                        End With

                    Loop

                    ' This pass covers every row in the list. Only this terminal's rows get the
                    ' device colour in column 7, but the bold name applies to rows of all
                    ' terminals.
                    If Not (lvLogs.Items.Count = 0) Then
                        For Each lvItem As System.Windows.Forms.ListViewItem In Me.lvLogs.Items
                            If lvItem.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                                ' Per-cell BackColor and Font show only when
                                ' UseItemStyleForSubItems is False.
                                lvItem.UseItemStyleForSubItems = False

                                ' Column 6 of the device row holds nine digits, three per channel
                                ' in red, green, blue order: "255128000" gives red 255, green 128,
                                ' blue 0. A shorter or non-numeric text throws here, outside the
                                ' insert Try, and only the Finally then runs.
                                lvItem.SubItems(7).BackColor = System.Drawing.Color.FromArgb(CInt(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(6, 3)))
                            End If

                            ' For strings, <> Nothing compares against the empty string, so both
                            ' Nothing and "" skip the bold font.
                            If lvItem.SubItems(3).Text <> Nothing Then
                                lvItem.SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
                            End If
                        Next
                    End If

                    ' Every other row's name cell is set back to white, so only the newest one
                    ' stays highlighted.
                    If lvLogs.Items.Count <> 0 Then
                    ' Scrolls the list so the newest row is on screen.
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each lvItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                        lvItem.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If

                    ' Columns 0, 2, 4 and 6 of every row are shaded grey, alternating with the
                    ' unshaded columns; the name column 3 keeps the white or sky-blue set just
                    ' above.
                    If Not (lvLogs.Items.Count = 0) Then
                        Dim i As System.Windows.Forms.ListViewItem
                        For Each i In Me.lvLogs.Items
                            i.UseItemStyleForSubItems = False
                            i.SubItems(0).BackColor = Color.Gainsboro
                            i.SubItems(2).BackColor = Color.Gainsboro
                            i.SubItems(4).BackColor = Color.Gainsboro
                            i.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If

                    ' The read step is marked done, and the write step shows its waiting image
                    ' until the insert loop finishes.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing
                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24
                    Dim i1 As System.Windows.Forms.ListViewItem
                    ' Inserts only this terminal's rows, in list order. Each insert has its own
                    ' Try, so one failing row does not stop the rest.
                    For Each i1 In Me.lvLogs.Items
                        If i1.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                            ' The counter advances before the insert, so it counts attempts: after
                            ' 3 of 10 rows the label reads "3/10 ligne(s)".
                            CountWrite = CountWrite + 1
                            LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    ' The dd/MM/yyyy text is converted to Date by Visual Basic's
                                    ' implicit conversion, which follows the current culture; a
                                    ' conversion failure lands in the Catch below.
                                    Dim VD As Date = i1.SubItems(5).Text

                                    ' The year and the three-digit day of the year are joined as
                                    ' text, then converted to Integer: day 45 gives the four-digit
                                    ' year followed by "045", a seven-digit number.
                                    Dim CodeJour As Integer = VD.Year & VD.DayOfYear.ToString.PadLeft(3, "0")

                                    With ClassCon.mycommand
                                        .Connection = ClassCon.sqlcon
                                        .Parameters.Clear()
                                        ' The mouchard column receives the constant 'A' for every
                                        ' row written by this download.
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                        .Parameters.AddWithValue("@cod_soc", i1.SubItems(0).Text)
                                        .Parameters.AddWithValue("@enroll_id", i1.SubItems(2).Text)
                                        .Parameters.AddWithValue("@jour", i1.SubItems(5).Text)
                                        .Parameters.AddWithValue("@heure", i1.SubItems(6).Text)
                                        .Parameters.AddWithValue("@num_point", i1.SubItems(7).Text)
                                        .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                ElseIf My.Settings.plat_form = 1 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        .Parameters.Clear()
                                        ' Date and time go in as the list's own texts,
                                        ' unconverted; REF and IND are fixed at '0'.
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                        .Parameters.AddWithValue("p_cod_soc", i1.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_num_carte", i1.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_jour", i1.SubItems(5).Text)
                                        .Parameters.AddWithValue("p_heure", i1.SubItems(6).Text)
                                        .Parameters.AddWithValue("p_num_point", i1.SubItems(7).Text)
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        .Parameters.Clear()
                                        ' NAT_POINT and NUM_POINT are written empty, ETAT_IND is
                                        ' 'I' and TYP_VALID is 'M'. The remaining values are cut
                                        ' from the list texts below.
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                        .Parameters.AddWithValue("p_cod_soc", i1.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_mat_pers", i1.SubItems(1).Text)
                                        ' In "HH:mm", Substring(0, 2) is the hour and Substring(3,
                                        ' 2) the minute.
                                        .Parameters.AddWithValue("p_h_point", i1.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_min_point", i1.SubItems(6).Text.Substring(3, 2))
                                        ' In "dd/MM/yyyy", positions 0 and 3 give day and month,
                                        ' and Substring(8, 2) keeps only the last two digits of
                                        ' the year.
                                        .Parameters.AddWithValue("p_days", i1.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_months", i1.SubItems(5).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("p_years", i1.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("p_n_carte", i1.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_num_pointeuse", i1.SubItems(7).Text)
                                        ' CStr of a Nothing Tag stays Nothing, so If(x, "") sends
                                        ' an empty string in its place.
                                        .Parameters.AddWithValue("p_cod_reg", If(CStr(i1.Tag), ""))
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                End If
                                ' Reached only when the insert raised no exception.
                                i1.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' Errors are logged only when back_report holds the text
                                ' "back_report". The line, with date, time and message, is
                                ' appended to strPath plus ".log" under str_startup_path;
                                ' StreamWriter with True appends and creates the file if it is
                                ' absent.
                                If My.Settings.back_report = "back_report" Then
                                    ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim tw As New StreamWriter(ClassCon.myExportFile, True)
                                    tw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    tw.Close()
                                End If
                                ' The failed row is marked salmon and the loop continues; it is
                                ' not retried in this run.
                                i1.SubItems(8).BackColor = Color.Salmon
                            End Try

                        End If
                    Next
                    ' The write step is shown as done even when some rows failed; per-row results
                    ' exist only in column 8.
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' A nonzero code from GetLastError means the read failed; zero means the
                    ' terminal holds no records.
                    axCZKEM5.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        ' GetMessageBox gates both messages, so a silent run only restores the
                        ' toolbar and the loading panel.
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If
                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If
                    End If
                    ' On this path the method itself enables ToolStrip2 again and hides
                    ' PnlLoading.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If

                Finally
                ' Runs on every exit from the Try, normal or by exception: ClassCon.CloseReaders
                ' is called first, then EnableDevice(True).
                ClassCon.CloseReaders()
                axCZKEM5.EnableDevice(iMachineNumber5, True)
                End Try

            ' Other device types use GetGeneralLogData, which returns the enroll number as an
            ' Integer along with terminal and enroll machine numbers, and no seconds or work code.
            Case Else
                Dim dwTMachineNumber As Integer
                Dim dwEnrollNumber1 As Integer
                Dim dwEMachineNumber As Integer
                Dim dwVerifyMode As Integer
                Dim dwInOutMode As Integer
                Dim dwYear As Integer
                Dim dwMonth As Integer
                Dim dwDay As Integer
                Dim dwHour As Integer
                Dim dwMinute As Integer

                ' The same removal of this terminal's earlier rows as in the TFT branch, again
                ' over a copied array.
                If Not (lvLogs.Items.Count = 0) Then
                    For Each lvItem As System.Windows.Forms.ListViewItem In Me.lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If lvItem.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                            lvItem.Remove()
                        End If
                    Next
                End If

                ' The same disable-and-Finally pairing as in the TFT branch applies here.
                axCZKEM5.EnableDevice(iMachineNumber5, False)
                Try

                If sReadLogData Then

                    ' The loop stops when the call returns False; the ByRef arguments then hold
                    ' the last record read.
                    Do While axCZKEM5.GetGeneralLogData(iMachineNumber5, dwTMachineNumber, dwEnrollNumber1, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute)
                        Dim name As String = Nothing
                        Dim gender As String = Nothing
                        Dim mat_pers As String = Nothing
                        Dim lib_srv As String = Nothing
                        Dim trans_cod_soc As String = Nothing
                        Dim cod_reg As String = Nothing

                        If My.Settings.plat_form = 0 Then
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                If Not My.Settings.multi_cmp_mode Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                                    ' ToString of the Integer gives no leading zeros: enroll 42 is
                                    ' sent as "42". Only the Oracle lookups pad it.
                                    .Parameters.AddWithValue("@enroll_id", dwEnrollNumber1.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                    .Parameters.AddWithValue("@enroll_id", dwEnrollNumber1.ToString)
                                End If

                            End With

                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                            Do While ClassCon.SQLread.Read
                                name = ClassCon.SQLread(0).ToString
                                gender = ClassCon.SQLread(1).ToString
                                mat_pers = ClassCon.SQLread(2).ToString
                                lib_srv = ClassCon.SQLread(3).ToString
                                If My.Settings.multi_cmp_mode Then
                                    trans_cod_soc = ClassCon.SQLread(4).ToString
                                End If
                            Loop
                            ClassCon.SQLread.Close()
                            ClassCon.mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            If Not My.Settings.corresp_mat_pers Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                                    ' The padding is the same as in the TFT branch: 42 with a
                                    ' matricule_length of 6 gives "000042".
                                    .Parameters.AddWithValue("p_mat_pers", dwEnrollNumber1.ToString.PadLeft(My.Settings.matricule_length, "0"))

                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                Do While ClassCon.SQLReadORA.Read
                                    name = ClassCon.SQLReadORA(0).ToString
                                    gender = ClassCon.SQLReadORA(1).ToString
                                    lib_srv = ClassCon.SQLReadORA(2).ToString
                                Loop
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()
                            Else
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    If Not My.Settings.disabled_pers Then
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else
                                        ' As in the TFT branch, disabled_pers keeps only cards
                                        ' whose PERSONNEL row is active ('O').
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.AddWithValue("p_num_carte", dwEnrollNumber1.ToString.PadLeft(My.Settings.matricule_length, "0"))

                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                Do While ClassCon.SQLReadORA.Read
                                    trans_cod_soc = ClassCon.SQLReadORA(0).ToString
                                    mat_pers = ClassCon.SQLReadORA(1).ToString
                                Loop
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    ' Empty strings replace a missing mapping, so the name query
                                    ' runs and returns no row.
                                    .Parameters.AddWithValue("p_cod_soc", If(trans_cod_soc, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(mat_pers, ""))

                                End With
                                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                                Do While ClassCon.SQLReadORA.Read
                                    name = ClassCon.SQLReadORA(0).ToString
                                    gender = ClassCon.SQLReadORA(1).ToString
                                    lib_srv = ClassCon.SQLReadORA(2).ToString
                                Loop
                                ClassCon.SQLReadORA.Close()
                                ClassCon.ORAcommand.Parameters.Clear()
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' Unlike the TFT branch, the card number is padded to
                                ' matricule_length here, and rownum=1 keeps a single mapping.
                                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                                .Parameters.AddWithValue("p_n_carte", dwEnrollNumber1.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                trans_cod_soc = ClassCon.SQLReadORA(0).ToString
                                mat_pers = ClassCon.SQLReadORA(1).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' This query also reads COD_REG, which ends up in the Tag for the
                                ' POINTER_IND insert.
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", If(trans_cod_soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(mat_pers, ""))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                name = ClassCon.SQLReadORA(0).ToString
                                cod_reg = ClassCon.SQLReadORA(1).ToString
                                gender = ClassCon.SQLReadORA(2).ToString
                                lib_srv = ClassCon.SQLReadORA(3).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If

                        ' The same column layout and company rule as the TFT branch, because the
                        ' insert loop below reads the columns by the same indices.
                        With Me.lvLogs
                            If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                                    .Items.Add(ListDevicesConnection.Items(4).SubItems(7).Text)
                                Else
                                    .Items.Add(trans_cod_soc)
                                End If
                            Else
                                .Items.Add(trans_cod_soc)
                            End If

                            With .Items(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(mat_pers)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If Not My.Settings.corresp_mat_pers Then
                                        .Add(dwEnrollNumber1.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(mat_pers)
                                    End If
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(mat_pers)
                                End If
                                ' Column 2 is the Integer enroll number as plain text, without
                                ' padding.
                                .Add(dwEnrollNumber1.ToString)
                                .Add(name)
                                CountRead = CountRead + 1
                                LblReadCount.Text = CountRead & " ligne(s)"
                                LblWriteCount.Text = "0/" & CountRead & " ligne(s)"
                                .Add(lib_srv)
                                ' The same two-digit padding as in the TFT branch; the plat_form 2
                                ' insert cuts these texts at fixed positions.
                                .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                                .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                                .Add(ListDevicesConnection.Items(4).SubItems(2).Text)
                                .Add("")
                                lvLogs.Items(lvLogs.Items.Count - 1).Tag = cod_reg
                                If gender = "Homme" Or gender = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf gender = "Femme" Or gender = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With

                        End With

                    Loop

                    ' Styling repeats the TFT branch: device colour on this terminal's rows, bold
                    ' names, the newest name highlighted and grey shading on alternate columns.
                    If Not (lvLogs.Items.Count = 0) Then
                        For Each lvItem As System.Windows.Forms.ListViewItem In Me.lvLogs.Items
                            If lvItem.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                                lvItem.UseItemStyleForSubItems = False

                                ' Nine digits, three per channel; bad text throws outside the
                                ' insert Try.
                                lvItem.SubItems(7).BackColor = System.Drawing.Color.FromArgb(CInt(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(6, 3)))
                            End If

                            If lvItem.SubItems(3).Text <> Nothing Then
                                lvItem.SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
                            End If
                        Next
                    End If

                    If lvLogs.Items.Count <> 0 Then
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each lvItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                        lvItem.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If

                    If Not (lvLogs.Items.Count = 0) Then
                        Dim i As System.Windows.Forms.ListViewItem
                        For Each i In Me.lvLogs.Items
                            i.UseItemStyleForSubItems = False
                            i.SubItems(0).BackColor = Color.Gainsboro
                            i.SubItems(2).BackColor = Color.Gainsboro
                            i.SubItems(4).BackColor = Color.Gainsboro
                            i.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If

                    ' Read step marked done; the write step waits for the loop below.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing
                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24
                    Dim i1 As System.Windows.Forms.ListViewItem
                    For Each i1 In Me.lvLogs.Items
                        If i1.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                            ' Counts attempts, so the label shows rows tried, not rows saved.
                            CountWrite = CountWrite + 1
                            LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    ' Culture-dependent conversion of the dd/MM/yyyy text; a
                                    ' failure is caught per row.
                                    Dim VD As Date = i1.SubItems(5).Text

                                    ' The four-digit year followed by the day of the year padded
                                    ' to three digits, as an Integer.
                                    Dim CodeJour As Integer = VD.Year & VD.DayOfYear.ToString.PadLeft(3, "0")

                                    With ClassCon.mycommand
                                        .Connection = ClassCon.sqlcon
                                        .Parameters.Clear()
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                        .Parameters.AddWithValue("@cod_soc", i1.SubItems(0).Text)
                                        .Parameters.AddWithValue("@enroll_id", i1.SubItems(2).Text)
                                        .Parameters.AddWithValue("@jour", i1.SubItems(5).Text)
                                        .Parameters.AddWithValue("@heure", i1.SubItems(6).Text)
                                        .Parameters.AddWithValue("@num_point", i1.SubItems(7).Text)
                                        .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                ElseIf My.Settings.plat_form = 1 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        .Parameters.Clear()
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                        .Parameters.AddWithValue("p_cod_soc", i1.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_num_carte", i1.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_jour", i1.SubItems(5).Text)
                                        .Parameters.AddWithValue("p_heure", i1.SubItems(6).Text)
                                        .Parameters.AddWithValue("p_num_point", i1.SubItems(7).Text)
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ClassCon.ORAcommand
                                        .Connection = ClassCon.sqlORA
                                        .Parameters.Clear()
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                        .Parameters.AddWithValue("p_cod_soc", i1.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_mat_pers", i1.SubItems(1).Text)
                                        .Parameters.AddWithValue("p_h_point", i1.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_min_point", i1.SubItems(6).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("p_days", i1.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_months", i1.SubItems(5).Text.Substring(3, 2))
                                        ' Characters 8 and 9 of dd/MM/yyyy are the last two year
                                        ' digits.
                                        .Parameters.AddWithValue("p_years", i1.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("p_n_carte", i1.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_num_pointeuse", i1.SubItems(7).Text)
                                        .Parameters.AddWithValue("p_cod_reg", If(CStr(i1.Tag), ""))
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                End If
                                i1.SubItems(8).BackColor = Color.DarkSeaGreen

                            Catch ex As Exception
                                ' The same optional append to the strPath log under
                                ' str_startup_path as in the TFT branch.
                                If My.Settings.back_report = "back_report" Then
                                    ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim tw As New StreamWriter(ClassCon.myExportFile, True)
                                    tw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    tw.Close()
                                End If
                                ' A salmon status cell marks the failed row; the next row is still
                                ' tried.
                                i1.SubItems(8).BackColor = Color.Salmon
                            End Try

                        End If
                    Next
                    ' Marked done regardless of failed rows.
                    Pic2B.Image = My.Resources.ok24

                Else
                    ' As above, a nonzero code marks a failed read and zero an empty terminal.
                    axCZKEM5.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If
                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        End If
                    End If
                    ' Toolbar and loading panel are restored on this no-data or error path.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If

                Finally
                ' Readers are closed and the terminal enabled again on every exit from this
                ' branch's Try.
                ClassCon.CloseReaders()
                axCZKEM5.EnableDevice(iMachineNumber5, True)
                End Try

        End Select
    End Sub
End Class
