' Handles the real-time events raised by the axCZKEM13 control, and takes every terminal value it
' needs from row 12 of ListDevicesConnection. The attendance event does most of the work. It
' echoes the punch to lbRTShow and may play a warning voice and clear the warning flag. It then
' looks up the person in the store chosen by My.Settings.plat_form, appends a row to lvLogs, shows
' a photo and name, and inserts the punch. The last column turns green or salmon depending on
' whether that insert succeeded. The form's shared commands and readers are reused throughout, so
' each query clears its parameters before and after running and closes its reader. The other
' handlers only write text lines to lbRTShow.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: warning voice, then the activation check, then the person lookup,
    ''' then the log row and display, then the database insert. Only the warning step and the insert
    ''' are inside Try blocks, so an error in the lookup leaves the handler before any row is added.
    ''' </summary>
    Private Sub axCZKEM13_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)

        Dim sErr As Integer

        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
        ' Day and month are padded to two digits, so 5, 3, 2024 shows as "05/03/2024".
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        ' Only the seconds are padded here, so 9, 5, 7 shows as "9:5:07".
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))

        Try

            ' The ? markers are positional, so the parameters must be added in the order the
            ' markers appear; the names passed to AddWithValue do not decide the binding.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing

                Const sernum As String = "13"

                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.Clear()
                    ' Column 7 of row 12 is the company code used wherever this handler needs the
                    ' device's company; column 2 is the device number and column 6 its colour.
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(12).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End With
                SQLread = mycommand.ExecuteReader
                ' With several matching rows the last one wins. With none, swarning stays Nothing
                ' and no voice plays.
                While SQLread.Read
                    swarning = SQLread.Item(0).ToString
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
                ' The match is exact, so a flag of "yes" or "YES" plays nothing.
                If swarning = "Yes" Then

                    ' The constant parses to 13, which is the voice index passed to the device.
                    Dim idx As Integer = Convert.ToInt32(sernum)
                    ' The flag is cleared only when playback reports success, so after a failed
                    ' playback the warning plays again on the person's next punch.
                    If Me.axCZKEM13.PlayVoiceByIndex(idx) Then
                        With mycommand
                            .Connection = sqlcon
                            ' The warning is cleared for this enroll_id in the device's company only.
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(12).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else

                        ' The device error code is read into sErr.
                        Me.axCZKEM13.GetLastError(sErr)
                    End If
                End If

            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any error in the warning step is swallowed after the shared reader is closed, so a
            ' failed warning never blocks the logging below.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try

        ' Runs after the warning step. When ClassCon.BlCheck is True the handler stops here, so
        ' nothing is added to lvLogs or stored.
        Product_Activation()
        If ClassCon.BlCheck Then

            Exit Sub
        End If

        ' Each field stays Nothing when no row matches, which later selects the unknown-person
        ' image and label.
        Dim pers, sexe, matricule, servicename, cod_soc, cod_reg As String
        pers = Nothing
        sexe = Nothing
        matricule = Nothing
        servicename = Nothing
        cod_soc = Nothing
        cod_reg = Nothing

        If My.Settings.plat_form = 0 Then
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()

                ' In multi-company mode the lookup ignores the device's company and takes COD_SOC
                ' from the matched row. That value becomes the first log column.
                If My.Settings.multi_cmp_mode = False Then
                    ' Only this branch filters by the device's company.
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(12).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End If
            End With

            SQLread = mycommand.ExecuteReader
            ' When several rows match, the values from the last row are kept.
            While SQLread.Read

                pers = SQLread.Item(0).ToString
                sexe = SQLread.Item(1).ToString
                matricule = SQLread.Item(2).ToString
                servicename = SQLread.Item(3).ToString

                If My.Settings.multi_cmp_mode = True Then
                    cod_soc = SQLread.Item(4).ToString
                End If
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then
            With ORAcommand
                .Connection = sqlORA
                ' Uses named :parameters. In this branch matricule and cod_soc are never set, so
                ' they stay Nothing.
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(12).SubItems(7).Text)
                ' Pads the enroll number to matricule_length. For example, "42" with length 6
                ' becomes "000042".
                .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read

                pers = SQLReadORA.Item(0).ToString
                sexe = SQLReadORA.Item(1).ToString
                servicename = SQLReadORA.Item(2).ToString
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 2 Then

            ' Uses two lookups. The card number first gives the company and matricule from
            ' PERS_CARTE, and those then select the PERSONNEL row.
            With ORAcommand
                .Connection = sqlORA
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                .Parameters.Clear()
                ' If() turns a Nothing enroll number into an empty string for the parameter.
                .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read

                cod_soc = SQLReadORA.Item(0).ToString
                matricule = SQLReadORA.Item(1).ToString
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()

            With ORAcommand
                .Connection = sqlORA
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                ' When the card lookup found no row, empty strings are passed here and the person
                ' fields stay Nothing.
                .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                .Parameters.AddWithValue("mat_pers", If(matricule, ""))
            End With
            SQLReadORA = ORAcommand.ExecuteReader

            While SQLReadORA.Read

                pers = SQLReadORA.Item(0).ToString
                cod_reg = SQLReadORA.Item(1).ToString

                sexe = SQLReadORA.Item(2).ToString
                servicename = SQLReadORA.Item(3).ToString
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        End If

        With lvLogs
            ' Column 0 takes the looked-up company only in multi-company mode on platforms 0 and
            ' 2. In that case it may be Nothing when no row matched.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items(12).SubItems(7).Text)
            Else
                .Items.Add(cod_soc)
            End If
            ' The fixed column indexes used below (2 enroll id, 3 name, 5 date, 6 time, 7 device,
            ' 8 status) hold because each platform branch adds a column here.
            With .Items(lvLogs.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(matricule)
                ElseIf My.Settings.plat_form = 1 Then
                    ' This holds the same padded value used in the lookup above.
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(matricule)
                End If

                ' Column 2 is the enroll number as received, without padding.
                .Add(sEnrollNumber.ToString)
                .Add(pers)
                .Add(servicename)
                ' Column 5 is the date as dd/MM/yyyy. It is parsed again by the insert step below.
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                ' Column 6 drops the seconds and pads both parts, so 8:05:30 becomes "08:05".
                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))

                ' Column 7 is the device number. The empty column 8 is the status cell that the
                ' insert step colours.
                .Add(ListDevicesConnection.Items(12).SubItems(2).Text)
                .Add("")

            End With
        End With

        If lvLogs.Items.Count <> 0 Then
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then

                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                ' Reads the colour text as three 3-digit groups. For example, "255128000" gives
                ' red 255, green 128 and blue 0. Text shorter than nine characters or with
                ' non-numeric groups throws here, outside any Try.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(12).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(12).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(12).SubItems(6).Text.Substring(6, 3))

            End If

        End If
        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the previous row's name cell is reset to white, so exactly one name cell stays
        ' highlighted as long as rows are only appended here.
        If lvLogs.Items.Count >= 2 Then
            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
        If lvLogs.Items.Count <> 0 Then
            ' Every row is restyled on each punch, so this loop grows with the length of the log.
            For Each litem As ListViewItem In lvLogs.Items
                litem.UseItemStyleForSubItems = False
                litem.SubItems(0).BackColor = Color.Gainsboro
                litem.SubItems(2).BackColor = Color.Gainsboro
                litem.SubItems(4).BackColor = Color.Gainsboro
                litem.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If

        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()

        ' Male and female are each recognised in two spellings. Any other value, including
        ' Nothing, gets the anonymous image, the text "Personnel inconnu" and image index 2.
        If sexe = "Homme" Or sexe = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = System.Drawing.Color.Blue
            TxtLbl.Text = pers
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0

        ElseIf sexe = "Femme" Or sexe = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = System.Drawing.Color.Red
            TxtLbl.Text = pers
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = System.Drawing.Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If
        Try
            If My.Settings.plat_form = 0 Then
                'daysjet
                Dim dated = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                Dim yar As String = CStr(dated.Year)
                Dim days = dated.DayOfYear
                Dim vcod_jour As Integer = CInt(yar & days.ToString.PadLeft(3, "0"))
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    .Parameters.Clear()
                    ' Values are read back from the new log row, so the stored company and enroll
                    ' id match what is shown.
                    .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    ' The stored date and time are the displayed column texts, so changing the
                    ' formats above changes what is written to the database.
                    .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    ' num_point is the device number from column 7.
                    .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With


            ElseIf My.Settings.plat_form = 1 Then
                With ORAcommand
                    .Connection = sqlORA
                    ' NUM_CARTE receives column 2, the unpadded enroll number, while the lookup
                    ' above used the padded value.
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
                    ' Time and date are sent as separate two-digit text parts rather than from the
                    ' log columns.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                    .Parameters.AddWithValue("mat_pers", If(matricule, ""))
                    .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                    .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                    .Parameters.AddWithValue("days", iDay.ToString("00"))
                    .Parameters.AddWithValue("months", iMonth.ToString("00"))
                    ' Keeps the last two digits of the year, so 2024 becomes "24". This relies on
                    ' a four-digit year.
                    .Parameters.AddWithValue("years", iYear.ToString.Substring(2, 2))
                    .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                    .Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    ' Each lookup value that is still Nothing is sent as an empty string.
                    .Parameters.AddWithValue("cod_reg", If(cod_reg, ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

            End If

            ' Reached only when the insert did not throw, so green marks a stored punch.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen

        Catch ex As Exception
            ' Salmon marks a punch that was shown but not stored, including a date that CDate
            ' could not parse. The row stays in the log either way.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try

    End Sub
    ''' <summary>
    ''' A negative score is reported as poor quality. Any other score is shown as a number.
    ''' </summary>
    Private Sub axCZKEM13_OnFingerFeature(ByVal iScore As Integer)

        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Only logs the deletion.
    ''' </summary>
    Private Sub axCZKEM13_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)

        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())
    End Sub

    ''' <summary>
    ''' Only logs the new user's enroll number.
    ''' </summary>
    Private Sub axCZKEM13_OnNewUser(ByVal iEnrollNumber As Integer)

        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
    End Sub

    ''' <summary>
    ''' Logs the card number as an integer.
    ''' </summary>
    Private Sub axCZKEM13_OnHIDNum(ByVal iCardNumber As Integer)

        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
    End Sub

    ''' <summary>
    ''' An action result of 0 is treated as success and shows the template details. Any other value
    ''' is shown as an error code.
    ''' </summary>
    Private Sub axCZKEM13_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)

        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
        End If
    End Sub

    ''' <summary>
    ''' The alarm type, user and verified values are printed raw, with no interpretation.
    ''' </summary>
    Private Sub axCZKEM13_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)

        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())
    End Sub

    ''' <summary>
    ''' The door event type is printed raw.
    ''' </summary>
    Private Sub axCZKEM13_OnDoor(ByVal iEventType As Integer)

        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
    End Sub

    ''' <summary>
    ''' An action result of 0 is treated as success.
    ''' </summary>
    Private Sub axCZKEM13_OnEmptyCard(ByVal iActionResult As Integer)

        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    ''' <summary>
    ''' The enroll number and length are shown only when the write succeeded.
    ''' </summary>
    Private Sub axCZKEM13_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)

        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub
End Class
