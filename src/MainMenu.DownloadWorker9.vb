' Downloads the attendance records of the terminal in row 8 of ListDevicesConnection through
' axCZKEM9. Each record is enriched with personnel data from the back end chosen by plat_form,
' shown in LvLogs, and then inserted into that back end's attendance table. The DoWork handler
' clears this terminal's earlier rows and disables the terminal while it reads. It re-enables the
' terminal both on normal exit and before rethrowing an exception. The two Select branches differ
' mainly in the SDK read call: TFT and IFace terminals return a string user ID, other terminals an
' integer one. The fill pass and the write pass share the LvLogs column layout (0 company, 1
' matricule, 2 user ID, 3 name, 4 service, 5 date, 6 time, 7 terminal, 8 COD_REG), so changing one
' order means changing the other.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits Form

#Region "Read LOGS Data (Part 2)"

    ''' <summary>
    ''' Runs the whole download in one pass. It removes stale rows, reads each record and looks up
    ''' its person, adds a styled row, and then inserts every row tagged with this terminal. The
    ''' shared commands mycommand and ORAcommand, their connections and the readers SQLread and
    ''' SQLReadORA are reused for every lookup and insert.
    ''' </summary>
    Private Sub BackgroundWorker9_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker9.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker9_DoWork), sender, e) : Exit Sub
        ' A new BackgroundWorker is created here and passed to BackgroundProcessLogicMethod before
        ' the terminal is touched. It is not the BackgroundWorker9 that raised this event.
        Dim bgw As New BackgroundWorker
        BackgroundProcessLogicMethod(bgw)

        ' Counts the records read in this run. It is the denominator shown in both count labels.
        Dim iGLCount As Integer = 0
        ' Filled by GetLastError only when the read flag is false. It then decides between the
        ' failure message and the no-data message.
        Dim idwErrorCode As Int32
        ' Counts write attempts, both successful and failed. As a local it starts at 0 on every
        ' call.
        Dim CountWrite As Integer

        ' Row 8 of ListDevicesConnection describes this terminal. Sub-item 3 holds its type, 2 the
        ' tag copied into LvLogs column 7, 7 its company code and 6 a nine-digit colour text.
        Select Case (ListDevicesConnection.Items(8).SubItems(3).Text)
            Case = "TFT", "IFace"
                ' TFT and IFace terminals report the user ID as text, written into this variable
                ' by each SSR_GetGeneralLogData call.
                Dim TheNumberID As String = ""
                Dim lvItem As New ListViewItem("Items", 0)
                ' Out parameters of the read call. Verify mode, in/out mode, seconds and work code
                ' are filled but no column or insert uses them.
                Dim idwVerifyMode As Int32
                Dim idwInOutMode As Int32
                Dim idwYear As Int32
                Dim idwMonth As Int32
                Dim idwDay As Int32
                Dim idwHour As Int32
                Dim idwMinute As Int32
                Dim idwSecond As Int32
                Dim idwWorkCode As Integer
                ' Used only in the write pass: column 5 is parsed into TheDate to build CodeJour
                ' for plat_form 0.
                Dim TheDate As DateTime
                Dim CodeJour As Integer
                Dim strName As String
                Dim strSexe As String
                Dim strMatricule As String
                Dim strServiceDesignation As String
                Dim strSRV_ID_SOC As String
                Dim strCodReg As String

                ' Rows already in LvLogs from this terminal are removed so a repeated download
                ' does not duplicate them. Rows from other terminals stay.
                If LvLogs.Items.Count <> 0 Then
                    ' ToArray takes a snapshot first, because removing items while enumerating
                    ' LvLogs.Items directly would break the enumeration.
                    For Each itm As ListViewItem In LvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then itm.Remove()
                    Next
                End If
                ' The terminal stays disabled during the read. It is re-enabled after the Try
                ' block on normal completion, or in the Catch before the exception is rethrown.
                axCZKEM9.EnableDevice(Me.iMachineNumber9, False)
                Try
                ' When the flag is false nothing is read. The Else branch then reports the reason
                ' from the terminal's last error code.
                If CBool(sReadLogData) Then
                    ' Each True return puts the next record into the ByRef arguments. The loop
                    ' ends at the first False.
                    While axCZKEM9.SSR_GetGeneralLogData(Me.iMachineNumber9, TheNumberID, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkCode) = True
                        ' Every lookup result is reset before the next record, so a badge with no
                        ' database match cannot inherit the previous person's name, sex or
                        ' company.
                        strName = Nothing
                        strSexe = Nothing
                        strMatricule = Nothing
                        strServiceDesignation = Nothing
                        strSRV_ID_SOC = Nothing
                        strCodReg = Nothing
                        ' plat_form picks the back end. Value 0 uses the OleDb command on sqlcon
                        ' with V_PERS; 1 and 2 use the Oracle command on sqlORA, each with its own
                        ' table layout.
                        If My.Settings.plat_form = 0 Then
                            With mycommand
                                .Connection = sqlcon
                                ' OleDb binds '?' markers by position, so the parameter names are
                                ' ignored and the AddWithValue order must match the marker order.
                                .Parameters.Clear()
                                ' In single-company mode the person is searched inside the
                                ' terminal's company. In multi-company mode the search covers all
                                ' companies, and COD_SOC is read back as a fifth column.
                                If My.Settings.multi_cmp_mode = False Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                                    .Parameters.AddWithValue("@enroll_id", TheNumberID.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                    .Parameters.AddWithValue("@enroll_id", TheNumberID.ToString)
                                End If
                            End With
                            SQLread = mycommand.ExecuteReader
                            ' If several rows match, the last one read wins. If none match, all
                            ' fields stay Nothing.
                            While SQLread.Read = True
                                strName = SQLread(0).ToString
                                strSexe = SQLread(1).ToString
                                strMatricule = SQLread(2).ToString
                                strServiceDesignation = SQLread(3).ToString
                                If My.Settings.multi_cmp_mode = True Then
                                    strSRV_ID_SOC = SQLread(4).ToString
                                End If
                            End While
                            ' The reader is closed before mycommand is reused on sqlcon, both for
                            ' the next record and for the inserts in the write pass.
                            SQLread.Close()
                            mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            ' Without card correspondence the user ID is used directly as the
                            ' matricule, padded with zeros to matricule_length. For example, ID 42
                            ' with length 6 becomes 000042.
                            If My.Settings.corresp_mat_pers = False Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    ' Name and first name are joined with a space. The service
                                    ' label comes from a correlated subquery matching COD_SOC and
                                    ' COD_SRV.
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                                    .Parameters.AddWithValue("p_mat_pers", TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read = True
                                    strName = SQLReadORA(0).ToString
                                    strSexe = SQLReadORA(1).ToString
                                    strServiceDesignation = SQLReadORA(2).ToString
                                Loop
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            Else
                                ' With card correspondence the padded user ID is a card number.
                                ' The first query maps it to a company and matricule in
                                ' point_personnel, and the second reads that person from
                                ' PERSONNEL.
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    ' With disabled_pers set, a card only matches when its person
                                    ' has ACTIVE = 'O'. Cards of other staff then yield no
                                    ' company, matricule or name.
                                    If My.Settings.disabled_pers = False Then
                                        ' rownum=1 returns at most one card row, so the loop below
                                        ' sets company and matricule at most once.
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.AddWithValue("p_num_carte", TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read = True
                                    strSRV_ID_SOC = SQLReadORA(0).ToString
                                    strMatricule = SQLReadORA(1).ToString
                                Loop
                                SQLReadORA.Close()
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    ' If() binds empty strings instead of Nothing when the card
                                    ' lookup found no row, so the second query still gets two
                                    ' parameter values.
                                    .Parameters.AddWithValue("p_cod_soc", If(strSRV_ID_SOC, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read = True
                                    strName = SQLReadORA(0).ToString
                                    strSexe = SQLReadORA(1).ToString
                                    strServiceDesignation = SQLReadORA(2).ToString
                                Loop
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            ' plat_form 2 maps the unpadded user ID through PERS_CARTE. It then
                            ' reads name, COD_REG, sex and service from a PERSONNEL layout with
                            ' PREN_PERS, SEXE, COD_SERV and LIB_SERV.
                            With ORAcommand
                                .Connection = sqlORA
                                .Parameters.Clear()
                                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                                .Parameters.AddWithValue("p_n_carte", If(TheNumberID, ""))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read = True
                                strSRV_ID_SOC = SQLReadORA(0).ToString
                                strMatricule = SQLReadORA(1).ToString
                            Loop
                            SQLReadORA.Close()
                            With ORAcommand
                                .Connection = sqlORA
                                .Parameters.Clear()
                                ' COD_REG is read only on this platform. It becomes LvLogs column
                                ' 8 and is passed back in the POINTER_IND insert.
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", If(strSRV_ID_SOC, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read = True
                                strName = SQLReadORA(0).ToString
                                strCodReg = SQLReadORA(1).ToString
                                strSexe = SQLReadORA(2).ToString
                                strServiceDesignation = SQLReadORA(3).ToString
                            Loop
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()
                        End If

                        ' The company column comes from the terminal row only in single-company
                        ' mode (or plat_form 1) without card correspondence (plat_form 0 maps no cards). In every other mode it is the company
                        ' found in the database, which stays Nothing if the badge did not match.
                        With LvLogs
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                    .Items.Add(ListDevicesConnection.Items(8).SubItems(7).Text)
                                Else
                                    .Items.Add(strSRV_ID_SOC)
                                End If
                            Else
                                .Items.Add(strSRV_ID_SOC)
                            End If
                            ' Sub-items are appended in a fixed order so indices 1 to 8 line up
                            ' with what the write pass reads. The item text added just above is
                            ' column 0.
                            With .Items.Item(.Items.Count - 1).SubItems
                                ' Column 1 is the matricule. It comes from V_PERS for plat_form 0,
                                ' from the padded user ID for plat_form 1 without correspondence,
                                ' and from the card lookup otherwise.
                                If My.Settings.plat_form = 0 Then
                                    .Add(strMatricule)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If My.Settings.corresp_mat_pers = False Then
                                        .Add(TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(strMatricule)
                                    End If
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(strMatricule)
                                End If
                                ' Column 2 keeps the raw user ID. The inserts use it as enroll_id
                                ' or as the card number.
                                .Add(TheNumberID.ToString)
                                .Add(strName)

                                ' The labels are refreshed per record so they move during a long
                                ' read. The write label restarts at 0 over the new total.
                                iGLCount = iGLCount + 1
                                LblReadCount.Text = iGLCount & " ligne(s)"
                                LblWriteCount.Text = "0/" & iGLCount & " ligne(s)"
                                .Add(strServiceDesignation)
                                ' Date is formatted as dd/MM/yyyy and time as HH:mm, both
                                ' zero-padded, with seconds dropped. Day 5, month 3, year 2024 at
                                ' 7:04 gives 05/03/2024 and 07:04. The write pass cuts these texts
                                ' at fixed positions.
                                .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                                .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                                ' Column 7 tags the row with this terminal. Clearing, colouring
                                ' and the write pass all select rows by this value.
                                .Add(ListDevicesConnection.Items(8).SubItems(2).Text)
                                ' Only plat_form 2 fills COD_REG. In every other case column 8
                                ' gets an empty string instead of Nothing.
                                .Add(If(strCodReg, ""))

                                ' Both full words and single letters are accepted. Any other
                                ' value, including Nothing when no person matched, gets image 2.
                                If strSexe = "Homme" Or strSexe = "M" Then
                                    LvLogs.Items(LvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf strSexe = "Femme" Or strSexe = "F" Then
                                    LvLogs.Items(LvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    LvLogs.Items(LvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With
                        End With
                    End While
                    ' Rows from this terminal get column 7 painted with the terminal's colour.
                    ' Every row with a name, from any terminal, gets a bold name.
                    If LvLogs.Items.Count <> 0 Then
                        For Each itm As ListViewItem In LvLogs.Items
                            If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                                itm.UseItemStyleForSubItems = False
                                ' The nine-character colour text is cut into three 3-digit parts
                                ' that become red, green and blue. For example, 255128000 gives
                                ' 255, 128 and 0. Each part must fall between 0 and 255 or
                                ' FromArgb throws.
                                itm.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(8).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(6, 3))
                            End If
                            ' Comparing with Nothing through = treats Nothing as an empty string,
                            ' so rows without a name keep the normal font.
                            If Not itm.SubItems(3).Text = Nothing Then itm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        Next
                    End If
                    ' The newest row is scrolled into view and its name highlighted. The highlight
                    ' is cleared from every other row.
                    If LvLogs.Items.Count <> 0 Then
                    LvLogs.Items(LvLogs.Items.Count - 1).EnsureVisible()
                    For Each itm As ListViewItem In LvLogs.Items
                        itm.SubItems(3).BackColor = Color.White
                    Next
                    ' The highlight is applied after the reset loop, so the newest row is the only
                    ' one left in SkyBlue.
                    LvLogs.Items(LvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If
                    If LvLogs.Items.Count <> 0 Then
                        For Each itm As ListViewItem In LvLogs.Items
                            ' UseItemStyleForSubItems must be False for sub-item colours to show.
                            ' Columns 0, 2, 4 and 6 are greyed on every row, including rows of
                            ' other terminals.
                            itm.UseItemStyleForSubItems = False
                            itm.SubItems(0).BackColor = Color.Gainsboro
                            itm.SubItems(2).BackColor = Color.Gainsboro
                            itm.SubItems(4).BackColor = Color.Gainsboro
                            itm.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    ' Step indicators: the read step is marked done, the arrow moves to the write
                    ' step, and that step shows the waiting image until the loop ends.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing
                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24

                    ' Only rows from this terminal are written. CountWrite counts write attempts, failed
                    ' ones included, against the number of records read.
                    For Each itm As ListViewItem In LvLogs.Items
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                            CountWrite = CountWrite + 1
                            LblWriteCount.Text = CountWrite & "/" & iGLCount & " ligne(s)"
                            ' Each insert has its own Try, so a failing row is logged and coloured
                            ' while the remaining rows are still attempted.
                            Try
                                If My.Settings.plat_form = 0 Then
                                    ' Visual Basic converts the dd/MM/yyyy text to a date using
                                    ' the current culture's date rules.
                                    TheDate = itm.SubItems(5).Text
                                    ' CodeJour joins the year with the day of year padded to three
                                    ' digits. For example, 5 February 2024 is day 36, giving
                                    ' 2024036.
                                    CodeJour = TheDate.Year & TheDate.DayOfYear.ToString.PadLeft(3, "0")
                                    With mycommand
                                        .Connection = sqlcon
                                        .Parameters.Clear()
                                        ' This insert writes mouchard as the constant 'A' and
                                        ' passes cod_jour as text. Parameter order follows the six
                                        ' markers.
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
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
                                    With ORAcommand
                                        .Connection = sqlORA
                                        .Parameters.Clear()
                                        ' REF and IND are fixed at '0'. JOUR and HEURE receive the
                                        ' dd/MM/yyyy and HH:mm texts from columns 5 and 6
                                        ' unchanged.
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                        .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_num_carte", itm.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_jour", itm.SubItems(5).Text)
                                        .Parameters.AddWithValue("p_heure", itm.SubItems(6).Text)
                                        .Parameters.AddWithValue("p_num_point", itm.SubItems(7).Text)
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ORAcommand
                                        .Connection = sqlORA
                                        .Parameters.Clear()
                                        ' POINTER_IND stores the date and time as separate parts.
                                        ' NAT_POINT and NUM_POINT get empty strings, ETAT_IND gets
                                        ' 'I' and TYP_VALID gets 'M'.
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                        .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_mat_pers", itm.SubItems(1).Text)
                                        ' In the HH:mm text, characters 0-1 are the hour and 3-4
                                        ' the minutes, so 07:04 gives 07 and 04.
                                        .Parameters.AddWithValue("p_h_point", itm.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_min_point", itm.SubItems(6).Text.Substring(3, 2))
                                        ' In dd/MM/yyyy, characters 0-1 are the day, 3-4 the
                                        ' month, and Substring(8, 2) the last two digits of the
                                        ' year. For example, 05/03/2024 gives 05, 03 and 24.
                                        .Parameters.AddWithValue("p_days", itm.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_months", itm.SubItems(5).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("p_years", itm.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("p_n_carte", itm.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_num_pointeuse", itm.SubItems(7).Text)
                                        ' Column 8 is the status column, built with the COD_REG
                                        ' read during lookup, so its text is what goes into COD_REG here.
                                        .Parameters.AddWithValue("p_cod_reg", itm.SubItems(8).Text)
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                End If
                                ' DarkSeaGreen in column 8 marks a row whose insert returned
                                ' without an exception.
                                itm.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' The error is logged only when back_report holds exactly
                                ' 'back_report'. Either way the row turns Salmon and the loop
                                ' moves on.
                                If My.Settings.back_report = "back_report" Then
                                    ' The log file lives in str_startup_path under the name in
                                    ' strPath. The writer opens it in append mode, so earlier
                                    ' entries are kept.
                                    myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim objWriter As New System.IO.StreamWriter(myExportFile, True)
                                    objWriter.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    objWriter.Close()
                                End If
                                itm.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    ' The write step is marked done once every row of this terminal has been
                    ' attempted, whatever the individual results.
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' With the read flag false, a non-zero last error means the read failed, and
                    ' zero means the terminal holds no records. Messages appear only when
                    ' GetMessageBox is True.
                    axCZKEM9.GetLastError(idwErrorCode)

                    If idwErrorCode <> 0 Then
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                        End If
                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                        End If
                    End If
                    ' Only this no-data path re-enables the toolbar and hides the loading panel
                    ' inside this method.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Catch
                    ' Exceptions from reading, lookup or display arrive here. Readers are closed
                    ' and the terminal re-enabled before the same exception is rethrown.
                    CloseReaders()
                    axCZKEM9.EnableDevice(Me.iMachineNumber9, True)
                    Throw
                End Try
                ' Re-enables the terminal on normal exit from the Try block.
                axCZKEM9.EnableDevice(Me.iMachineNumber9, True)
            ' Other terminal types use the older call with an integer user ID. Clearing, lookup,
            ' column layout and the write pass follow the TFT and IFace branch.
            Case Else
                Dim lvItem As New ListViewItem("Items", 0)
                Dim dwTMachineNumber As Integer
                ' The user ID is an integer here, so TheNumberID.ToString carries no leading
                ' zeros. Padding to matricule_length adds them where a lookup needs them.
                Dim TheNumberID As Integer
                Dim dwEMachineNumber As Integer
                Dim dwVerifyMode As Integer
                Dim InOutMode As Integer
                Dim idwYear As Integer
                Dim idwMonth As Integer
                Dim idwDay As Integer
                Dim idwHour As Integer
                Dim idwMinute As Integer
                Dim TheDate As DateTime
                Dim CodeJour As Integer
                Dim strName As String
                Dim strSexe As String
                Dim strMatricule As String
                Dim strServiceDesignation As String
                Dim strSRV_ID_SOC As String
                Dim strCodReg As String

                ' Stale rows of this terminal are removed through a snapshot, as in the other
                ' branch, before new records are added.
                If LvLogs.Items.Count <> 0 Then
                    For Each itm As ListViewItem In LvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then itm.Remove()
                    Next
                End If
                ' The terminal stays disabled until the Try block ends or its Catch re-enables it.
                axCZKEM9.EnableDevice(Me.iMachineNumber9, False)
                Try
                If CBool(sReadLogData) Then
                    ' This call also fills the terminal and enrolment machine numbers, verify mode
                    ' and in/out mode. It returns no seconds, and only the ID and date parts are
                    ' used.
                    While axCZKEM9.GetGeneralLogData(Me.iMachineNumber9, dwTMachineNumber, TheNumberID, dwEMachineNumber, dwVerifyMode, InOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute) = True
                        strName = Nothing
                        strSexe = Nothing
                        strMatricule = Nothing
                        strServiceDesignation = Nothing
                        strSRV_ID_SOC = Nothing
                        strCodReg = Nothing

                        ' Same back-end choice as above: 0 queries V_PERS through OleDb, 1 and 2
                        ' query Oracle tables.
                        If My.Settings.plat_form = 0 Then
                            With mycommand
                                .Connection = sqlcon
                                .Parameters.Clear()
                                If My.Settings.multi_cmp_mode = False Then
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                                    .Parameters.AddWithValue("@enroll_id", TheNumberID.ToString)
                                Else
                                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                    .Parameters.AddWithValue("@enroll_id", TheNumberID.ToString)
                                End If
                            End With
                            ' As above, the last matching row wins and the fields stay Nothing
                            ' when no person has this enroll_id.
                            SQLread = mycommand.ExecuteReader
                            While SQLread.Read = True
                                strName = SQLread(0).ToString
                                strSexe = SQLread(1).ToString
                                strMatricule = SQLread(2).ToString
                                strServiceDesignation = SQLread(3).ToString
                                If My.Settings.multi_cmp_mode = True Then
                                    strSRV_ID_SOC = SQLread(4).ToString
                                End If
                            End While
                            SQLread.Close()
                            mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                                    ' The integer ID is padded with zeros to matricule_length. For
                                    ' example, 42 with length 6 is sent as 000042.
                                    .Parameters.AddWithValue("p_mat_pers", TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read = True
                                    strName = SQLReadORA(0).ToString
                                    strSexe = SQLReadORA(1).ToString
                                    strServiceDesignation = SQLReadORA(2).ToString
                                Loop
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            Else
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    If My.Settings.disabled_pers = False Then
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    ' The padded user ID is looked up as a card number, with the
                                    ' ACTIVE = 'O' filter only when disabled_pers is set.
                                    .Parameters.AddWithValue("p_num_carte", TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read = True
                                    strSRV_ID_SOC = SQLReadORA(0).ToString
                                    strMatricule = SQLReadORA(1).ToString
                                Loop
                                SQLReadORA.Close()
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", If(strSRV_ID_SOC, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read = True
                                    strName = SQLReadORA(0).ToString
                                    strSexe = SQLReadORA(1).ToString
                                    strServiceDesignation = SQLReadORA(2).ToString
                                Loop
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            With ORAcommand
                                .Connection = sqlORA
                                .Parameters.Clear()
                                ' This lookup pads the card number to matricule_length and takes
                                ' at most one row through rownum=1.
                                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                                .Parameters.AddWithValue("p_n_carte", TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read = True
                                strSRV_ID_SOC = SQLReadORA(0).ToString
                                strMatricule = SQLReadORA(1).ToString
                            Loop
                            SQLReadORA.Close()
                            With ORAcommand
                                .Connection = sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", If(strSRV_ID_SOC, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(strMatricule, ""))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read = True
                                strName = SQLReadORA(0).ToString
                                strCodReg = SQLReadORA(1).ToString
                                strSexe = SQLReadORA(2).ToString
                                strServiceDesignation = SQLReadORA(3).ToString
                            Loop
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()
                        End If

                        ' Company column rules match the other branch: the terminal's company, or
                        ' the company found in the database.
                        With LvLogs
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                    .Items.Add(ListDevicesConnection.Items(8).SubItems(7).Text)
                                Else
                                    .Items.Add(strSRV_ID_SOC)
                                End If
                            Else
                                .Items.Add(strSRV_ID_SOC)
                            End If
                            With .Items.Item(.Items.Count - 1).SubItems
                                If My.Settings.plat_form = 0 Then
                                    .Add(strMatricule)
                                ElseIf My.Settings.plat_form = 1 Then
                                    If My.Settings.corresp_mat_pers = False Then
                                        .Add(TheNumberID.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    Else
                                        .Add(strMatricule)
                                    End If
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add(strMatricule)
                                End If

                                .Add(TheNumberID.ToString)
                                .Add(strName)

                                ' Counters update per record, and the write label resets to 0 over
                                ' the growing total.
                                iGLCount = iGLCount + 1
                                LblReadCount.Text = iGLCount & " ligne(s)"
                                LblWriteCount.Text = "0/" & iGLCount & " ligne(s)"
                                .Add(strServiceDesignation)
                                ' Same zero-padded dd/MM/yyyy and HH:mm texts that the write pass
                                ' cuts at fixed positions.
                                .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                                .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                                .Add(ListDevicesConnection.Items(8).SubItems(2).Text)
                                .Add(If(strCodReg, ""))

                                If strSexe = "Homme" Or strSexe = "M" Then
                                    LvLogs.Items(LvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf strSexe = "Femme" Or strSexe = "F" Then
                                    LvLogs.Items(LvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    LvLogs.Items(LvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With
                        End With
                    End While
                    ' Terminal colour and bold names are applied exactly as in the TFT and IFace
                    ' branch.
                    If LvLogs.Items.Count <> 0 Then
                        For Each itm As ListViewItem In LvLogs.Items
                            If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                                itm.UseItemStyleForSubItems = False
                                itm.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(8).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(6, 3))
                            End If
                            If Not itm.SubItems(3).Text = Nothing Then itm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        Next
                    End If
                    If LvLogs.Items.Count <> 0 Then
                    LvLogs.Items(LvLogs.Items.Count - 1).EnsureVisible()
                    For Each itm As ListViewItem In LvLogs.Items
                        itm.SubItems(3).BackColor = Color.White
                    Next
                    ' The newest row is highlighted after the reset loop, so it alone stays
                    ' SkyBlue.
                    LvLogs.Items(LvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If
                    If LvLogs.Items.Count <> 0 Then
                        For Each itm As ListViewItem In LvLogs.Items
                            itm.UseItemStyleForSubItems = False
                            itm.SubItems(0).BackColor = Color.Gainsboro
                            itm.SubItems(2).BackColor = Color.Gainsboro
                            itm.SubItems(4).BackColor = Color.Gainsboro
                            itm.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    ' The read step is marked done, and the write step shows the waiting image
                    ' until every row is attempted.
                    Pic1A.Image = My.Resources.ok24
                    Pic1Loading.Image = Nothing
                    Pic2Loading.Image = My.Resources.arrowright24
                    Pic2B.Image = My.Resources.waitgif24

                    ' Only rows tagged with this terminal are inserted. CountWrite counts attempts
                    ' against the records read.
                    For Each itm As ListViewItem In LvLogs.Items
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                            CountWrite = CountWrite + 1
                            LblWriteCount.Text = CountWrite & "/" & iGLCount & " ligne(s)"
                            Try
                                If My.Settings.plat_form = 0 Then
                                    TheDate = itm.SubItems(5).Text
                                    ' Year followed by the three-digit day of year. For example,
                                    ' 31 December 2023 is day 365, giving 2023365.
                                    CodeJour = TheDate.Year & TheDate.DayOfYear.ToString.PadLeft(3, "0")
                                    With mycommand
                                        .Connection = sqlcon
                                        .Parameters.Clear()
                                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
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
                                    With ORAcommand
                                        .Connection = sqlORA
                                        .Parameters.Clear()
                                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                        .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_num_carte", itm.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_jour", itm.SubItems(5).Text)
                                        .Parameters.AddWithValue("p_heure", itm.SubItems(6).Text)
                                        .Parameters.AddWithValue("p_num_point", itm.SubItems(7).Text)
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                ElseIf My.Settings.plat_form = 2 Then
                                    With ORAcommand
                                        .Connection = sqlORA
                                        .Parameters.Clear()
                                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                        .Parameters.AddWithValue("p_cod_soc", itm.SubItems(0).Text)
                                        .Parameters.AddWithValue("p_mat_pers", itm.SubItems(1).Text)
                                        .Parameters.AddWithValue("p_h_point", itm.SubItems(6).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_min_point", itm.SubItems(6).Text.Substring(3, 2))
                                        .Parameters.AddWithValue("p_days", itm.SubItems(5).Text.Substring(0, 2))
                                        .Parameters.AddWithValue("p_months", itm.SubItems(5).Text.Substring(3, 2))
                                        ' The last two digits of the year come from positions 8-9
                                        ' of dd/MM/yyyy. For example, 31/12/2023 gives 23.
                                        .Parameters.AddWithValue("p_years", itm.SubItems(5).Text.Substring(8, 2))
                                        .Parameters.AddWithValue("p_n_carte", itm.SubItems(2).Text)
                                        .Parameters.AddWithValue("p_num_pointeuse", itm.SubItems(7).Text)
                                        .Parameters.AddWithValue("p_cod_reg", itm.SubItems(8).Text)
                                        .ExecuteNonQuery()
                                        .Parameters.Clear()
                                    End With
                                End If
                                ' A green column 8 marks a successful insert, and a Salmon one
                                ' marks a failure caught below.
                                itm.SubItems(8).BackColor = Color.DarkSeaGreen
                            Catch ex As Exception
                                ' The failure is appended to the log only when back_report equals
                                ' 'back_report'.
                                If My.Settings.back_report = "back_report" Then
                                    myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                    Dim objWriter As New System.IO.StreamWriter(myExportFile, True)
                                    objWriter.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                    objWriter.Close()
                                End If
                                itm.SubItems(8).BackColor = Color.Salmon
                            End Try
                        End If
                    Next
                    Pic2B.Image = My.Resources.ok24
                Else
                    ' A non-zero code reports a failed read, and zero reports an empty terminal.
                    axCZKEM9.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                        End If
                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                        End If
                    End If
                    ' The toolbar and loading panel are restored here only when nothing was read.
                    ToolStrip2.Enabled = True
                    PnlLoading.Hide()
                End If
                Catch
                    ' Readers are closed and the terminal re-enabled before the caught exception
                    ' is rethrown unchanged.
                    CloseReaders()
                    axCZKEM9.EnableDevice(Me.iMachineNumber9, True)
                    Throw
                End Try
                ' Normal completion re-enables the terminal for this branch.
                axCZKEM9.EnableDevice(Me.iMachineNumber9, True)
        End Select

    End Sub

#End Region

End Class
