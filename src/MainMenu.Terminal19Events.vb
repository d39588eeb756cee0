' Event routines for the terminal driven through axCZKEM19, whose settings are read from row 18 of
' ListDevicesConnection (subitem 7 company code, 2 terminal number, 6 colour digits). Most
' routines only echo event details into lbRTShow. The attendance routine does the real work: it
' may play a one-time warning voice, runs the activation check, looks up the person in the
' database selected by My.Settings.plat_form (0 uses mycommand on sqlcon, 1 and 2 use ORAcommand
' on sqlORA), appends a row to lvLogs, updates the photo panel and inserts the punch. Shared
' command and reader fields are reused in sequence, so each reader is closed before its command
' runs again.
Option Strict Off
Imports System.Data.OleDb
Imports zkemkeeper
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'declaration for device events

#Region "GetDeviceData"
    ''' <summary>
    ''' Runs once per verified punch and does its steps in a fixed order: warning voice, activation
    ''' check, person lookup, log row, display, then the database insert. The date and time parts
    ''' arrive as separate integers and are rebuilt into text below.
    ''' </summary>
    Private Sub axCZKEM19_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)

        ' Receives the device error code only when the warning voice cannot be played.
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
        ' Day and month are padded to two digits, so day 5 of month 3 shows as 05/03 followed by
        ' the year.
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))

        ' Errors in the warning step are caught so that a failed lookup or update never blocks
        ' recording the punch itself.
        Try
            If My.Settings.plat_form = 0 Then
                'Human Resources
                Dim swarning As String = Nothing
                With mycommand
                    .Connection = sqlcon
                    ' Values are added in the same order as the ? placeholders, company code first
                    ' and enroll id second.
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(18).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                    SQLread = .ExecuteReader
                    .Parameters.Clear()
                End With
                ' If several rows match, the last one read wins; if none match, swarning stays
                ' Nothing and no voice is played.
                Do While SQLread.Read
                    swarning = SQLread(0).ToString
                Loop
                SQLread.Close()
                ' Only the exact text Yes triggers the voice; any other value, including an empty
                ' string, is ignored.
                If swarning = "Yes" Then
                    'play voice
                    Dim VId As Integer = System.Convert.ToInt32("13")
                    ' The flag is cleared only after the terminal confirms playback, so a failed
                    ' playback leaves it set and the warning is tried again at the person's next
                    ' punch.
                    If axCZKEM19.PlayVoiceByIndex(VId) Then
                        With mycommand
                            .Connection = sqlcon
                            .CommandText = "Update TblPersonnel set swarning='' where COD_SOC=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(18).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        axCZKEM19.GetLastError(idwErrorCode)
                    End If

                End If

            ElseIf My.Settings.plat_form = 1 Then
            ElseIf My.Settings.plat_form = 2 Then
            End If
        Catch ex As Exception
            ' Closes a reader left open by a failure so the shared connection can be used by the
            ' lookups that follow.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        'verification activation produit
        Call Product_Activation()
        ' When the activation check sets ClassCon.BlCheck, the routine stops here: the punch is
        ' then neither shown in lvLogs nor stored.
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        'variable
        Dim PersName As String = Nothing
        ' Any of these stays Nothing when no matching row is found, which later selects the
        ' unknown-person display.
        Dim PersSex As String = Nothing
        Dim cod_reg As String = Nothing
        Dim PersMatricule As String = Nothing
        Dim PersService As String = Nothing
        Dim PersCodSoc As String = Nothing
        If My.Settings.plat_form = 0 Then
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                ' In single-company mode the person is matched within the terminal's company; in
                ' multi-company mode only the enroll id is used and the company is read back from
                ' the row.
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(18).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End If
                SQLread = .ExecuteReader
                .Parameters.Clear()
            End With
            ' With several matching rows, the values from the last row read are kept.
            Do While SQLread.Read
                PersName = SQLread(0).ToString
                PersSex = SQLread(1).ToString
                PersMatricule = SQLread(2).ToString
                PersService = SQLread(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    PersCodSoc = SQLread(4).ToString
                End If
            Loop
            SQLread.Close()
        ElseIf My.Settings.plat_form = 1 Then
            With ORAcommand
                .Connection = sqlORA
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(18).SubItems(7).Text)
                ' The enroll id is left-padded with zeros to the configured matricule length, so
                ' 57 with a length of 6 becomes 000057.
                .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                SQLReadORA = .ExecuteReader
                .Parameters.Clear()
            End With
            Do While SQLReadORA.Read
                PersName = SQLReadORA(0).ToString
                PersSex = SQLReadORA(1).ToString
                PersService = SQLReadORA(2).ToString
            Loop
            SQLReadORA.Close()
            ' This platform always logs under the terminal's own company code.
            PersCodSoc = ListDevicesConnection.Items(18).SubItems(7).Text
        ElseIf My.Settings.plat_form = 2 Then
            With ORAcommand
                .Connection = sqlORA
                ' The enroll id is treated as a card number here; the first query maps it to
                ' company and matricule, the second fetches the person's details.
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:n_carte)"
                .Parameters.Clear()
                .Parameters.AddWithValue("n_carte", sEnrollNumber)
                SQLReadORA = .ExecuteReader
                .Parameters.Clear()
            End With
            Do While SQLReadORA.Read
                PersCodSoc = SQLReadORA(0).ToString
                PersMatricule = SQLReadORA(1).ToString
            Loop
            SQLReadORA.Close()

            With ORAcommand
                .Connection = sqlORA
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                ' If no card row was found, empty strings are passed, the query returns nothing
                ' and the person shows as unknown.
                .Parameters.AddWithValue("cod_soc", If(PersCodSoc, ""))
                .Parameters.AddWithValue("mat_pers", If(PersMatricule, ""))
                SQLReadORA = .ExecuteReader
                .Parameters.Clear()
            End With
            Do While SQLReadORA.Read
                PersName = SQLReadORA(0).ToString
                cod_reg = SQLReadORA(1).ToString
                PersSex = SQLReadORA(2).ToString
                PersService = SQLReadORA(3).ToString
            Loop
            SQLReadORA.Close()
        End If

        With lvLogs
            If My.Settings.multi_cmp_mode = False Then
                ' The first column holds the company code: the terminal's own in single-company
                ' mode, the one found for the person otherwise, which may be Nothing for an
                ' unknown card.
                .Items.Add(ListDevicesConnection.Items(18).SubItems(7).Text)
            Else
                .Items.Add(PersCodSoc)
            End If

            ' Subitems are appended in column order: matricule, enroll id, name, service, date,
            ' time, terminal number and an empty status cell; later code reads them back by these
            ' indexes.
            With .Items(.Items.Count - 1).SubItems

                If My.Settings.plat_form = 0 Then
                    .Add(PersMatricule)
                ElseIf My.Settings.plat_form = 1 Then
                    ' Platform 1 shows the padded enroll id as the matricule, matching the value
                    ' used in its lookup.
                    .Add(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(PersMatricule)
                End If
                .Add(sEnrollNumber.ToString())
                .Add(PersName)
                .Add(PersService)
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
                ' Time is kept as hours and minutes only, so seconds are not stored in the log
                ' row.
                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(18).SubItems(2).Text)
                .Add("")
            End With

            'change color for second part of log 
            If lvLogs.Items.Count = 0 = False Then
                ' When the terminal column equals the device row's terminal number, it is tinted
                ' with that device's colour.
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text = True Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' The colour text is read as three 3-digit groups for red, green and blue, so
                    ' 255128000 gives 255, 128 and 0.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(18).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(18).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(18).SubItems(6).Text.Substring(6, 3))
                End If
            End If
            'scroll to the last log
            .Items(.Items.Count - 1).EnsureVisible()

            'bold++++++++++++++++++++++++++++++++++++++++++++++ 
            If lvLogs.Items.Count >= 2 = True Then
                ' Only the previous newest row is reset, so exactly one name cell stays
                ' highlighted.
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            End If
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            If lvLogs.Items.Count = 0 = False Then
                ' Every row is restyled on each punch, giving columns 0, 2, 4 and 6 a grey band;
                ' the work grows with the number of rows.
                For Each lvi As ListViewItem In lvLogs.Items
                    lvi.UseItemStyleForSubItems = False

                    lvi.SubItems(0).BackColor = Color.Gainsboro
                    lvi.SubItems(2).BackColor = Color.Gainsboro
                    lvi.SubItems(4).BackColor = Color.Gainsboro
                    lvi.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If

            'bold++++++++++++++++++++++++++++++++++++++++++++++ 
            PnlRealTime.BackgroundImage = Nothing
            TxtLbl.Show()
            ' Both word and letter codes are accepted for each sex; any other value, including
            ' Nothing, shows the anonymous image and a fixed unknown-person label.
            If PersSex = "Homme" Or PersSex = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Color.Blue
                TxtLbl.Text = PersName
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf PersSex = "Femme" Or PersSex = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Color.Red
                TxtLbl.Text = PersName
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Color.Black
                TxtLbl.Text = "Personnel inconnu"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
            End If

            ' The insert uses values read back from the newest log row, so it must run after that
            ' row is fully built.
            Try
                If My.Settings.plat_form = 0 Then
                    Dim selected_date As Date
                    ' CDate parses the dd/MM/yyyy text with the current culture, so the day and
                    ' month order depends on that culture.
                    selected_date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    ' Builds a day code from the year followed by the zero-padded day of the year,
                    ' so the 36th day gives the year digits followed by 036.
                    Dim vcod_jour As Integer = CInt(selected_date.Year & selected_date.DayOfYear.ToString.PadLeft(3, "0"))
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                        .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                        .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                        .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        .Parameters.AddWithValue("@cod_jour", vcod_jour.ToString())
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                ElseIf My.Settings.plat_form = 1 Then
                    With ORAcommand
                        .Connection = sqlORA
                        ' The card number column receives the enroll id as logged, without the
                        ' zero padding shown in the matricule column.
                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                        .Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                        .Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        .Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                        .Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)

                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                ElseIf My.Settings.plat_form = 2 Then
                    With ORAcommand
                        .Connection = sqlORA
                        .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("cod_soc", If(PersCodSoc, ""))
                        .Parameters.AddWithValue("mat_pers", If(PersMatricule, ""))
                        .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                        .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                        .Parameters.AddWithValue("days", iDay.ToString("00"))
                        .Parameters.AddWithValue("months", iMonth.ToString("00"))
                        ' Only the last two digits of the four-digit year are stored.
                        .Parameters.AddWithValue("years", iYear.ToString().Substring(2, 2))
                        .Parameters.AddWithValue("n_carte", sEnrollNumber)
                        .Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        .Parameters.AddWithValue("cod_reg", If(cod_reg, ""))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If

                ' The status cell turns green when the insert succeeds and salmon when it throws,
                ' giving a per-row record of whether the punch was saved.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
            End Try
        End With

    End Sub
    Private Sub axCZKEM19_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is reported as poor fingerprint quality; otherwise the score is shown.
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Only echoes the deleted template's user and finger index.
    ''' </summary>
    Private Sub axCZKEM19_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())
    End Sub
    ''' <summary>
    ''' Only echoes the new user's enroll number.
    ''' </summary>
    Private Sub axCZKEM19_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
    End Sub
    ''' <summary>
    ''' Only echoes the card number that was read.
    ''' </summary>
    Private Sub axCZKEM19_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
    End Sub
    Private Sub axCZKEM19_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of zero means the enrolment succeeded and the template length is shown;
        ' any other value is shown as an error code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Only echoes the alarm type, user and verification value as received.
    ''' </summary>
    Private Sub axCZKEM19_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())
    End Sub
    ''' <summary>
    ''' Only echoes the door event type.
    ''' </summary>
    Private Sub axCZKEM19_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
    End Sub
    Private Sub axCZKEM19_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' Zero signals a successful card wipe; any other value is reported as a failure.
        If (iActionResult = 0) Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub
    Private Sub axCZKEM19_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' Zero signals a successful card write, with the user and template length echoed; any
        ' other value is reported as a failure.
        If (iActionResult = 0) Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub
#End Region

End Class
