' Handles real-time events from the attendance terminal control axCZKEM6 and shows each one as
' text lines in lbRTShow. The attendance transaction handler does most of the work. It checks the
' user's warning flag and plays a voice, finds the person through the database chosen by
' My.Settings.plat_form, and adds a styled row to lvLogs. It then updates the real-time panel and
' inserts the punch, colouring the row's last cell by the result. All database steps reuse the
' shared command and reader objects (mycommand/SQLread on sqlcon, ORAcommand/SQLReadORA on
' sqlORA), clearing their parameters before and after each use. The device's company code, number
' and colour come from the sixth row of ListDevicesConnection.
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub axCZKEM6_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        ' Lines are only appended to lbRTShow here and in the other handlers below.
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        ' Day and month are padded to two digits and the year is written in full.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
        lbRTShow.Items.Add("...Time:" + iHour.ToString + ":" + iMinute.ToString + ":" + iSecond.ToString("00"))
        'Search Alarm
        Dim swarning As String
        Dim idwErrorCode As Integer
        Try
            ' Only plat_form 0 checks the warning flag. The other two values do nothing in this
            ' step.
            If My.Settings.plat_form = 0 Then '(Access)
                swarning = Nothing
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                        ' In single-company mode the lookup is limited to the company code held in
                        ' subitem 7 of the device row.
                        .Parameters.AddWithValue("?", ListDevicesConnection.Items(5).SubItems(7).Text)
                        .Parameters.AddWithValue("?", sEnrollNumber.ToString)
                    Else
                        .CommandText = "select swarning from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("?", sEnrollNumber.ToString)
                    End If
                End With
                ' SQLread is shared with the lookup below, so it has to be closed before mycommand
                ' runs again.
                SQLread = mycommand.ExecuteReader
                ' If several rows match, the last one wins. With no row, swarning stays Nothing and no
                ' voice is played.
                While SQLread.Read
                    swarning = SQLread(0).ToString
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
                ' The match is exact and case-sensitive. An empty value, or any value other than
                ' "Yes", skips the voice.
                If swarning = "Yes" Then
                    Dim VoiceIndex As Integer
                    Dim vPlayVoiceByIndex As Boolean
                    VoiceIndex = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports that the voice played. If
                    ' it did not, the error code is read and the flag stays set, so the same user
                    ' triggers the voice again at the next punch.
                    vPlayVoiceByIndex = axCZKEM6.PlayVoiceByIndex(VoiceIndex)
                    If vPlayVoiceByIndex = True Then
                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' Single-company mode clears only the clock's company, as the lookup did.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                                .Parameters.AddWithValue("?", ListDevicesConnection.Items(5).SubItems(7).Text)
                            Else
                                .CommandText = "Update TblPersonnel set swarning='' where enroll_id=?"
                            End If
                            ' The enroll number is added after the optional company code so the
                            ' positional ? placeholders line up with the WHERE clause.
                            .Parameters.AddWithValue("?", sEnrollNumber.ToString)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        axCZKEM6.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then '(Oracle 9i)
            ElseIf My.Settings.plat_form = 2 Then '(Oracle)
            End If
        Catch ex As Exception
            ' Any error in the warning step is swallowed, and the reader is closed so that the
            ' personnel lookup can reuse it. Logging goes on regardless.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        Product_Activation()
        ' When ClassCon.BlCheck is True after Product_Activation, the handler returns before any
        ' lookup, log row or insert.
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If
        ' These stay Nothing when no row matches. That empty prssex later picks the unknown-person
        ' display.
        Dim prsname As String = Nothing, prssex As String = Nothing, prsmat As String = Nothing, prssrv As String = Nothing
        Dim vsoc As String = Nothing, cod_reg As String = Nothing
        If My.Settings.plat_form = 0 Then '(Access)
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("?", ListDevicesConnection.Items(5).SubItems(7).Text)
                    .Parameters.AddWithValue("?", sEnrollNumber.ToString)
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("?", sEnrollNumber.ToString)
                End If
            End With
            SQLread = mycommand.ExecuteReader
            ' If several rows match, the last one wins.
            While SQLread.Read
                prsname = SQLread(0).ToString
                prssex = SQLread(1).ToString
                prsmat = SQLread(2).ToString
                prssrv = SQLread(3).ToString
                ' Only the multi-company query selects COD_SOC as a fifth column.
                If My.Settings.multi_cmp_mode Then
                    vsoc = SQLread(4).ToString
                End If
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then '(Oracle 9i)
            ' Without card correspondence, the enroll number is used as the matricule itself,
            ' left-padded with zeros: "42" with matricule_length 5 becomes "00042".
            If Not My.Settings.corresp_mat_pers Then
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                    .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(5).SubItems(7).Text)
                    .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                End With
                ' Unlike the warning step, the lookups are not inside a Try. A database error here
                ' leaves the handler before any row is added.
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    prsname = SQLReadORA(0).ToString
                    prssex = SQLReadORA(1).ToString
                    prssrv = SQLReadORA(2).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()
            Else
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    ' When disabled_pers is set, the card only resolves if the matching PERSONNEL
                    ' row has ACTIVE = 'O'. The rownum=1 limit keeps at most one row.
                    If Not My.Settings.disabled_pers Then
                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"
                    Else
                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                    End If
                    .Parameters.AddWithValue("num_carte", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                End With
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    vsoc = SQLReadORA(0).ToString
                    prsmat = SQLReadORA(1).ToString
                End While
                SQLReadORA.Close()
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                    ' If the card lookup found nothing, empty strings are bound instead of
                    ' Nothing, and the second query runs on those empty keys.
                    .Parameters.AddWithValue("cod_soc", If(vsoc, ""))
                    .Parameters.AddWithValue("mat_pers", If(prsmat, ""))
                End With
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    prsname = SQLReadORA(0).ToString
                    prssex = SQLReadORA(1).ToString
                    prssrv = SQLReadORA(2).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()
            End If
        ElseIf My.Settings.plat_form = 2 Then '(Oracle)
            With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                ' On plat_form 2 the card number is matched as received, without padding.
                .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
                vsoc = SQLReadORA(0).ToString
                prsmat = SQLReadORA(1).ToString
            End While
            SQLReadORA.Close()
            With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                ' COD_REG is fetched only on this platform and is written into the POINTER_IND
                ' insert.
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", If(vsoc, ""))
                .Parameters.AddWithValue("mat_pers", If(prsmat, ""))
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
                prsname = SQLReadORA(0).ToString
                cod_reg = SQLReadORA(1).ToString
                prssex = SQLReadORA(2).ToString
                prssrv = SQLReadORA(3).ToString
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        End If

        ' Column 0 holds the company code. It comes from the device row only in single-company
        ' mode (or on plat_form 1) without card correspondence (plat_form 0 maps no cards). Otherwise it comes from the lookup.
        With lvLogs
            If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                    .Items.Add(ListDevicesConnection.Items(5).SubItems(7).Text)
                Else
                    .Items.Add(vsoc)
                End If
            Else
                .Items.Add(vsoc)
            End If
            ' The item's own text is subitem 0, so the additions become subitems 1 to 8:
            ' matricule, enroll number, name, service, date, time, device number and an empty
            ' status cell. The insert below reads these by index, so their order must not change.
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then '(Access)
                    .Add(prsmat)
                ElseIf My.Settings.plat_form = 1 Then '(Oracle 9i)
                    If Not My.Settings.corresp_mat_pers Then
                        ' This is the same padded value used as MAT_PERS in the lookup.
                        .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                    Else
                        .Add(prsmat)
                    End If
                ElseIf My.Settings.plat_form = 2 Then '(Oracle)
                    .Add(prsmat)
                End If
                .Add(sEnrollNumber.ToString)
                .Add(prsname)
                .Add(prssrv)
                ' Day 7 and month 3 give "07/03/" followed by the four-digit year.
                .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
                ' Seconds are dropped. Hour 9 and minute 5 give "09:05".
                .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                ' Subitem 2 of the device row is the value later inserted as num_point or
                ' num_pointeuse.
                .Add(ListDevicesConnection.Items(5).SubItems(2).Text)
                .Add("")
            End With
        End With
        ' Comparing Count with Nothing is the same as comparing it with 0. The row was just added,
        ' so this holds.
        If lvLogs.Items.Count <> Nothing Then
            ' Subitem 7 was set from the same device cell just above, so the device colour is
            ' applied to the new row.
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                ' The colour text is cut into three 3-character parts for red, green and blue:
                ' "255000128" gives (255, 0, 128). Text shorter than nine characters, non-digits,
                ' or a part above 255 raises an exception here, outside any Try.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(6, 3)))
            End If
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
        ' The name cell of the previous row is reset so that only the newest punch stays
        ' highlighted.
        If lvLogs.Items.Count >= 2 Then
            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
        ' Every row is restyled on every punch, giving columns 0, 2, 4 and 6 a grey background.
        ' The loop grows with the log.
        If lvLogs.Items.Count <> Nothing Then
            For Each item As ListViewItem In lvLogs.Items
                item.UseItemStyleForSubItems = False
                item.SubItems(0).BackColor = Color.Gainsboro
                item.SubItems(2).BackColor = Color.Gainsboro
                item.SubItems(4).BackColor = Color.Gainsboro
                item.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Two spellings are accepted for each sex. Anything else, including Nothing when no person
        ' was found, shows the anonymous picture and "Personnel inconnu". The image index picks
        ' the list view's icon 0, 1 or 2.
        If prssex = "Homme" Or prssex = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = prsname
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf prssex = "Femme" Or prssex = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = Color.Red
            TxtLbl.Text = prsname
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If
        'Insert new Log
        Try
            If My.Settings.plat_form = 0 Then '(Access)
                ' The day-first text is converted with the current culture's date rules, so the
                ' conversion relies on a culture that reads the day first.
                Dim vld_date As Date = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                ' The year is concatenated with the day of year padded to three digits: day 45 of
                ' year 2000 gives "2000045", stored as 2000045.
                Dim vcod_jour As Integer = vld_date.Year & vld_date.DayOfYear.ToString.PadLeft(3, "0")
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' The ? placeholders bind by position, so the parameters below must keep the
                    ' column order. The values come from the displayed row (company, enroll
                    ' number, date, time, device number).
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("?", CStr(vcod_jour))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 1 Then '(Oracle 9i)
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    ' plat_form 1 inserts the displayed row's values, with REF and IND fixed to
                    ' '0'.
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                    .Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 2 Then '(Oracle)
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    ' plat_form 2 builds the punch from the lookup variables and the raw event
                    ' values, not from the row. Each part is two digits wide.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                    .Parameters.AddWithValue("cod_soc", If(vsoc, ""))
                    .Parameters.AddWithValue("mat_pers", If(prsmat, ""))
                    .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                    .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                    .Parameters.AddWithValue("days", iDay.ToString("00"))
                    .Parameters.AddWithValue("months", iMonth.ToString("00"))
                    ' Only the last two digits of the year are kept: "2024" gives "24".
                    .Parameters.AddWithValue("years", iYear.ToString.Substring(2, 2))
                    .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                    .Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("cod_reg", If(cod_reg, ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If
            ' The status cell turns green once the statements run without error. It also turns
            ' green when plat_form matches none of the three values and nothing is inserted.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            ' Any insert failure is shown only by this colour. The punch stays in lvLogs without
            ' being stored.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try
    End Sub

    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality, and other scores are shown as
    ''' numbers.
    ''' </summary>
    Private Sub axCZKEM6_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Only reports which user and finger index the device removed. No database change is made.
    ''' </summary>
    Private Sub axCZKEM6_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub

    ''' <summary>
    ''' Reports the enroll number of a user created on the device.
    ''' </summary>
    Private Sub axCZKEM6_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub

    ''' <summary>
    ''' Shows the card number sent by the terminal.
    ''' </summary>
    Private Sub axCZKEM6_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    Private Sub axCZKEM6_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of 0 counts as success and shows the template length. Any other value
        ' shows only the code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Shows the three raw values from the alarm event.
    ''' </summary>
    Private Sub axCZKEM6_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    ''' <summary>
    ''' Shows the raw door event type.
    ''' </summary>
    Private Sub axCZKEM6_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    Private Sub axCZKEM6_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' A result of 0 counts as a successful card clear, and any other value as a failure.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    Private Sub axCZKEM6_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' On success the enroll number and written length are shown. On failure only the failure
        ' line is added.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

End Class
