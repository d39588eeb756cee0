' Handles real-time events from the zkemkeeper device object axCZKEM17, which is tied to row 16 of
' ListDevicesConnection; that row's SubItems supply the company code, device number and highlight
' colour. The attendance handler logs the raw event, then on platform 0 plays a device voice for
' flagged staff and clears the flag. It then looks up the person through OleDb or Oracle depending
' on My.Settings.plat_form, appends a row to lvLogs, updates the photo panel, and writes the punch
' to that platform's table. The other handlers only echo event details into lbRTShow. All database
' work goes through the form-level mycommand, SQLread, ORAcommand and SQLReadORA, so each use
' resets Connection, CommandText and parameters and closes its reader before the next.
Imports zkemkeeper
Imports System.Data.Oledb
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per verified punch. The same sEnrollNumber drives three steps in order: the
    ''' warning-voice check, the employee lookup and the punch insert. The lvLogs row built between
    ''' the last two is the source the insert reads its values back from.
    ''' </summary>
    Private Sub axCZKEM17_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        ' The date is shown day/month/year, while the time line below pads only the seconds.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
        lbRTShow.Items.Add("...Time:" + iHour.ToString() + ":" + iMinute.ToString() + ":" + iSecond.ToString("00"))

        Try
            ' Only platform 0 has the warning check; for platforms 1 and 2 this block does
            ' nothing.
            If My.Settings.plat_form = 0 Then
                Dim VoiceIndex As Integer
                Dim swarning As String
                swarning = Nothing
                mycommand.Connection = sqlcon
                mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                mycommand.Parameters.Clear()
                ' The company code comes from column 7 of the device row, so only people under the
                ' clock's own company are matched.
                mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(16).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())

                SQLread = mycommand.ExecuteReader
                ' If several rows match, the last one read wins. With none, swarning stays Nothing
                ' and no voice is played.
                While SQLread.Read
                    swarning = SQLread(0).ToString
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
                If swarning = "Yes" Then

                    VoiceIndex = System.Convert.ToInt32("13")
                    ' The flag is cleared only when PlayVoiceByIndex reports success, so a failed
                    ' playback leaves "Yes" in place and the voice is tried again on the next
                    ' punch. On failure the device error code is only stored in the local.
                    If Me.axCZKEM17.PlayVoiceByIndex(VoiceIndex) Then
                        mycommand.Connection = sqlcon
                        ' This update matches the clock's company and enroll_id, as the lookup
                        ' above does.
                        mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        mycommand.Parameters.Clear()
                        mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(16).SubItems(7).Text)
                        mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()

                    Else
                        axCZKEM17.GetLastError(idwErrorCode)

                    End If

                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' A failure anywhere in the warning check is swallowed so the punch is still recorded.
            ' Closing the shared reader here matters because an OleDb connection with an open
            ' reader cannot run the lookup that follows.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try

        ' When BlCheck is True after Product_Activation, everything below is skipped: no lvLogs
        ' row, no photo change and no insert.
        ClassCon.Product_Activation()
        If ClassCon.BlCheck Then

        Else
            Dim vcod_jour As Integer
            Dim FullDate As Date
            Dim nom_pers As String = Nothing
            Dim sexe As String = Nothing
            Dim mat_pers As String = Nothing
            Dim srv As String = Nothing
            Dim cod_soc As String = Nothing
            Dim cod_reg As String = Nothing

            If My.Settings.plat_form = 0 Then
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                ' In single-company mode the lookup is scoped to the clock's company. In
                ' multi-company mode it matches enroll_id alone and takes COD_SOC from the row,
                ' which later becomes column 0 of the log row and the company that is inserted.
                If Not My.Settings.multi_cmp_mode Then
                    mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(16).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                Else
                    mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End If

                SQLread = mycommand.ExecuteReader
                While SQLread.Read
                    nom_pers = SQLread(0).ToString
                    sexe = SQLread(1).ToString
                    mat_pers = SQLread(2).ToString
                    srv = SQLread(3).ToString
                    If My.Settings.multi_cmp_mode Then
                        cod_soc = SQLread(4).ToString
                    End If

                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 1 Then

                ORAcommand.Connection = sqlORA
                ' Platform 1 uses the enroll number as the matricule, left-padded with zeros to
                ' matricule_length. With a length of 6, "123" becomes "000123", and a longer
                ' number passes unchanged. mat_pers is not filled here, so column 1 of the log row
                ' repeats this padded value instead.
                ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(16).SubItems(7).Text)
                ORAcommand.Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))

                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    nom_pers = SQLReadORA(0).ToString
                    sexe = SQLReadORA(1).ToString
                    srv = SQLReadORA(2).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 2 Then

                ORAcommand.Connection = sqlORA
                ' Platform 2 works in two steps: the enroll number is treated as a card number to
                ' find COD_SOC and MAT_PERS in PERS_CARTE, and those values drive the PERSONNEL
                ' lookup. With no card row both stay Nothing and are sent as empty strings, so the
                ' second query finds no one.
                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    cod_soc = SQLReadORA(0).ToString
                    mat_pers = SQLReadORA(1).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

                ORAcommand.Connection = sqlORA
                ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                ORAcommand.Parameters.AddWithValue("mat_pers", If(mat_pers, ""))

                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    nom_pers = SQLReadORA(0).ToString
                    ' The columns come back as name, COD_REG, SEXE and service, so COD_REG goes to
                    ' cod_reg and the sex goes to sexe.
                    cod_reg = SQLReadORA(1).ToString
                    sexe = SQLReadORA(2).ToString
                    srv = SQLReadORA(3).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

            End If

            ' The log row columns are, in order: 0 company, 1 matricule, 2 enroll number, 3 name,
            ' 4 service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 device number from SubItems(2) and 8
            ' an empty status cell. The insert and the colouring below read these indices, so any
            ' reordering of the Adds must be matched there.
            With lvLogs

                If Not My.Settings.multi_cmp_mode Then
                    .Items.Add(ListDevicesConnection.Items(16).SubItems(7).Text)
                Else
                    .Items.Add(cod_soc)

                End If

                With .Items(.Items.Count - 1).SubItems

                    If My.Settings.plat_form = 0 Then

                        .Add(mat_pers)
                    ElseIf My.Settings.plat_form = 1 Then

                        .Add(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                    ElseIf My.Settings.plat_form = 2 Then

                        .Add(mat_pers)
                    End If

                    .Add(sEnrollNumber.ToString())

                    .Add(nom_pers)
                    .Add(srv)
                    .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
                    .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                    .Add(ListDevicesConnection.Items(16).SubItems(2).Text)
                    .Add("")
                End With
            End With

            ' Comparing an Integer Count with Nothing means Count <> 0. The colour text in
            ' SubItems(6) is read as three 3-digit groups for red, green and blue: "255128000"
            ' gives (255,128,0), and a shorter text makes Substring throw.
            If lvLogs.Items.Count <> Nothing Then
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then

                    ' UseItemStyleForSubItems must be False, or the ListView ignores sub-item
                    ' colours and fonts.
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(16).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(6, 3))
                End If
            End If

            lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()
            ' Only the newest row keeps the sky-blue bold name cell; the previous row's name cell
            ' goes back to white.
            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            End If

            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            ' Every row is repainted on each punch so columns 0, 2, 4 and 6 stay grey, including
            ' older rows. The column 7 device colour and the column 3 highlight are left as set
            ' above.
            If lvLogs.Items.Count <> Nothing Then
                Dim li As ListViewItem
                For Each li In lvLogs.Items
                    li.UseItemStyleForSubItems = False
                    li.SubItems(0).BackColor = Color.Gainsboro
                    li.SubItems(2).BackColor = Color.Gainsboro
                    li.SubItems(4).BackColor = Color.Gainsboro
                    li.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If
            PnlRealTime.BackgroundImage = Nothing
            TxtLbl.Show()
            ' sexe holds the sex column from every lookup. "Homme"/"M" and
            ' "Femme"/"F" are recognised. Any other value, including Nothing when no employee row
            ' was found, shows the unknown picture and label. ImageIndex 0, 1 and 2 pair with the
            ' male, female and unknown pictures.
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

            ' The insert reads its values back from the log row just added, so what is stored
            ' matches what is shown.
            Try
                If My.Settings.plat_form = 0 Then

                    ' CDate parses the date text with the current culture. cod_jour then joins the
                    ' year with the zero-padded day of year: 5 February 2024 is day 36, so "2024"
                    ' & "036" gives 2024036.
                    FullDate = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    vcod_jour = FullDate.Year & FullDate.DayOfYear.ToString.PadLeft(3, "0"c)
                    mycommand.Connection = sqlcon
                    mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    mycommand.Parameters.Clear()
                    mycommand.Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    mycommand.Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    mycommand.Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    mycommand.Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                    mycommand.ExecuteNonQuery()
                    mycommand.Parameters.Clear()
                ElseIf My.Settings.plat_form = 1 Then
                    ORAcommand.Connection = sqlORA
                    ' Platform 1 stores the enroll number from column 2 as NUM_CARTE, with REF and
                    ' IND fixed at '0'.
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
                    ' Platform 2 splits the punch into two-digit fields, and years keeps the last
                    ' two digits of the four-digit year, so 2024 is sent as "24". NAT_POINT,
                    ' ETAT_IND, NUM_POINT and TYP_VALID are constants.
                    ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                    ORAcommand.Parameters.Clear()
                    ORAcommand.Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                    ORAcommand.Parameters.AddWithValue("mat_pers", If(mat_pers, ""))
                    ORAcommand.Parameters.AddWithValue("h_point", iHour.ToString("00"))
                    ORAcommand.Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                    ORAcommand.Parameters.AddWithValue("days", iDay.ToString("00"))
                    ORAcommand.Parameters.AddWithValue("months", iMonth.ToString("00"))
                    ORAcommand.Parameters.AddWithValue("years", iYear.ToString().Substring(2, 2))
                    ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                    ORAcommand.Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    ORAcommand.Parameters.AddWithValue("cod_reg", If(cod_reg, ""))
                    ORAcommand.ExecuteNonQuery()
                    ORAcommand.Parameters.Clear()

                End If

                ' Column 8 turns green when the insert branch finishes and salmon when it throws,
                ' so each row shows whether its punch reached the database.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen

            Catch ex As Exception
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon

            End Try
        End If

    End Sub

    ''' <summary>
    ''' A negative score is reported as poor quality; zero or higher is logged with its value.
    ''' </summary>
    Private Sub axCZKEM17_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Echoes the deleted template's user and finger index; nothing else is changed.
    ''' </summary>
    Private Sub axCZKEM17_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub

    Private Sub axCZKEM17_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub

    Private Sub axCZKEM17_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    ''' <summary>
    ''' An iActionResult of 0 means enrolment succeeded, and the template details are shown. Any
    ''' other value is logged as the error result.
    ''' </summary>
    Private Sub axCZKEM17_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Alarm details are only echoed; nothing here branches on the alarm type.
    ''' </summary>
    Private Sub axCZKEM17_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    Private Sub axCZKEM17_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    ''' <summary>
    ''' A result of 0 is reported as success and anything else as failure.
    ''' </summary>
    Private Sub axCZKEM17_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    ''' <summary>
    ''' The same result rule applies here, and the enroll number and template length are shown only
    ''' on success.
    ''' </summary>
    Private Sub axCZKEM17_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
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
