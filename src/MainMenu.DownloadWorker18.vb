' Downloads the attendance records held by the terminal in row 17 of ListDevicesConnection, shows
' them in lvLogs, and inserts each one into the database chosen by My.Settings.plat_form. The
' DoWork handler first moves itself onto the form's thread. It then drops this terminal's earlier
' rows and reads records until the terminal reports none left, adding to each a name, sex, service
' and codes looked up through the shared ClassCon commands. After styling the list, a second pass
' writes every row of this terminal and colours column 8 by the result, while the terminal stays
' disabled until Finally re-enables it.
Imports System.ComponentModel

Partial Public Class MainMenu
    Inherits Form

    ''' <summary>
    ''' BackgroundWorker18 raises this event on a pool thread, where InvokeRequired is True, so the
    ''' handler calls itself through Invoke on the form thread with the same sender and e, then
    ''' returns. Invoke waits for the call to finish, so the worker's DoWork ends only after the
    ''' whole read and write pass has run on the form thread.
    ''' </summary>
    Private Sub BackgroundWorker18_DoWork(ByVal sender As Object, _
        ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker18.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker18_DoWork), sender, e) : Exit Sub
        '~~~~~~~~~~~~~~~~
        Dim bkgCheckDevices As New BackgroundWorker
        ' A new BackgroundWorker is built and handed to BackgroundProcessLogicMethod before the
        ' terminal is touched.
        Call BackgroundProcessLogicMethod(bkgCheckDevices)

        ' Number of records read in this run. It feeds LblReadCount and is the denominator of
        ' LblWriteCount, and since only the read loop raises it, it stays 0 when nothing is read.
        Dim TotalCnt As Integer = 0

        ' Filled by GetLastError only when sReadLogData is False. A non-zero code means a failed
        ' read, and zero means an empty terminal.
        Dim idwErrorCode As Integer

        ' Number of rows whose insert has been attempted, counting successes and failures alike.
        ' Integer locals start at 0.
        Dim myCurrentCount As Integer

        ' SubItems(3) of the terminal row names its family. For TFT and IFace the log is read with
        ' SSR_GetGeneralLogData, which gives the enroll ID as a String plus seconds and a work
        ' code. Any other value falls to the Else branch, which reads with GetGeneralLogData and
        ' gets an Integer enroll number. VB's Or evaluates both comparisons.
        If ListDevicesConnection.Items(17).SubItems(3).Text = "TFT" _
        Or ListDevicesConnection.Items(17).SubItems(3).Text = "IFace" _
        Then 'TFT/IFace Chek IN/Out

            Dim strEnrollID As String = ""
            ' These are filled ByRef by each SSR_GetGeneralLogData call and overwritten by the
            ' next one. Only the enroll ID, date, hour and minute reach the list.
            Dim myVerifyMode, myInOutMode, myYear, myMonth, myDay, myHour, myMinute, mySecond, myWorkcode As Integer
            Dim copyListView6 As New ListViewItem("Items", 0)
            ' Rows from an earlier download of this terminal are removed first, matched on column
            ' 7 against SubItems(2) of the terminal row, so a new download does not duplicate
            ' them. Rows of other terminals stay. ToArray takes a snapshot, so Remove does not
            ' disturb the enumeration of lvLogs.Items.
            If lvLogs.Items.Count <> 0 Then

                Dim item1 As ListViewItem
                For Each item1 In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item1.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then
                        item1.Remove()
                    End If
                Next
            End If

            ' The terminal is disabled for the whole read and write pass. The Finally block at the
            ' end of this branch re-enables it on every exit from the Try, including an exception
            ' thrown by a lookup.
            axCZKEM18.EnableDevice(iMachineNumber18, False) 'disable the device
            Try

            ' sReadLogData selects between the read-and-write path and the error report in the
            ' Else branch below.
            If sReadLogData Then 'if you want to read All Attendance Logs
                ' Each call moves to the next stored record and fills the ByRef variables,
                ' returning False when none remains. The body therefore runs once per record, in
                ' the terminal's order.
                Do While axCZKEM18.SSR_GetGeneralLogData(iMachineNumber18, _
                       strEnrollID, myVerifyMode, myInOutMode, myYear, myMonth, _
                       myDay, myHour, myMinute, mySecond, myWorkcode)

                    ' These locals are declared inside the loop and start as Nothing for every
                    ' record. A person missing from the database gets empty cells rather than the
                    ' previous record's values.
                    Dim listviewItemLastname As String = Nothing
                    Dim listviewItemSEXE As String = Nothing
                    Dim listviewServiceName As String = Nothing


                    Dim listviewItemCod_Soc As String = Nothing


                    Dim CodReg As String = Nothing


                    Dim listviewItemMat_Pers As String = Nothing

                    ' plat_form 0 looks the enroll ID up in V_PERS through mycommand and sqlcon.
                    ' Values 1 and 2 use ORAcommand and sqlORA against PERSONNEL-based tables. Any
                    ' other value skips the lookup and leaves every person field Nothing.
                    If My.Settings.plat_form = 0 Then
                        ' ClassCon.mycommand is one shared command reused for every query and
                        ' insert, so its Connection, CommandText and parameters are set again
                        ' before each use.
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()

                            ' In single-company mode the search is limited to the company code in
                            ' SubItems(7) of the terminal row. In multi-company mode any company
                            ' matches, and the fifth column returns the person's COD_SOC for
                            ' column 0.
                            If My.Settings.multi_cmp_mode = False Then
                                ' The ? placeholders are positional. Values bind in the order of
                                ' the AddWithValue calls, and the @ names are only labels, so the
                                ' calls must keep the order of the placeholders.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", strEnrollID.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", strEnrollID.ToString)
                            End If

                        End With

                        'you must enter here your command text

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        ' When several rows match, each one overwrites the variables and the last
                        ' one wins. When none match, the variables stay Nothing.
                        While ClassCon.SQLread.Read

                            listviewItemLastname = ClassCon.SQLread(0).ToString
                            listviewItemSEXE = ClassCon.SQLread(1).ToString
                            listviewItemMat_Pers = ClassCon.SQLread(2).ToString
                            listviewServiceName = ClassCon.SQLread(3).ToString

                            If My.Settings.multi_cmp_mode = True Then
                                listviewItemCod_Soc = ClassCon.SQLread(4).ToString
                            End If

                        End While

                        ' The reader is closed before anything else runs, so the shared command
                        ' and connection are free for the next query or insert.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without card mapping, the enroll ID is the MAT_PERS itself, left-padded
                        ' with zeros to matricule_length. With a length of 6, enroll ID 42 becomes
                        ' 000042, and an ID already that long is passed unchanged.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                ' The name is NOM_PERS and PRN_PERS joined by a space with ||. The
                                ' service label comes from a correlated subquery on SERVICE
                                ' matched by company and service code.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                                .Parameters.AddWithValue("p_mat_pers", strEnrollID.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            'you must enter here your command text

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read

                                listviewItemLastname = ClassCon.SQLReadORA(0).ToString
                                listviewItemSEXE = ClassCon.SQLReadORA(1).ToString
                                listviewServiceName = ClassCon.SQLReadORA(2).ToString

                            End While

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            'REG_CARTE must be unique
                            With ClassCon.ORAcommand
                                ' With card mapping the lookup takes two queries. The padded
                                ' enroll ID is treated as a card number in point_personnel to find
                                ' COD_SOC and MAT_PERS, and those keys then fetch the name, sex
                                ' and service from PERSONNEL.
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()


                                ' rownum=1 keeps only the first matching card row. When
                                ' disabled_pers is True, the card row counts only if its PERSONNEL
                                ' row has ACTIVE = 'O'; otherwise the record gets no company,
                                ' matricule or name.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("p_num_carte", strEnrollID.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            'you must enter here your command text

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read

                                listviewItemCod_Soc = ClassCon.SQLReadORA(0).ToString
                                listviewItemMat_Pers = ClassCon.SQLReadORA(1).ToString

                            End While

                            ClassCon.SQLReadORA.Close()
                            ' The first reader is closed and its parameters cleared before the
                            ' same ORAcommand is given the detail query.
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA

                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                ' If(..., "") binds an empty string when the card lookup returned
                                ' no row, so each parameter of the detail query has a value.
                                .Parameters.AddWithValue("p_cod_soc", If(listviewItemCod_Soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(listviewItemMat_Pers, ""))

                            End With

                            'you must enter here your command text

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read

                                listviewItemLastname = ClassCon.SQLReadORA(0).ToString
                                listviewItemSEXE = ClassCon.SQLReadORA(1).ToString
                                listviewServiceName = ClassCon.SQLReadORA(2).ToString

                            End While

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        'REG_CARTE must be unique
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()

                            ' plat_form 2 maps cards through PERS_CARTE. Here the enroll ID is
                            ' bound as the terminal gave it, without padding or rownum, so when
                            ' several cards match, the While loop keeps the last row.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                            .Parameters.AddWithValue("p_n_carte", strEnrollID)

                        End With

                        'you must enter here your command text

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read

                            listviewItemCod_Soc = ClassCon.SQLReadORA(0).ToString
                            listviewItemMat_Pers = ClassCon.SQLReadORA(1).ToString

                        End While

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()


                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA

                            ' This schema uses PREN_PERS, SEXE, COD_SERV and LIB_SERV in place of
                            ' the plat_form 1 names. It also returns COD_REG, which is filled only
                            ' on this platform and goes to column 8.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.AddWithValue("p_cod_soc", If(listviewItemCod_Soc, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(listviewItemMat_Pers, ""))

                        End With

                        'you must enter here your command text

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read

                            listviewItemLastname = ClassCon.SQLReadORA(0).ToString
                            CodReg = ClassCon.SQLReadORA(1).ToString
                            listviewItemSEXE = ClassCon.SQLReadORA(2).ToString
                            listviewServiceName = ClassCon.SQLReadORA(3).ToString


                        End While

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If


                    'Very Important
                    '-----------------------------------------
                    'Description for this acttion
                    'When We get Excuted information captured from the devices
                    'and also we are getting this information from the database of the devices

                    'so after we get the information we sotored soma variables took from the devices and database
                    'we start with the information need to be insert - here -
                    'so depend on Biomtric device we can make with Directly information what we wants to be inserted in the database
                    'for yuor database 

                    'so be carful and think about each variable taked from the Biometric devics
                    'if you do some things like this
                    '-----------------------------The samples------------------------------
                    'your command textsample = strEnrollID.ToString needs = [strEnrollID] only "needs" this variable
                    '________otherwise if you need more other information you have to change some coding lines


                    With lvLogs
                        ' Column 0 is the company code. It comes from the device row only when
                        ' there is one company (or plat_form 1) and no card mapping (plat_form 0 maps no cards); otherwise it is the code found
                        ' by lookup, which may be Nothing.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(17).SubItems(7).Text)
                            Else
                                .Items.Add(listviewItemCod_Soc)
                            End If

                        Else
                            .Items.Add(listviewItemCod_Soc)
                        End If


                        ' addList1 is the SubItems collection of the row just added, whose
                        ' sub-item 0 is the text passed to Items.Add. The adds below fix the
                        ' column layout the rest of the method indexes: 1 matricule, 2 enroll ID,
                        ' 3 name, 4 service, 5 date, 6 time, 7 terminal identifier, 8 COD_REG.
                        Dim addList1 = .Items(.Items.Count - 1).SubItems

                        ' Column 1 is the looked-up MAT_PERS. The exception is plat_form 1 without
                        ' card mapping, where it is the zero-padded enroll ID that served as the
                        ' key.
                        If My.Settings.plat_form = 0 Then
                            addList1.Add(listviewItemMat_Pers)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                addList1.Add(strEnrollID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                addList1.Add(listviewItemMat_Pers)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            addList1.Add(listviewItemMat_Pers)
                        End If

                        'so all information that you have tok in the data base will be good 
                        'to add to listviewitem or datagridview
                        addList1.Add(strEnrollID.ToString)


                        ' Column 3 is the name; the styling passes below bold it and move the
                        ' SkyBlue highlight within this column.
                        addList1.Add(listviewItemLastname)
                        ' The counters move once per record read, and the write label resets to 0
                        ' of the new total until the write pass starts.
                        TotalCnt = TotalCnt + 1
                        LblReadCount.Text = TotalCnt & " ligne(s)"
                        LblWriteCount.Text = "0" & "/" & TotalCnt & " ligne(s)"

                        addList1.Add(listviewServiceName)
                        ' Day and month are padded to two digits and the year is written as is,
                        ' giving dd/MM/yyyy. The write pass parses this text, and for plat_form 2
                        ' it cuts it at fixed offsets, so the format must stay unchanged.
                        addList1.Add(myDay.ToString("00") & "/" & myMonth.ToString("00") & "/" & myYear.ToString)
                        ' Hour and minute are padded to two digits, so hour 8 and minute 5 give
                        ' 08:05. Seconds are not kept.
                        addList1.Add(myHour.ToString("00") & ":" & myMinute.ToString("00"))
                        ' Column 7 holds the terminal identifier. Later loops use it to tell this
                        ' terminal's rows from others, and it is inserted as the terminal number.
                        addList1.Add(ListDevicesConnection.Items(17).SubItems(2).Text)
                        ' Column 8 holds the COD_REG. Its background later shows the write result:
                        ' DarkSeaGreen on success, Salmon on failure.
                        addList1.Add(If(CodReg, ""))


                        ' Image 0 is used for "Homme" or "M" and image 1 for "Femme" or "F". Image
                        ' 2 covers anything else, including Nothing when the person was not found.
                        If listviewItemSEXE = "Homme" Or listviewItemSEXE = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf listviewItemSEXE = "Femme" Or listviewItemSEXE = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                Loop
                If lvLogs.Items.Count <> 0 Then
                    Dim item3 As ListViewItem
                    For Each item3 In lvLogs.Items
                        If item3.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then

                            ' UseItemStyleForSubItems must be False, or the sub-item's own
                            ' BackColor and Font are ignored in favour of the row's style.
                            item3.UseItemStyleForSubItems = False

                            ' SubItems(6) of the terminal row holds a colour as three groups of
                            ' three digits for red, green and blue, so 255128000 gives (255, 128,
                            ' 0). The substrings convert implicitly to Integer, so the text needs
                            ' at least nine characters, each group between 0 and 255.
                            item3.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(17).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(17).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(17).SubItems(6).Text.Substring(6, 3))
                        End If

                        ' In VB a String compared to Nothing with = is also equal when it is "",
                        ' so rows with an empty name keep the normal font.
                        If Not item3.SubItems(3).Text = Nothing Then
                            item3.SubItems(3).Font = New Font("Tahoma", 8.0!, FontStyle.Bold)
                        End If
                    Next

                End If
                ' Scrolls to the newest row and marks it. Every other row's name cell is set back
                ' to White, so only one row is highlighted.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                For Each item3 In lvLogs.Items
                    item3.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 of every row, not only this terminal's rows, are painted
                ' Gainsboro, shading alternate columns across the list.
                If lvLogs.Items.Count <> 0 Then
                    Dim item2 As ListViewItem
                    For Each item2 In lvLogs.Items

                        item2.UseItemStyleForSubItems = False
                        item2.SubItems(0).BackColor = Color.Gainsboro
                        item2.SubItems(2).BackColor = Color.Gainsboro
                        item2.SubItems(4).BackColor = Color.Gainsboro
                        item2.SubItems(6).BackColor = Color.Gainsboro

                    Next

                End If

                ' The progress pictures move from the read step to the write step. The first step
                ' gets the ok image, the arrow moves to the second step, and that step shows the
                ' waiting image until the write loop ends.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                Dim item As ListViewItem
                ' The write pass inserts only rows whose column 7 matches this terminal. Each
                ' insert has its own Try, so a failed row is logged and coloured Salmon, and the
                ' loop goes on with the next row.
                For Each item In lvLogs.Items

                    If item.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then

                        ' The label shows the attempt number before the insert runs, so it
                        ' advances even for rows that then fail.
                        myCurrentCount = myCurrentCount + 1
                        LblWriteCount.Text = myCurrentCount & "/" & TotalCnt & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' The date text converts to DateTime through the current culture,
                                ' so that culture's day and month order must match the dd/MM/yyyy
                                ' text. A conversion failure is caught like a failed insert.
                                Dim myTransDateTime1 As DateTime = item.SubItems(5).Text()
                                ' CodeJour joins the year with the day of the year padded to three
                                ' digits, then reads the result as an Integer. Year YYYY on its
                                ' 45th day gives YYYY045.
                                Dim CodeJour As Integer = myTransDateTime1.Year & myTransDateTime1.DayOfYear.ToString.PadLeft(3, "0")

                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .Parameters.Clear()

                                    ' CodeJour and the mouchard value 'A' are written into the SQL
                                    ' text itself. The five ? values bind in order: company,
                                    ' enroll ID, date text, time text and terminal identifier.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,'" & CodeJour & "','A')"
                                    .Parameters.AddWithValue("@cod_soc", (item.SubItems(0)).Text)
                                    .Parameters.AddWithValue("@enroll_id", (item.SubItems(2)).Text)
                                    .Parameters.AddWithValue("@jour", (item.SubItems(5)).Text)
                                    .Parameters.AddWithValue("@heure", (item.SubItems(6)).Text)
                                    .Parameters.AddWithValue("@num_point", (item.SubItems(7)).Text)

                                    'you must enter here your command text

                                    .ExecuteNonQuery()
                                    .Parameters.Clear()

                                End With

                            ElseIf My.Settings.plat_form = 1 Then

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()

                                    ' REF and IND are written as the literal '0'. The other five
                                    ' values come from columns 0, 2, 5, 6 and 7 of the row.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'" & 0 & "','" & 0 & "')"
                                    .Parameters.AddWithValue("p_cod_soc", (item.SubItems(0)).Text)
                                    .Parameters.AddWithValue("p_num_carte", (item.SubItems(2)).Text)
                                    .Parameters.AddWithValue("p_jour", (item.SubItems(5)).Text)
                                    .Parameters.AddWithValue("p_heure", (item.SubItems(6)).Text)
                                    .Parameters.AddWithValue("p_num_point", (item.SubItems(7)).Text)

                                    'you must enter here your command text

                                    .ExecuteNonQuery()
                                    .Parameters.Clear()

                                End With
                            ElseIf My.Settings.plat_form = 2 Then


                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()

                                    ' POINTER_IND takes the date and time as separate fields.
                                    ' NAT_POINT and NUM_POINT get empty literals, ETAT_IND gets
                                    ' 'I' and TYP_VALID gets 'M', and the rest are bound from the
                                    ' row.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'" & "" & "',:p_cod_reg,'I','','M')"
                                    .Parameters.AddWithValue("p_cod_soc", (item.SubItems(0)).Text)
                                    .Parameters.AddWithValue("p_mat_pers", (item.SubItems(1)).Text)
                                    ' The time and date are cut at fixed offsets: 08:05 gives hour
                                    ' 08 and minute 05. In dd/MM/yyyy the day starts at 0 and the
                                    ' month at 3, and Substring(8, 2) takes the last two digits of
                                    ' a four-digit year.
                                    .Parameters.AddWithValue("p_h_point", (item.SubItems(6).Text.Substring(0, 2)))
                                    .Parameters.AddWithValue("p_min_point", (item.SubItems(6).Text.Substring(3, 2)))
                                    .Parameters.AddWithValue("p_days", (item.SubItems(5).Text.Substring(0, 2)))
                                    .Parameters.AddWithValue("p_months", (item.SubItems(5).Text.Substring(3, 2)))
                                    .Parameters.AddWithValue("p_years", (item.SubItems(5).Text.Substring(8, 2)))
                                    .Parameters.AddWithValue("p_n_carte", (item.SubItems(2)).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", (item.SubItems(7).Text))
                                    ' COD_REG comes from column 8, which holds "" when no
                                    ' PERSONNEL row was found.
                                    .Parameters.AddWithValue("p_cod_reg", (item.SubItems(8).Text))

                                    'you must enter here your command text

                                    .ExecuteNonQuery()
                                    .Parameters.Clear()

                                End With
                            End If
                            ' The row turns DarkSeaGreen only when ExecuteNonQuery returns without
                            ' throwing.
                            item.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' Both shared commands are cleared because the failure may have come
                            ' from either one, so no parameter of the failed row stays attached.
                            If ClassCon.mycommand IsNot Nothing Then ClassCon.mycommand.Parameters.Clear()
                            If ClassCon.ORAcommand IsNot Nothing Then ClassCon.ORAcommand.Parameters.Clear()
                            ' Failures go to a file only when back_report holds the text
                            ' "back_report". The file path is str_startup_path, then strPath, then
                            ' .log, opened in append mode, so each failure adds one line with the
                            ' date, time and message.
                            If My.Settings.back_report = "back_report" Then

                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"

                                Dim file As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                file.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                file.Close() 'Close The IO System File StreamWriter.
                            End If
                            ' Salmon in column 8 marks the failed row, which stays in the list.
                            item.SubItems(8).BackColor = Color.Salmon
                        End Try


                    End If
                Next
                ' This runs once the write loop has gone through every row, whatever the number of
                ' failures.
                Pic2B.Image = My.Resources.ok24
            Else
                ' With sReadLogData False, the terminal's last error code tells a failed read from
                ' a terminal with no records. The message boxes appear only when GetMessageBox is
                ' True.
                axCZKEM18.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then

                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                Else

                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                ' Only this branch gives back the toolbar and hides the loading panel, since
                ' nothing was downloaded.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If

            Finally
                ' Readers left open by an exception are closed, and the terminal is enabled again.
                ' This happens after a full pass, after the error branch, and when an exception
                ' leaves the Try.
                ClassCon.CloseReaders()
                axCZKEM18.EnableDevice(iMachineNumber18, True) 'enable the device
            End Try

        Else ' F18/Silk Check IN/Out

            ' The GetGeneralLogData path returns the enroll number as an Integer, with no seconds
            ' or work code. Apart from the lookups noted below, the steps mirror the TFT/IFace
            ' branch.
            Dim dwTMachineNumber18, dwEnrollNumber18, dwEMachineNumber18, dwVerifyMode18, dwInOutMode18, dwYear18, dwMonth18, dwDay18, dwHour18, dwMinute18 As Integer
            Dim copyListView6 As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then

                Dim item1 As ListViewItem
                ' As in the first branch, this terminal's earlier rows are removed through a
                ' ToArray snapshot so the enumeration survives each Remove.
                For Each item1 In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item1.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then
                        item1.Remove()
                    End If
                Next
            End If

            ' The terminal stays disabled through the read and write, and the Finally at the end
            ' of this branch re-enables it.
            axCZKEM18.EnableDevice(iMachineNumber18, False) 'disable the device
            Try

            If sReadLogData Then

                ' Each call fills the ByRef Integers with the next record and returns False once
                ' the log is exhausted.
                Do While axCZKEM18.GetGeneralLogData(iMachineNumber18, _
                       dwTMachineNumber18, dwEnrollNumber18, dwEMachineNumber18, _
                        dwVerifyMode18, dwInOutMode18, dwYear18, dwMonth18, _
                        dwDay18, dwHour18, dwMinute18)

                    ' These are reset to Nothing for every record, so an unknown person does not
                    ' inherit the previous record's data.
                    Dim listviewItemLastname As String = Nothing
                    Dim listviewItemSEXE As String = Nothing
                    Dim listviewServiceName As String = Nothing


                    Dim listviewItemCod_Soc As String = Nothing


                    Dim CodReg As String = Nothing


                    Dim listviewItemMat_Pers As String = Nothing

                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()

                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                                ' The Integer enroll number is converted with ToString and carries
                                ' no leading zeros, so 42 is bound as 42.
                                .Parameters.AddWithValue("@enroll_id", dwEnrollNumber18.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", dwEnrollNumber18.ToString)
                            End If

                        End With

                        'you must enter here your command text

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        While ClassCon.SQLread.Read

                            listviewItemLastname = ClassCon.SQLread(0).ToString
                            listviewItemSEXE = ClassCon.SQLread(1).ToString
                            listviewItemMat_Pers = ClassCon.SQLread(2).ToString
                            listviewServiceName = ClassCon.SQLread(3).ToString

                            If My.Settings.multi_cmp_mode = True Then
                                listviewItemCod_Soc = ClassCon.SQLread(4).ToString
                            End If

                        End While

                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then
                        If My.Settings.corresp_mat_pers = False Then

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                                ' For plat_form 1 without card mapping, the number is padded to
                                ' matricule_length before it serves as MAT_PERS.
                                .Parameters.AddWithValue("p_mat_pers", dwEnrollNumber18.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            'you must enter here your command text

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read

                                listviewItemLastname = ClassCon.SQLReadORA(0).ToString
                                listviewItemSEXE = ClassCon.SQLReadORA(1).ToString
                                listviewServiceName = ClassCon.SQLReadORA(2).ToString

                            End While

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            'REG_CARTE must be unique
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    ' With disabled_pers True, only card rows whose PERSONNEL row
                                    ' has ACTIVE = 'O' are accepted.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("p_num_carte", dwEnrollNumber18.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            'you must enter here your command text

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read

                                listviewItemCod_Soc = ClassCon.SQLReadORA(0).ToString
                                listviewItemMat_Pers = ClassCon.SQLReadORA(1).ToString

                            End While

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA

                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                ' Empty strings stand in for keys the card lookup did not find.
                                .Parameters.AddWithValue("p_cod_soc", If(listviewItemCod_Soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(listviewItemMat_Pers, ""))

                            End With

                            'you must enter here your command text

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read

                                listviewItemLastname = ClassCon.SQLReadORA(0).ToString
                                listviewItemSEXE = ClassCon.SQLReadORA(1).ToString
                                listviewServiceName = ClassCon.SQLReadORA(2).ToString

                            End While

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        'REG_CARTE must be unique
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()

                            ' Unlike the TFT branch, this plat_form 2 lookup pads the card number
                            ' to matricule_length and keeps only the first row through rownum=1.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                            .Parameters.AddWithValue("p_n_carte", dwEnrollNumber18.ToString.PadLeft(My.Settings.matricule_length, "0"))

                        End With

                        'you must enter here your command text

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read

                            listviewItemCod_Soc = ClassCon.SQLReadORA(0).ToString
                            listviewItemMat_Pers = ClassCon.SQLReadORA(1).ToString

                        End While

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()


                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA

                            ' This query also returns COD_REG, which ends up in column 8 and is
                            ' sent by the plat_form 2 insert.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.AddWithValue("p_cod_soc", If(listviewItemCod_Soc, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(listviewItemMat_Pers, ""))

                        End With

                        'you must enter here your command text

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read

                            listviewItemLastname = ClassCon.SQLReadORA(0).ToString
                            CodReg = ClassCon.SQLReadORA(1).ToString
                            listviewItemSEXE = ClassCon.SQLReadORA(2).ToString
                            listviewServiceName = ClassCon.SQLReadORA(3).ToString


                        End While

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    End If


                    'Very Important
                    '-----------------------------------------
                    'Description for this acttion
                    'When We get Excuted information captured from the devices
                    'and also we are getting this information from the database of the devices

                    'so after we get the information we sotored soma variables took from the devices and database
                    'we start with the information need to be insert - here -
                    'so depend on Biomtric device we can make with Directly information what we wants to be inserted in the database
                    'for yuor database 

                    'so be carful and think about each variable taked from the Biometric devics
                    'if you do some things like this
                    '-----------------------------The samples------------------------------
                    'your command textsample = strEnrollID.ToString needs = [strEnrollID] only "needs" this variable
                    '________otherwise if you need more other information you have to change some coding lines


                    With lvLogs
                        ' Column 0 takes the device's company code only in single-company mode
                        ' (or plat_form 1) without card mapping (plat_form 0 maps no cards).
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(17).SubItems(7).Text)
                            Else
                                .Items.Add(listviewItemCod_Soc)
                            End If

                        Else
                            .Items.Add(listviewItemCod_Soc)
                        End If


                        ' The same column layout as the first branch applies, and the write pass
                        ' below depends on it: 1 matricule, 2 enroll ID, 3 name, 4 service, 5
                        ' date, 6 time, 7 terminal, 8 COD_REG.
                        Dim addList1 = .Items(.Items.Count - 1).SubItems

                        If My.Settings.plat_form = 0 Then
                            addList1.Add(listviewItemMat_Pers)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                ' plat_form 1 without mapping puts the padded number in column 1,
                                ' while column 2 keeps the plain ToString form.
                                addList1.Add(dwEnrollNumber18.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                addList1.Add(listviewItemMat_Pers)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            addList1.Add(listviewItemMat_Pers)
                        End If

                        'so all information that you have tok in the data base will be good 
                        'to add to listviewitem or datagridview
                        addList1.Add(dwEnrollNumber18.ToString)


                        addList1.Add(listviewItemLastname)
                        TotalCnt = TotalCnt + 1
                        LblReadCount.Text = TotalCnt & " ligne(s)"
                        LblWriteCount.Text = "0" & "/" & TotalCnt & " ligne(s)"

                        addList1.Add(listviewServiceName)
                        ' This builds the same two-digit dd/MM/yyyy text that the later Substring
                        ' offsets and the DateTime conversion expect.
                        addList1.Add(dwDay18.ToString("00") & "/" & dwMonth18.ToString("00") & "/" & dwYear18.ToString)
                        addList1.Add(dwHour18.ToString("00") & ":" & dwMinute18.ToString("00"))
                        addList1.Add(ListDevicesConnection.Items(17).SubItems(2).Text)
                        ' Column 8 gets "" rather than Nothing when no COD_REG was read, so the
                        ' later Substring-free bind still has text.
                        addList1.Add(If(CodReg, ""))


                        ' The image choice is the same as in the first branch: 0 for male codes, 1
                        ' for female codes, and 2 for anything else or for a person not found.
                        If listviewItemSEXE = "Homme" Or listviewItemSEXE = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf listviewItemSEXE = "Femme" Or listviewItemSEXE = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With

                Loop

                If lvLogs.Items.Count <> 0 Then
                    Dim item3 As ListViewItem
                    For Each item3 In lvLogs.Items
                        If item3.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then

                            item3.UseItemStyleForSubItems = False

                            ' The colour text is split into three-digit red, green and blue
                            ' groups, as in the first branch.
                            item3.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(17).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(17).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(17).SubItems(6).Text.Substring(6, 3))
                        End If

                        ' The = Nothing test also matches "", so only names with text are bolded.
                        If Not item3.SubItems(3).Text = Nothing Then
                            item3.SubItems(3).Font = New Font("Tahoma", 8.0!, FontStyle.Bold)
                        End If
                    Next

                End If
                ' Marks the newest row and clears the highlight from every other row.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                ' Every row's name cell is reset to White before the newest row gets SkyBlue.
                For Each item3 In lvLogs.Items
                    item3.SubItems(3).BackColor = Color.White
                Next

                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Alternate columns of all rows are shaded Gainsboro after each download.
                If lvLogs.Items.Count <> 0 Then
                    Dim item2 As ListViewItem
                    For Each item2 In lvLogs.Items

                        item2.UseItemStyleForSubItems = False
                        item2.SubItems(0).BackColor = Color.Gainsboro
                        item2.SubItems(2).BackColor = Color.Gainsboro
                        item2.SubItems(4).BackColor = Color.Gainsboro
                        item2.SubItems(6).BackColor = Color.Gainsboro

                    Next

                End If

                ' The pictures switch to show the read step done and the write step waiting.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                Dim item As ListViewItem
                ' Only this terminal's rows are written, each in its own Try, so one failed insert
                ' does not stop the rest.
                For Each item In lvLogs.Items

                    If item.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then

                        myCurrentCount = myCurrentCount + 1
                        LblWriteCount.Text = myCurrentCount & "/" & TotalCnt & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim myTransDateTime1 As DateTime = item.SubItems(5).Text()
                                ' CodeJour is the year followed by the three-digit day of the
                                ' year, such as YYYY045 for the 45th day.
                                Dim CodeJour As Integer = myTransDateTime1.Year & myTransDateTime1.DayOfYear.ToString.PadLeft(3, "0")

                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .Parameters.Clear()

                                    ' The ? values bind by position, in the order of the
                                    ' AddWithValue calls below.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,'" & CodeJour & "','A')"
                                    .Parameters.AddWithValue("@cod_soc", (item.SubItems(0)).Text)
                                    .Parameters.AddWithValue("@enroll_id", (item.SubItems(2)).Text)
                                    .Parameters.AddWithValue("@jour", (item.SubItems(5)).Text)
                                    .Parameters.AddWithValue("@heure", (item.SubItems(6)).Text)
                                    .Parameters.AddWithValue("@num_point", (item.SubItems(7)).Text)

                                    'you must enter here your command text

                                    .ExecuteNonQuery()
                                    .Parameters.Clear()

                                End With

                            ElseIf My.Settings.plat_form = 1 Then

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()

                                    ' REF and IND are fixed at '0'.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'" & 0 & "','" & 0 & "')"
                                    .Parameters.AddWithValue("p_cod_soc", (item.SubItems(0)).Text)
                                    .Parameters.AddWithValue("p_num_carte", (item.SubItems(2)).Text)
                                    .Parameters.AddWithValue("p_jour", (item.SubItems(5)).Text)
                                    .Parameters.AddWithValue("p_heure", (item.SubItems(6)).Text)
                                    .Parameters.AddWithValue("p_num_point", (item.SubItems(7)).Text)

                                    'you must enter here your command text

                                    .ExecuteNonQuery()
                                    .Parameters.Clear()

                                End With
                            ElseIf My.Settings.plat_form = 2 Then


                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()

                                    ' Fixed literals fill NAT_POINT, ETAT_IND, NUM_POINT and
                                    ' TYP_VALID, and the date and time parts are bound separately.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'" & "" & "',:p_cod_reg,'I','','M')"
                                    .Parameters.AddWithValue("p_cod_soc", (item.SubItems(0)).Text)
                                    .Parameters.AddWithValue("p_mat_pers", (item.SubItems(1)).Text)
                                    .Parameters.AddWithValue("p_h_point", (item.SubItems(6).Text.Substring(0, 2)))
                                    .Parameters.AddWithValue("p_min_point", (item.SubItems(6).Text.Substring(3, 2)))
                                    .Parameters.AddWithValue("p_days", (item.SubItems(5).Text.Substring(0, 2)))
                                    .Parameters.AddWithValue("p_months", (item.SubItems(5).Text.Substring(3, 2)))
                                    ' Offset 8 of the dd/MM/yyyy text gives the last two digits of
                                    ' the year.
                                    .Parameters.AddWithValue("p_years", (item.SubItems(5).Text.Substring(8, 2)))
                                    .Parameters.AddWithValue("p_n_carte", (item.SubItems(2)).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", (item.SubItems(7).Text))
                                    .Parameters.AddWithValue("p_cod_reg", (item.SubItems(8).Text))

                                    'you must enter here your command text

                                    .ExecuteNonQuery()
                                    .Parameters.Clear()

                                End With
                            End If
                            ' DarkSeaGreen marks a row whose insert completed.
                            item.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' Parameters on both shared commands are dropped after a failure,
                            ' before the next row.
                            If ClassCon.mycommand IsNot Nothing Then ClassCon.mycommand.Parameters.Clear()
                            If ClassCon.ORAcommand IsNot Nothing Then ClassCon.ORAcommand.Parameters.Clear()
                            ' The failure is appended to the .log file only when back_report
                            ' equals "back_report".
                            If My.Settings.back_report = "back_report" Then

                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"

                                Dim file As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                file.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                file.Close() 'Close The IO System File StreamWriter.
                            End If
                            ' Salmon marks the failed insert, and the loop continues.
                            item.SubItems(8).BackColor = Color.Salmon
                        End Try


                    End If
                Next
                ' The write step shows ok after the loop, even if some rows failed.
                Pic2B.Image = My.Resources.ok24
            Else
                ' A non-zero last error reports a failed read, and zero reports an empty terminal,
                ' each shown only when GetMessageBox is True.
                axCZKEM18.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then

                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                Else

                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                ' The toolbar is re-enabled and the loading panel hidden here because no write
                ' pass follows.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If

            Finally
                ' Open readers are closed and the terminal enabled again, whichever way the Try
                ' was left.
                ClassCon.CloseReaders()
                axCZKEM18.EnableDevice(iMachineNumber18, True) 'enable the device
            End Try

        End If

    End Sub


End Class
