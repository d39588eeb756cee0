' Handles the real-time events raised by the axCZKEM15 terminal control on this form. Most
' handlers only write their arguments into lbRTShow. The attendance handler does more: it may play
' a one-time warning voice, looks up the person in the database chosen by My.Settings.plat_form,
' appends a row to lvLogs, updates the portrait panel, and stores the punch using values read back
' from that row. Every database step uses ClassCon's shared command and reader objects, so each
' reader is closed and its parameters cleared before the next query can run. Row 14 of
' ListDevicesConnection supplies this terminal's company code, device number and colour.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Realtime Event"
    ''' <summary>
    ''' Runs for each verified punch: logs the raw event, handles the warning flag, resolves the
    ''' person, adds and styles a log row, then inserts the punch. The insert reads its values from
    ''' the new lvLogs row, so the column order built below must stay as it is.
    ''' </summary>
    Private Sub axCZKEM15_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, _
    ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, _
    ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, _
    ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)

        Dim lvi As ListViewItem
        Dim vcod_jour As Integer
        Dim idwErrorCode As Integer

        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
        ' Hours and minutes are not zero-padded here, only seconds; the lvLogs row below pads
        ' hours and minutes and drops seconds.
        lbRTShow.Items.Add("...Time:" + iHour.ToString() + ":" + iMinute.ToString() + ":" + iSecond.ToString("00"))

        Try

            ' Only plat_form 0 has warning logic; the Oracle branches for 1 and 2 are empty, so no
            ' voice ever plays on those platforms.
            If My.Settings.plat_form = 0 Then

                Dim swarning As String = Nothing
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    ' The positional ? placeholders bind by the order the parameters are added, so
                    ' cod_soc must be added before enroll_id.
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(14).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End With

                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                ' Only the last matching row's value is kept. With no row, swarning stays Nothing
                ' and no warning plays.
                While ClassCon.SQLread.Read
                    swarning = ClassCon.SQLread.Item(0).ToString
                End While
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()

                If swarning = "Yes" Then
                    Dim VoiceIndex As Integer

                    ' Converts the literal to voice index 13, the value passed to
                    ' PlayVoiceByIndex.
                    VoiceIndex = System.Convert.ToInt32("13")

                    ' Once the terminal plays the voice, swarning is emptied in TblPersonnel so
                    ' the warning plays only once per flag. If playback fails, the flag stays set
                    ' and the warning is tried again on the next punch.
                    If axCZKEM15.PlayVoiceByIndex(VoiceIndex) = True Then

                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(14).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        ' The error code is read into idwErrorCode but is not shown or stored.
                        axCZKEM15.GetLastError(idwErrorCode)


                    End If
                End If

            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If

        Catch ex As Exception
            ' Closes the shared reader so later queries on ClassCon are not blocked by an open
            ' reader. Any failure in the warning step is swallowed, and the punch is still looked
            ' up and logged.
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        End Try

        ' When ClassCon.BlCheck is True after this call, the handler stops here. The event has
        ' already been shown in lbRTShow and the warning step has run, but nothing is added to
        ' lvLogs or inserted.
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub

        ' These stay Nothing when no matching row is found, which later selects the anonymous
        ' portrait and the label "Personnel inconnu".
        Dim nom_pers As String = Nothing
        Dim lib_srv As String = Nothing
        Dim mat_pers As String = Nothing
        Dim sexe As String = Nothing
        Dim REGROUPEMENT As String = Nothing
        Dim COD_SOC As String = Nothing

        If My.Settings.plat_form = 0 Then

            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .Parameters.Clear()
                ' In single-company mode the lookup is limited to the terminal's company. In
                ' multi-company mode only enroll_id is used and the company comes from the row, so
                ' if several companies share the id, the last row read wins.
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(14).SubItems(7).Text)
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                End If
                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            End With

            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            While ClassCon.SQLread.Read
                nom_pers = ClassCon.SQLread.Item(0).ToString
                sexe = ClassCon.SQLread.Item(1).ToString
                mat_pers = ClassCon.SQLread.Item(2).ToString
                lib_srv = ClassCon.SQLread.Item(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    COD_SOC = ClassCon.SQLread.Item(4).ToString
                End If
            End While
            ClassCon.SQLread.Close()
            ClassCon.mycommand.Parameters.Clear()

        ElseIf My.Settings.plat_form = 1 Then
            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                .Parameters.Clear()
                ' Oracle binds named :parameters. The name is surname plus first name, and the
                ' service label comes from a correlated subquery on SERVICE. No matricule column
                ' is selected, so mat_pers stays Nothing on this platform.
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(14).SubItems(7).Text)
                ' Pads the enrollment number with leading zeros to the configured matricule
                ' length, e.g. "42" with length 6 becomes "000042".
                .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
            End With

            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            While ClassCon.SQLReadORA.Read
                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                sexe = ClassCon.SQLReadORA.Item(1).ToString
                lib_srv = ClassCon.SQLReadORA.Item(2).ToString

            End While
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 2 Then
            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                .Parameters.Clear()
                ' On plat_form 2 the enrollment number is a card number. It is first mapped to a
                ' company and matricule through PERS_CARTE, then used in a second query for the
                ' person's details.
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                ' CDec converts the enrollment string to a decimal for the N_CARTE comparison, so
                ' the string must be numeric.
                .Parameters.AddWithValue("n_carte", CDec(sEnrollNumber))
            End With

            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            While ClassCon.SQLReadORA.Read
                COD_SOC = ClassCon.SQLReadORA.Item(0).ToString
                mat_pers = ClassCon.SQLReadORA.Item(1).ToString
            End While
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()

            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                .Parameters.Clear()
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                ' If() substitutes an empty string when no PERS_CARTE row was found, so a real
                ' value is always bound instead of Nothing.
                .Parameters.AddWithValue("cod_soc", If(COD_SOC, ""))
                .Parameters.AddWithValue("mat_pers", If(mat_pers, ""))
            End With

            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            While ClassCon.SQLReadORA.Read
                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                REGROUPEMENT = ClassCon.SQLReadORA.Item(1).ToString
                sexe = ClassCon.SQLReadORA.Item(2).ToString
                lib_srv = ClassCon.SQLReadORA.Item(3).ToString
            End While
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        End If


        With lvLogs
            ' The first column is the terminal's company in single-company mode and always on
            ' plat_form 1. Otherwise it is the company read from the lookup, which is Nothing when
            ' no person matched.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items(14).SubItems(7).Text)
            Else
                .Items.Add(COD_SOC)
            End If
            ' Column layout of the new row: 0 company, 1 matricule, 2 enrollment number, 3 name, 4
            ' service, 5 date, 6 time, 7 device number, 8 an empty status cell coloured after the
            ' insert. The matricule is added only for plat_form 0, 1 and 2, and the indices used
            ' below assume it is there.
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(mat_pers)
                ElseIf My.Settings.plat_form = 1 Then
                    ' plat_form 1 shows the zero-padded enrollment number as the matricule,
                    ' matching the value used in its lookup.
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(mat_pers)
                End If
                .Add(sEnrollNumber.ToString)
                .Add(nom_pers)
                .Add(lib_srv)
                .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
                .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(14).SubItems(2).Text)
                .Add("")
            End With
        End With
        If lvLogs.Items.Count <> 0 Then
            ' Colours the device column with the terminal's configured colour.
            ' UseItemStyleForSubItems must be False, or the per-cell BackColor would be ignored.
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                ' The colour text is read as three 3-digit groups for red, green and blue, e.g.
                ' "255128000" gives 255, 128, 0. It must be at least 9 characters long and each
                ' group must be in the range 0–255.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Drawing.Color.FromArgb(ListDevicesConnection.Items(14).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(6, 3))
            End If
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
        ' Moves the highlight: the previous row's name cell returns to white, and the new row's
        ' name cell becomes sky blue and bold.
        If lvLogs.Items.Count >= 2 Then
            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
        If lvLogs.Items.Count <> 0 Then
            ' Restyles every row on each event, shading columns 0, 2, 4 and 6 so the columns
            ' alternate. The cost of this loop grows with the number of log rows.
            For Each lvi In lvLogs.Items
                lvi.UseItemStyleForSubItems = False
                lvi.SubItems(0).BackColor = Drawing.Color.Gainsboro
                lvi.SubItems(2).BackColor = Drawing.Color.Gainsboro
                lvi.SubItems(4).BackColor = Drawing.Color.Gainsboro
                lvi.SubItems(6).BackColor = Drawing.Color.Gainsboro
            Next

        End If
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()

        ' The sex code is matched against both full words and letters. Any other value, including
        ' Nothing, shows the anonymous portrait, a black "Personnel inconnu" label and image index
        ' 2.
        If sexe = "Homme" Or sexe = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = nom_pers
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf sexe = "Femme" Or sexe = "F" Then

            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = Color.Red
            TxtLbl.Text = nom_pers
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If
        Try


            If My.Settings.plat_form = 0 Then
                ' CDate parses the dd/MM/yyyy text using the current culture, so the machine's
                ' date format must put the day first.
                Dim datePoint As Date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ' Builds the year followed by the three-digit day of year; for example,
                ' day-of-year 36 yields the year digits followed by 036.
                vcod_jour = CInt(datePoint.Year & datePoint.DayOfYear.ToString().PadLeft(3, "0"))
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()
                    ' The inserted values come from the log row's text. The literal 'A' is always
                    ' written to mouchard.
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))

                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

            ElseIf My.Settings.plat_form = 1 Then

                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    .Parameters.Clear()
                    ' NUM_CARTE takes column 2, the enrollment number. REF and IND are always
                    ' inserted as '0'.
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                    .Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

            ElseIf My.Settings.plat_form = 2 Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    .Parameters.Clear()
                    ' Date and time are stored as separate two-digit fields. NAT_POINT and
                    ' NUM_POINT are inserted empty, ETAT_IND as 'I' and TYP_VALID as 'M'.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                    .Parameters.AddWithValue("cod_soc", If(COD_SOC, ""))
                    .Parameters.AddWithValue("mat_pers", If(mat_pers, ""))
                    .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                    .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                    .Parameters.AddWithValue("days", iDay.ToString("00"))
                    .Parameters.AddWithValue("months", iMonth.ToString("00"))
                    ' Keeps the last two digits of a four-digit year.
                    .Parameters.AddWithValue("years", iYear.ToString.Substring(2, 2))
                    .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                    .Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("cod_reg", If(REGROUPEMENT, ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If
            ' The status cell turns green when the insert succeeds and salmon when any exception
            ' is raised in this block, so a failed insert is visible without an error message.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon

        End Try

    End Sub
    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality; otherwise the score itself is
    ''' shown.
    ''' </summary>
    Private Sub axCZKEM15_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Reports which user and finger index lost a template.
    ''' </summary>
    Private Sub axCZKEM15_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub

    ''' <summary>
    ''' Reports the id of a newly enrolled user.
    ''' </summary>
    Private Sub axCZKEM15_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub
    ''' <summary>
    ''' Reports the card number read by the terminal.
    ''' </summary>
    Private Sub axCZKEM15_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub
    ''' <summary>
    ''' An action result of 0 means enrollment succeeded, and the template length is shown. Any
    ''' other result is shown as an error code.
    ''' </summary>
    Private Sub axCZKEM15_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        If (iActionResult = 0) Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Writes the alarm type, the enrollment number and the verification flag exactly as the
    ''' terminal sent them.
    ''' </summary>
    Private Sub axCZKEM15_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    ''' <summary>
    ''' Writes the door event type exactly as the terminal sent it.
    ''' </summary>
    Private Sub axCZKEM15_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    ''' <summary>
    ''' Reports whether emptying the card succeeded; 0 means success.
    ''' </summary>
    Private Sub axCZKEM15_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If (iActionResult = 0) Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub
    ''' <summary>
    ''' On success (0), shows the enrollment number and template length written to the card;
    ''' otherwise it only reports the failure.
    ''' </summary>
    Private Sub axCZKEM15_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        If (iActionResult = 0) Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

#End Region
End Class
