' Handles the real-time events raised by the axCZKEM10 control and mostly echoes their details
' into lbRTShow. The attendance-transaction handler does more. It may play a voice prompt for a
' flagged person, then looks the person up in one of three database layouts chosen by
' My.Settings.plat_form. It appends a row to lvLogs and stores the punch in that layout's table.
' Platform 0 uses the form's mycommand, SQLread and sqlcon, platforms 1 and 2 use ORAcommand,
' SQLReadORA and sqlORA, and row 9 of ListDevicesConnection supplies the device's company code,
' number and colour. Because every query reuses these shared command and reader objects, each
' query clears parameters before and after itself and closes its reader before the next one runs.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler works in a fixed order: echo the raw event, run the platform-0 warning check,
    ''' call Product_Activation, then (unless ClassCon.BlCheck is True) look up the person, add and
    ''' style the lvLogs row, and store the punch. The store step reads its values back from the new
    ''' row's cells, so the row must be built first.
    ''' </summary>
    Private Sub axCZKEM10_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")

        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())

        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))
        ' Failures in the warning check are caught and swallowed so the punch is still logged.
        ' Only the reader is closed on failure, so the shared reader is free for the lookups
        ' below.
        Try
            If My.Settings.plat_form = 0 Then
                Dim warn1 As String = Nothing
                mycommand.Connection = sqlcon
                mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                mycommand.Parameters.Clear()
                mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                SQLread = mycommand.ExecuteReader
                ' If several rows match, the loop keeps the last row's swarning value. If no row
                ' matches, warn1 stays Nothing and no prompt is played.
                While SQLread.Read
                    warn1 = SQLread(0).ToString()
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()

                ' Only the exact text "Yes" triggers the prompt. The flag is cleared in
                ' TblPersonnel only after PlayVoiceByIndex returns True, so a prompt that fails to
                ' play leaves the flag set for the person's next punch.
                If warn1 = "Yes" Then
                    Dim number_sound As Integer = Convert.ToInt32("13")
                    If axCZKEM10.PlayVoiceByIndex(number_sound) = True Then
                        mycommand.Connection = sqlcon
                        mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        mycommand.Parameters.Clear()
                        mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                        mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()
                    Else
                        Dim idwErrorCode As Integer
                        ' On playback failure the device's last error code is fetched and nothing
                        ' is written to the database.
                        axCZKEM10.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        'tracking de l'existence du produit 
        Call Product_Activation()

        ' When ClassCon.BlCheck is True after Product_Activation, the handler returns here. The
        ' event then appears only in lbRTShow, with no lvLogs row and no stored punch.
        If ClassCon.BlCheck = True Then
            Exit Sub
        Else
            Dim nomPerson As String = Nothing
            Dim servicePerson As String = Nothing
            Dim matriculePerson As String = Nothing
            Dim sexePerson As String = Nothing
            Dim codeSoc As String = Nothing
            Dim code_region As String = Nothing
            If My.Settings.plat_form = 0 Then
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                ' In single-company mode the person is matched by the device row's company code
                ' plus enroll id. In multi-company mode the match uses enroll id alone, and the
                ' company comes from the fifth column of the result (codeSoc).
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End If
                SQLread = mycommand.ExecuteReader
                ' The fields keep the values of the last matching row. If no row matches they stay
                ' Nothing, which later leads to the "unknown person" display.
                While SQLread.Read
                    nomPerson = SQLread(0).ToString
                    sexePerson = SQLread(1).ToString
                    matriculePerson = SQLread(2).ToString
                    servicePerson = SQLread(3).ToString
                    If My.Settings.multi_cmp_mode = True Then codeSoc = SQLread(4).ToString
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 1 Then
                ORAcommand.Connection = sqlORA
                ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                ' On platform 1 the matricule is the enroll number left-padded with zeros to
                ' matricule_length. For example, "42" with a length of 6 becomes "000042". PadLeft
                ' never shortens a longer number.
                ORAcommand.Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    nomPerson = SQLReadORA(0).ToString
                    sexePerson = SQLReadORA(1).ToString
                    servicePerson = SQLReadORA(2).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

            ElseIf My.Settings.plat_form = 2 Then
                ORAcommand.Connection = sqlORA
                ' Platform 2 is a two-step lookup: the enroll number is treated as a card number
                ' in PERS_CARTE to get the company and matricule, and those are then used to read
                ' PERSONNEL. If the card is not found, both keys stay Nothing, are sent as empty
                ' strings, and the second query normally finds nothing.
                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    codeSoc = SQLReadORA(0).ToString
                    matriculePerson = SQLReadORA(1).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

                ORAcommand.Connection = sqlORA
                ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                ORAcommand.Parameters.AddWithValue("cod_soc", If(codeSoc, ""))
                ORAcommand.Parameters.AddWithValue("mat_pers", If(matriculePerson, ""))
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    nomPerson = SQLReadORA(0).ToString
                    code_region = SQLReadORA(1).ToString
                    sexePerson = SQLReadORA(2).ToString
                    servicePerson = SQLReadORA(3).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()
            End If
            With lvLogs
                ' The company cell comes from the device row unless multi-company mode is on, and
                ' platform 1 always uses the device row. On platform 2 without multi-company mode,
                ' this cell shows the device's company, while the stored punch uses the codeSoc
                ' read from PERS_CARTE.
                If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                    .Items.Add(ListDevicesConnection.Items(9).SubItems(7).Text)
                Else
                    .Items.Add(codeSoc)
                End If
                ' The cells are: 0 company, 1 matricule, 2 enroll number, 3
                ' name, 4 service, 5 date, 6 time, 7 device number and 8 store status. The
                ' colouring and inserts below read these cells by position, so this order must be
                ' kept.
                With .Items.Item(.Items.Count - 1).SubItems
                    ' The matricule cell comes from the lookup on platforms 0 and 2. On platform 1
                    ' it is built by padding the enroll number, because that layout keys PERSONNEL
                    ' by matricule.
                    If My.Settings.plat_form = 0 Then
                        .Add(matriculePerson)
                    ElseIf My.Settings.plat_form = 1 Then
                        .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                    ElseIf My.Settings.plat_form = 2 Then
                        .Add(matriculePerson)
                    End If
                    .Add(sEnrollNumber.ToString)
                    .Add(nomPerson)
                    .Add(servicePerson)
                    ' The date is stored as dd/MM/yyyy and the time as HH:mm, both zero-padded. A
                    ' punch at 7:05 on day 3 of month 9 gives "03/09/<year>" and "07:05". The
                    ' seconds are dropped from the stored time.
                    .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                    .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                    .Add(ListDevicesConnection.Items(9).SubItems(2).Text)
                    ' The store-status cell starts empty and is coloured green or salmon by the
                    ' insert step below.
                    .Add("")
                End With
                If lvLogs.Items.Count <> 0 Then
                    ' The device cell is tinted with the device's own colour. SubItems(6) of the
                    ' device row must hold at least nine digits, read as three 3-digit parts for
                    ' red, green and blue. For example, "255000128" gives 255, 0 and 128.
                    If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                        lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(9).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(9).SubItems(6).Text.Substring(6, 3))

                    End If
                End If
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' Only the previous row's name cell is reset to white, so the sky-blue bold
                ' highlight stays on the newest row alone. Rows older than the previous one are
                ' not touched here.
                If lvLogs.Items.Count >= 2 Then
                    lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
                End If
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                If lvLogs.Items.Count <> 0 Then
                    ' Each event re-applies the grey banding of columns 0, 2, 4 and 6 to every
                    ' row, so the work grows with the number of rows in lvLogs.
                    ' UseItemStyleForSubItems must be False or the per-cell colours would be
                    ' ignored.
                    For Each itm As ListViewItem In lvLogs.Items
                        itm.UseItemStyleForSubItems = False
                        itm.SubItems(0).BackColor = Color.Gainsboro
                        itm.SubItems(2).BackColor = Color.Gainsboro
                        itm.SubItems(4).BackColor = Color.Gainsboro
                        itm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                PnlRealTime.BackgroundImage = Nothing
                TxtLbl.Show()
                ' Both French words and single letters are accepted for sex. Any other value,
                ' including Nothing when the lookup found no one, shows the anonymous picture and
                ' "Personnel inconnu". ImageIndex 0, 1 and 2 select the matching icon in lvLogs'
                ' image list.
                If sexePerson = "Homme" Or sexePerson = "M" Then
                    PicPers.Image = My.Resources.male96
                    TxtLbl.ForeColor = Color.Blue
                    TxtLbl.Text = nomPerson
                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                ElseIf sexePerson = "Femme" Or sexePerson = "F" Then
                    PicPers.Image = My.Resources.femelle96
                    TxtLbl.ForeColor = Color.Red
                    TxtLbl.Text = nomPerson
                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                Else
                    PicPers.Image = My.Resources.anonymous96
                    TxtLbl.ForeColor = Color.Black
                    TxtLbl.Text = "Personnel inconnu"
                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                End If

                ' A failed insert is caught and shown only as a salmon status cell. The punch
                ' remains in lvLogs but is not stored, and no retry is made.
                Try
                    If My.Settings.plat_form = 0 Then
                        Dim dt As Date
                        ' The dd/MM/yyyy cell text is converted to a Date using the current
                        ' culture, so it is read correctly only when that culture uses day-first
                        ' order. A failed conversion lands in the catch and marks the row salmon.
                        dt = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                        ' cod_jour is the year's digits followed by the day of the year padded to
                        ' three digits. Day-of-year 45 therefore appends "045", giving a
                        ' seven-digit integer.
                        Dim Scode_jour As Integer = dt.Year & dt.DayOfYear.ToString.PadLeft(3, "0"c)
                        mycommand.Connection = sqlcon
                        mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                        mycommand.Parameters.Clear()
                        ' Platform 0 and 1 inserts take their values from the new row's cells by
                        ' position (0 company, 2 enroll number, 5 date, 6 time, 7 device).
                        ' Changing the cell order above would store wrong values.
                        mycommand.Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                        mycommand.Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                        mycommand.Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        mycommand.Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                        mycommand.Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        mycommand.Parameters.AddWithValue("@cod_jour", Scode_jour.ToString)
                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                        ORAcommand.Parameters.Clear()
                        ORAcommand.Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                        ORAcommand.Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                        ORAcommand.Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        ORAcommand.Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                        ORAcommand.Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        ORAcommand.ExecuteNonQuery()
                        ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then
                        ORAcommand.Connection = sqlORA
                        ' Platform 2 stores hour, minute, day, month and year as separate
                        ' zero-padded text fields, with fixed values for the remaining flag
                        ' columns. The card number is the raw enroll number, and the company,
                        ' matricule and region come from the two-step lookup.
                        ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                "values(:cod_soc,:mat_pers,:h_point,:min_point,:day_point,:month_point,:year_point,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                        ORAcommand.Parameters.Clear()
                        ORAcommand.Parameters.AddWithValue("cod_soc", If(codeSoc, ""))
                        ORAcommand.Parameters.AddWithValue("mat_pers", If(matriculePerson, ""))
                        ORAcommand.Parameters.AddWithValue("h_point", iHour.ToString("00"))
                        ORAcommand.Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                        ORAcommand.Parameters.AddWithValue("day_point", iDay.ToString("00"))
                        ORAcommand.Parameters.AddWithValue("month_point", iMonth.ToString("00"))
                        ' Only the last two digits of the four-digit year are stored, so 2031
                        ' becomes "31". The year text must have at least four characters or
                        ' Substring throws, which is caught as a failed store.
                        ORAcommand.Parameters.AddWithValue("year_point", iYear.ToString.Substring(2, 2))
                        ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                        ORAcommand.Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        ORAcommand.Parameters.AddWithValue("cod_reg", If(code_region, ""))
                        ORAcommand.ExecuteNonQuery()
                        ORAcommand.Parameters.Clear()
                    End If
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
                Catch ex As Exception
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
                    Exit Sub
                End Try
            End With
        End If

    End Sub

    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality. Zero and positive scores are
    ''' echoed as they are.
    ''' </summary>
    Private Sub axCZKEM10_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub

    Private Sub axCZKEM10_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub

    Private Sub axCZKEM10_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub

    Private Sub axCZKEM10_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    ''' <summary>
    ''' An iActionResult of 0 is treated as a successful enrolment and shows the user, finger index
    ''' and template length. Any other value shows only the result code.
    ''' </summary>
    Private Sub axCZKEM10_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub

    ''' <summary>
    ''' The alarm type, enroll number and verified flag are echoed as raw integers, without any
    ''' interpretation.
    ''' </summary>
    Private Sub axCZKEM10_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    Private Sub axCZKEM10_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    ''' <summary>
    ''' An iActionResult of 0 is reported as a successful Mifare card wipe, and any other value as a
    ''' failure.
    ''' </summary>
    Private Sub axCZKEM10_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    ''' <summary>
    ''' The enroll number and template length are shown only when iActionResult is 0. A failure
    ''' shows only a generic message.
    ''' </summary>
    Private Sub axCZKEM10_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

End Class
