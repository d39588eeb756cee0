' Handles real-time events from the terminal behind axCZKEM20, whose settings sit in row index 19
' of ListDevicesConnection. The attendance handler does the main work in a fixed order. It checks
' a per-person warning flag, looks the person up according to My.Settings.plat_form and appends a
' row to lvLogs. It then styles that row, shows the person's picture and name, and finally stores
' the punch by reading values back out of the new row. The shared mycommand/SQLread and
' ORAcommand/SQLReadORA objects are reused for every query, so each reader is closed before the
' next command runs. The other handlers only write trace lines to lbRTShow.
Imports zkemkeeper
Imports System.Data.OleDb
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per verified punch. The insert at the end reads company, enroll number, date, time
    ''' and device from the lvLogs row added here, so that row must be added, with its column order
    ''' kept, before the insert step.
    ''' </summary>
    Private Sub axCZKEM20_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        ' The trace shows the date as day/month/year with day and month padded to two digits; in
        ' the time line only the seconds are padded.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
        lbRTShow.Items.Add("...Time:" + iHour.ToString() + ":" + iMinute.ToString() + ":" + iSecond.ToString("00"))

        Try
            ' The warning-voice step exists only for platform 0; the branches for platforms 1 and
            ' 2 do nothing.
            If My.Settings.plat_form = 0 Then

                Dim swarning As String = Nothing

                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    ' OleDb "?" parameters bind by position, so the company code must be added
                    ' first to match COD_SOC=?. The company code is column 7 of the device row at
                    ' index 19, which this handler uses throughout.
                    .Parameters.AddWithValue("?", ListDevicesConnection.Items(19).SubItems(7).Text)
                    .Parameters.AddWithValue("?", sEnrollNumber.ToString())
                End With

                SQLread = mycommand.ExecuteReader()
                ' If several rows match, the last one read wins; if none match, swarning stays
                ' Nothing and no voice is played.
                While SQLread.Read
                    swarning = SQLread(0).ToString

                End While
                SQLread.Close()
                If swarning = "Yes" Then

                    Dim VoiceIndex = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports the playback succeeded, so
                    ' a failed playback leaves "Yes" in place for the next punch.
                    If (axCZKEM20.PlayVoiceByIndex(VoiceIndex)) Then
                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' Here the SQL names enroll_id before cod_soc, so the parameter order
                            ' is the reverse of the select above.
                            .CommandText = "Update TblPersonnel set swarning='' where enroll_id=? and cod_soc=?"
                            .Parameters.AddWithValue("?", sEnrollNumber.ToString())
                            .Parameters.AddWithValue("?", ListDevicesConnection.Items(19).SubItems(7).Text)
                            .ExecuteNonQuery()
                        End With

                    Else
                        axCZKEM20.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any exception in the warning step is swallowed and the handler carries on; closing
            ' the reader lets the shared SQLread be reused by the lookup below.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try

        ' If ClassCon.BlCheck is True after Product_Activation, the handler returns before any log
        ' row is added or any punch is stored.
        Call Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        ' These stay Nothing when the lookup finds no row, which later leads to the unknown-person
        ' display.
        Dim nom_pers, mat_pers, service, sexe, cod_reg As String

        nom_pers = Nothing : sexe = Nothing : mat_pers = Nothing : service = Nothing
        Dim cod_soc As String = Nothing
        cod_reg = Nothing

        If My.Settings.plat_form = 0 Then

            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                ' In multi-company mode the company filter is dropped and the company is read from
                ' the fifth column instead, so a matching enroll id in any company is accepted;
                ' with several matches the last row read wins.
                If Not My.Settings.multi_cmp_mode Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("?", ListDevicesConnection.Items(19).SubItems(7).Text)
                    .Parameters.AddWithValue("?", sEnrollNumber.ToString())
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("?", sEnrollNumber.ToString())
                End If

            End With

            SQLread = mycommand.ExecuteReader()
            While SQLread.Read
                nom_pers = SQLread(0).ToString
                sexe = SQLread(1).ToString
                mat_pers = SQLread(2).ToString
                service = SQLread(3).ToString
                If My.Settings.multi_cmp_mode Then
                    cod_soc = SQLread(4).ToString
                End If
            End While
            SQLread.Close()
        ElseIf My.Settings.plat_form = 1 Then
            ' Platform 1 takes the company from the device row and never sets mat_pers; the log
            ' row shows the padded enroll number instead.
            cod_soc = ListDevicesConnection.Items(19).SubItems(7).Text
            With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_soc and MAT_PERS =:p_mat"
                .Parameters.AddWithValue("p_soc", ListDevicesConnection.Items(19).SubItems(7).Text)
                ' The enroll number is left-padded with zeros to the configured length, e.g. "42"
                ' with matricule_length 6 becomes "000042".
                .Parameters.AddWithValue("p_mat", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
            End With

            SQLReadORA = ORAcommand.ExecuteReader()
            While SQLReadORA.Read
                nom_pers = SQLReadORA(0).ToString
                sexe = SQLReadORA(1).ToString
                service = SQLReadORA(2).ToString
            End While
            SQLReadORA.Close()
        ElseIf My.Settings.plat_form = 2 Then
            With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                ' Platform 2 treats the enroll number as a card number. This first query maps the
                ' card to a company and matricule, and the second query uses those two values to
                ' fetch the person.
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:p_card)"
                ' If(x, "") passes an empty string in place of Nothing.
                .Parameters.AddWithValue("p_card", If(sEnrollNumber, ""))
            End With

            SQLReadORA = ORAcommand.ExecuteReader()
            While SQLReadORA.Read
                cod_soc = SQLReadORA(0).ToString
                mat_pers = SQLReadORA(1).ToString
            End While
            SQLReadORA.Close()


            With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_soc and MAT_PERS =:p_mat"
                ' When the card lookup found nothing, both values are empty strings here, so the
                ' person query finds no row and the fields stay Nothing.
                .Parameters.AddWithValue("p_soc", If(cod_soc, ""))
                .Parameters.AddWithValue("p_mat", If(mat_pers, ""))

            End With

            SQLReadORA = ORAcommand.ExecuteReader()
            While SQLReadORA.Read
                nom_pers = SQLReadORA(0).ToString
                cod_reg = SQLReadORA(1).ToString
                sexe = SQLReadORA(2).ToString
                service = SQLReadORA(3).ToString

            End While
            SQLReadORA.Close()

        End If

        ' The new row's columns are: 0 company, 1 matricule, 2 enroll number, 3 name, 4 service, 5
        ' date dd/MM/yyyy, 6 time HH:mm, 7 device number taken from column 2 of the device row,
        ' and 8 an empty status cell that is coloured after the insert. The code below indexes
        ' these positions.
        With Me.lvLogs
            If Not My.Settings.multi_cmp_mode Then
                ' Outside multi-company mode the device row's company is shown, even for platform
                ' 2, where cod_soc comes from the card lookup.
                .Items.Add(ListDevicesConnection.Items(19).SubItems(7).Text)
            Else
                .Items.Add(cod_soc)
            End If
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(mat_pers)
                ElseIf My.Settings.plat_form = 1 Then
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(mat_pers)
                End If
                .Add(sEnrollNumber.ToString)
                .Add(nom_pers)
                .Add(service)
                .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
                .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(19).SubItems(2).Text)
                .Add("")
            End With
        End With

        If Me.lvLogs.Items.Count <> 0 Then
            If Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(19).SubItems(2).Text Then

                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                ' Column 6 of the device row is read as three 3-digit fields for red, green and
                ' blue, e.g. "255128000" gives (255,128,0). Turning UseItemStyleForSubItems off is
                ' what lets a sub-item's own BackColor show.
                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(19).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(19).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(19).SubItems(6).Text.Substring(6, 3)))

            End If
        End If
        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the newest row keeps the sky-blue bold name cell; the previous row's name cell goes
        ' back to white.
        If Me.lvLogs.Items.Count >= 2 Then Me.lvLogs.Items(Me.lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White

        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

        If lvLogs.Items.Count <> 0 Then
            ' Every row is restyled on each punch so that columns 0, 2, 4 and 6 are shaded grey;
            ' the work grows with the length of the list.
            For Each lvi As ListViewItem In lvLogs.Items
                lvi.UseItemStyleForSubItems = False
                lvi.SubItems(0).BackColor = Color.Gainsboro
                lvi.SubItems(2).BackColor = Color.Gainsboro
                lvi.SubItems(4).BackColor = Color.Gainsboro
                lvi.SubItems(6).BackColor = Color.Gainsboro
            Next

        End If

        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Both the word and the single-letter forms are accepted. Any other value, including
        ' Nothing when no person was found, falls to the unknown branch. ImageIndex 0, 1 or 2
        ' picks the matching image from lvLogs' image list.
        If sexe = "Homme" Or sexe = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = nom_pers
            lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 0

        ElseIf sexe = "Femme" Or sexe = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = Color.Red
            TxtLbl.Text = nom_pers
            lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 1

        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 2
        End If

        Try

            If My.Settings.plat_form = 0 Then
                ' The date is converted back from the dd/MM/yyyy text in column 5 by implicit
                ' conversion, which follows the current culture. A conversion failure lands in the
                ' Catch and marks the row salmon.
                Dim myd As Date = lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(5).Text
                Dim nyear As String = myd.Year
                Dim nday As Integer = myd.DayOfYear
                'current day of year
                Dim id_day As Integer
                ' The year digits are joined with the day of year padded to three digits, so day 7
                ' gives year*1000+7, e.g. a year ending in "…" followed by "007".
                id_day = CInt(nyear & nday.ToString().PadLeft(3, "0"))
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    ' The values come from the log row in this order: company, enroll number,
                    ' date, time, device number, then the day id. The order matches the "?"
                    ' placeholders.
                    .Parameters.AddWithValue("?", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("?", CStr(id_day))
                    .ExecuteNonQuery()
                End With
            ElseIf My.Settings.plat_form = 1 Then
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_soc,:p_card,:p_day,:p_time,:p_device,'0','0')"
                    .Parameters.AddWithValue("p_soc", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(0).Text)
                    ' Platform 1 stores the unpadded enroll number from column 2 as NUM_CARTE,
                    ' while column 1 shows the padded form.
                    .Parameters.AddWithValue("p_card", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("p_day", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("p_time", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("p_device", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery()
                End With
            ElseIf My.Settings.plat_form = 2 Then

                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    ' Platform 2 takes hour, minute, day and month straight from the event
                    ' arguments, each zero-padded to two digits, instead of from the log row.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_soc,:p_mat,:p_hour,:p_min,:p_day,:p_month,:p_year,:p_card,:p_device,'',:p_reg,'I','','M')"
                    .Parameters.AddWithValue("p_soc", If(cod_soc, ""))
                    .Parameters.AddWithValue("p_mat", If(mat_pers, ""))
                    .Parameters.AddWithValue("p_hour", iHour.ToString("00"))
                    .Parameters.AddWithValue("p_min", iMinute.ToString("00"))
                    .Parameters.AddWithValue("p_day", iDay.ToString("00"))
                    .Parameters.AddWithValue("p_month", iMonth.ToString("00"))
                    ' This keeps the last two digits of a four-digit year.
                    .Parameters.AddWithValue("p_year", iYear.ToString().Substring(2, 2))
                    .Parameters.AddWithValue("p_card", If(sEnrollNumber, ""))
                    .Parameters.AddWithValue("p_device", lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("p_reg", If(cod_reg, ""))
                    .ExecuteNonQuery()
                End With

            End If
            ' The status cell turns green once the insert returns and salmon on any exception. The
            ' exception is otherwise swallowed, so this colour is the only sign that a save
            ' failed.
            lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try

    End Sub

    Private Sub axCZKEM20_OnFingerFeature(ByVal iScore As Integer)

        ' A negative score is reported as poor fingerprint quality; zero or more is printed as is.
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If


    End Sub

    ''' <summary>
    ''' This handler and the ones after it only write trace lines to lbRTShow and touch no database
    ''' or log row.
    ''' </summary>
    Private Sub axCZKEM20_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())

    End Sub

    Private Sub axCZKEM20_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())

    End Sub

    Private Sub axCZKEM20_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())

    End Sub

    Private Sub axCZKEM20_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)

        ' An action result of 0 means the enrollment succeeded; any other value is printed as the
        ' error result.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub

    Private Sub axCZKEM20_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    Private Sub axCZKEM20_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())

    End Sub

    Private Sub axCZKEM20_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' 0 means the card was emptied; any other value is reported as a failure without its code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")

        Else
            lbRTShow.Items.Add("...Empty Failed")

        End If
    End Sub

    Private Sub axCZKEM20_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' The enroll number and template length are printed only when the write reports 0 for
        ' success.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

End Class
