' Handles the real-time events raised by the axCZKEM4 control on MainMenu. The attendance event
' echoes the punch into lbRTShow, may play a voice prompt, looks up the person in the database
' chosen by My.Settings.plat_form, appends a row to lvLogs, restyles the grid and photo panel, and
' then inserts the punch built from that new row's cells. Every step reuses the form's shared
' command, reader and connection fields, so each reader is closed before the next query runs on
' them. The other handlers only write their event arguments to lbRTShow.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Null or empty text becomes DBNull.Value, so the parameter reaches the database as NULL
    ''' rather than as an empty string. Any other text passes through unchanged.
    ''' </summary>
    Private Shared Function OracleValue(ByVal value As String) As Object
        If String.IsNullOrEmpty(value) Then Return DBNull.Value
        Return value
    End Function

    ''' <summary>
    ''' Runs once per verified punch. The order matters: the lookups fill the local person fields,
    ''' those fields fill the new lvLogs row, and the insert at the end reads its values back from
    ''' that row's subitems rather than from the event arguments.
    ''' </summary>
    Private Sub axCZKEM4_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idvErrorCode As Integer
        ' These lines echo the raw event arguments before any database work, so they appear even
        ' if every later step fails.
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString)
        lbRTShow.Items.Add("...attState:" & iAttState.ToString)
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString)
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString)
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
        lbRTShow.Items.Add("...Time:" & iHour.ToString & ":" & iMinute.ToString & ":" & iSecond.ToString("00"))
        Try
            ' The warning step exists only for plat_form 0. Its failure is caught here and does
            ' not stop the punch from being logged below.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.Clear()
                    ' The company code comes from subitem 7 of row index 3 in
                    ' ListDevicesConnection, which ties this handler to that row of the device
                    ' list.
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(3).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End With
                SQLread = mycommand.ExecuteReader
                mycommand.Parameters.Clear()
                ' If several rows match, the last one wins. If none match, swarning stays Nothing
                ' and no voice plays.
                Do While SQLread.Read
                    swarning = SQLread(0).ToString
                Loop
                SQLread.Close()
                ' Only the exact text "Yes" triggers the prompt.
                If swarning = "Yes" Then
                    Dim VoiceIndex As Integer = Convert.ToInt32("13")
                    ' Plays voice index 13 on the terminal. The flag is cleared in TblPersonnel
                    ' only when playback reports success, so a failed playback leaves it set and
                    ' the prompt is tried again on the next punch.
                    If axCZKEM4.PlayVoiceByIndex(VoiceIndex) Then
                        With mycommand
                            .Connection = sqlcon
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(3).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        ' Stores the terminal's error code in idvErrorCode. The method carries on
                        ' either way.
                        axCZKEM4.GetLastError(idvErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Closes the shared SQLread if the failure happened while it was open, so the lookup
            ' below can reuse it.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try

        Product_Activation()
        ' When ClassCon.BlCheck is True after Product_Activation, the punch is shown only in
        ' lbRTShow: nothing is added to lvLogs or stored.
        If ClassCon.BlCheck = True Then
        Else
            ' These stay Nothing when no record matches. The gender check below then shows the
            ' unknown-person state.
            Dim pers_name As String = Nothing
            Dim pers_genre As String = Nothing
            Dim pers_matricule As String = Nothing
            Dim pers_srv As String = Nothing
            Dim pers_cmp As String = Nothing
            Dim cod_reg As String = Nothing
            If My.Settings.plat_form = 0 Then
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' In single-company mode the search is limited to the device row's company
                    ' code. In multi-company mode enroll_id is searched across all companies, and
                    ' COD_SOC is read back as the fifth column so the log can show the person's
                    ' own company.
                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(3).SubItems(7).Text)
                    Else
                        .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    End If
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End With
                SQLread = mycommand.ExecuteReader
                mycommand.Parameters.Clear()
                Do While SQLread.Read
                    pers_name = SQLread(0).ToString
                    pers_genre = SQLread(1).ToString
                    pers_matricule = SQLread(2).ToString
                    pers_srv = SQLread(3).ToString
                    If My.Settings.multi_cmp_mode = True Then pers_cmp = SQLread(4).ToString
                Loop
                SQLread.Close()
            ElseIf My.Settings.plat_form = 1 Then
                With ORAcommand
                    .Connection = sqlORA
                    ' The name column joins NOM_PERS and PRN_PERS with a space, and the service
                    ' label comes from a correlated subquery on SERVICE. No matricule is read
                    ' here, so the log shows the padded enroll number instead.
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_cod_soc", OracleValue(ListDevicesConnection.Items(3).SubItems(7).Text))
                    ' The enroll number is left-padded with zeros to matricule_length: a length of
                    ' 6 turns "42" into "000042". Text already that long or longer is unchanged.
                    .Parameters.AddWithValue("p_mat_pers", OracleValue(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c)))
                End With
                SQLReadORA = ORAcommand.ExecuteReader
                ORAcommand.Parameters.Clear()
                Do While SQLReadORA.Read
                    pers_name = SQLReadORA(0).ToString
                    pers_genre = SQLReadORA(1).ToString
                    pers_srv = SQLReadORA(2).ToString
                Loop
                SQLReadORA.Close()
            ElseIf My.Settings.plat_form = 2 Then
                With ORAcommand
                    .Connection = sqlORA
                    ' plat_form 2 resolves the enroll number as a card number in two steps. First
                    ' the card gives COD_SOC and MAT_PERS, then those keys find the personnel
                    ' record. If the card is unknown, both keys become DBNull and the second query
                    ' returns no row, because NULL never matches with =.
                    .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_n_carte", OracleValue(sEnrollNumber))
                End With
                SQLReadORA = ORAcommand.ExecuteReader
                ORAcommand.Parameters.Clear()
                Do While SQLReadORA.Read
                    pers_cmp = SQLReadORA(0).ToString
                    pers_matricule = SQLReadORA(1).ToString
                Loop
                SQLReadORA.Close()
                With ORAcommand
                    .Connection = sqlORA
                    ' Besides the name, gender and service, this query reads COD_REG, which is
                    ' written into the plat_form 2 insert below.
                    .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_cod_soc", OracleValue(pers_cmp))
                    .Parameters.AddWithValue("p_mat_pers", OracleValue(pers_matricule))
                End With
                SQLReadORA = ORAcommand.ExecuteReader
                ORAcommand.Parameters.Clear()
                Do While SQLReadORA.Read
                    pers_name = SQLReadORA(0).ToString
                    cod_reg = SQLReadORA(1).ToString
                    pers_genre = SQLReadORA(2).ToString
                    pers_srv = SQLReadORA(3).ToString
                Loop
                SQLReadORA.Close()
            End If
            With lvLogs
                ' Subitem 0 holds the company. It is the device row's company in single-company
                ' mode or on plat_form 1, and otherwise the company found in the lookup.
                If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                    .Items.Add(ListDevicesConnection.Items(3).SubItems(7).Text)
                Else
                    .Items.Add(pers_cmp)
                End If
                ' Resulting subitem layout: 0 company, 1 matricule, 2 enroll number, 3 name, 4
                ' service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 device row subitem 2 text, 8 an
                ' empty status cell. The styling and the insert below depend on these indexes.
                With .Items(.Items.Count - 1).SubItems
                    If My.Settings.plat_form = 0 Then
                        .Add(pers_matricule)
                    ElseIf My.Settings.plat_form = 1 Then
                        .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))

                    ElseIf My.Settings.plat_form = 2 Then
                        .Add(pers_matricule)
                    End If
                    .Add(sEnrollNumber.ToString)
                    .Add(pers_name)
                    .Add(pers_srv)
                    .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                    .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                    .Add(ListDevicesConnection.Items(3).SubItems(2).Text)
                    .Add("")
                End With
            End With
            If lvLogs.Items.Count <> 0 Then
                ' Subitem 7 was just filled from the same device text, so the newest row receives
                ' that device's color in that cell.
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(3).SubItems(2).Text Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' Subitem 6 of the device row is read as three 3-digit groups for red, green
                    ' and blue: "255128000" gives 255, 128, 0. The text must hold at least nine
                    ' digits, each group within 0 to 255.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(3).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(3).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(3).SubItems(6).Text.Substring(6, 3)))
                End If
            End If
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

            ' Only the previous row's name cell is reset to white, so just one row at a time shows
            ' the sky-blue highlight.
            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            End If
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            If lvLogs.Items.Count <> 0 Then
                ' Every row, old ones included, gets gray on columns 0, 2, 4 and 6 on each punch,
                ' which keeps the column striping even on rows styled earlier.
                For Each itms As ListViewItem In lvLogs.Items
                    itms.UseItemStyleForSubItems = False
                    itms.SubItems(0).BackColor = Color.Gainsboro
                    itms.SubItems(2).BackColor = Color.Gainsboro
                    itms.SubItems(4).BackColor = Color.Gainsboro
                    itms.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If
            PnlRealTime.BackgroundImage = Nothing
            TxtLbl.Show()
            ' Both the long and the single-letter gender values are accepted. Anything else,
            ' including Nothing when no record was found, shows the anonymous picture. The row's
            ' ImageIndex 0, 1 or 2 follows the same choice.
            If pers_genre = "Homme" Or pers_genre = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Color.Blue
                TxtLbl.Text = pers_name
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf pers_genre = "Femme" Or pers_genre = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Color.Red
                TxtLbl.Text = pers_name
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Color.Black
                TxtLbl.Text = "Personnel inconnu"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
            End If

            ' Success or failure of the insert is shown in subitem 8: green when it is stored,
            ' salmon when any exception occurs. The exception itself is not reported.
            Try
                If My.Settings.plat_form = 0 Then


                    ' The dd/MM/yyyy text from the new row is converted to a Date, so the
                    ' conversion must read it as day first.
                    Dim dat As DateTime = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                    ' The day code is the year's digits followed by the day of the year padded to
                    ' three digits: the 36th day of a year gives that year followed by 036.
                    Dim vcod_jour As Integer = dat.Year & dat.DayOfYear.ToString.PadLeft(3, "0"c)


                    With mycommand
                        .Connection = sqlcon
                        ' Every plat_form 0 row is inserted with mouchard fixed to 'A'. The other
                        ' values come from the row's subitem texts.
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                        .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                        .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                        .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        .Parameters.AddWithValue("@cod_jour", vcod_jour.ToString)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                ElseIf My.Settings.plat_form = 1 Then
                    With ORAcommand
                        .Connection = sqlORA
                        ' REF and IND are fixed to '0'. NUM_CARTE takes subitem 2, the raw enroll
                        ' number.
                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("p_cod_soc", OracleValue(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text))
                        .Parameters.AddWithValue("p_num_carte", OracleValue(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text))
                        .Parameters.AddWithValue("p_jour", OracleValue(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text))
                        .Parameters.AddWithValue("p_heure", OracleValue(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text))
                        .Parameters.AddWithValue("p_num_point", OracleValue(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                ElseIf My.Settings.plat_form = 2 Then
                    With ORAcommand
                        .Connection = sqlORA
                        ' Hour, minute, day, month and two-digit year go into separate columns.
                        ' NAT_POINT, ETAT_IND, NUM_POINT and TYP_VALID are fixed literals.
                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("p_cod_soc", OracleValue(pers_cmp))
                        .Parameters.AddWithValue("p_mat_pers", OracleValue(pers_matricule))
                        .Parameters.AddWithValue("p_h_point", iHour.ToString("00"))
                        .Parameters.AddWithValue("p_min_point", iMinute.ToString("00"))
                        .Parameters.AddWithValue("p_days", iDay.ToString("00"))
                        .Parameters.AddWithValue("p_months", iMonth.ToString("00"))
                        ' Takes the last two digits of a four-digit year: 2031 becomes "31".
                        .Parameters.AddWithValue("p_years", iYear.ToString.Substring(2, 2))
                        .Parameters.AddWithValue("p_n_carte", OracleValue(sEnrollNumber))
                        .Parameters.AddWithValue("p_num_pointeuse", OracleValue(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text))
                        .Parameters.AddWithValue("p_cod_reg", OracleValue(cod_reg))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A negative score is reported as a poor-quality fingerprint instead of as a score.
    ''' </summary>
    Private Sub axCZKEM4_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then 'This condition is only for ZK6000, please remove it for other devices.
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString)
        End If
    End Sub

    Private Sub axCZKEM4_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString & " FingerIndex=" & iFingerIndex.ToString)
    End Sub

    Private Sub axCZKEM4_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString)
    End Sub

    Private Sub axCZKEM4_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString)
    End Sub

    Private Sub axCZKEM4_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of 0 is treated as a successful enrollment, and the user, finger index
        ' and template length are listed. Any other value is listed as the error code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString & " tmpLen: " & iTemplateLength.ToString)
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString)
        End If
    End Sub

    ''' <summary>
    ''' All three alarm arguments are written as raw numbers, with no interpretation of the alarm
    ''' type.
    ''' </summary>
    Private Sub axCZKEM4_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString)
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString)
        lbRTShow.Items.Add("...verified=" & iVerified.ToString)
    End Sub

    Private Sub axCZKEM4_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString)
    End Sub

    Private Sub axCZKEM4_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' A result of 0 counts as a successful card erase. Any other value is shown only as a
        ' failure, without its code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    Private Sub axCZKEM4_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' On success the enroll number and template length written to the card are listed. On
        ' failure neither is shown.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString)
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString)
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub
End Class
