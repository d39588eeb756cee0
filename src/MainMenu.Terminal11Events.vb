' Event handlers for one attendance terminal write each real-time event to the lbRTShow list, and
' the attendance-transaction handler also records the punch. That handler first checks a pending
' warning flag and may play a voice prompt, then looks up the person through the database that
' My.Settings.plat_form selects. It then appends a row to lvLogs, updates the photo and name
' display, and inserts the punch into that platform's table. All queries reuse the shared command
' and reader fields and take the company and device values from row 10 of ListDevicesConnection.
' SetCommandParameters fills each command before it runs.
Imports System.Drawing.Color

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Events"

    ''' <summary>
    ''' Replaces the command's parameters with one per value, named p0, p1 and so on in the order
    ''' given. The Oracle queries below rely on this, since their :p0, :p1 markers match these
    ''' names. The '?' queries are filled by position in the same order.
    ''' </summary>
    Private Sub SetCommandParameters(ByVal cmd As Data.Common.DbCommand, ByVal ParamArray values() As String)
        ' The commands are shared fields, so parameters left over from an earlier query must go
        ' before new ones are added.
        cmd.Parameters.Clear()
        For index As Integer = 0 To values.Length - 1
            Dim param As Data.Common.DbParameter = cmd.CreateParameter()
            param.ParameterName = "p" & index.ToString()
            ' A Nothing value is sent as an empty string. For example, PersCodSoc stays Nothing
            ' when no card row is found.
            param.Value = If(values(index), "")
            cmd.Parameters.Add(param)
        Next
    End Sub

    ''' <summary>
    ''' Runs for each verified punch on this terminal. It logs the raw event, handles the warning
    ''' flag, and then, unless ClassCon.BlCheck is True after Product_Activation, resolves the
    ''' person, shows and colours a new lvLogs row and saves the punch.
    ''' </summary>
    Private Sub axCZKEM11_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())

        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        ' Hour and minute are not zero-padded here while seconds are, so 9, 5, 7 shows as 9:5:07.
        ' The lvLogs row pads both hour and minute and leaves out seconds.
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))
        Try
            ' Only platform 0 has a warning check. The other platforms go straight to the lookup
            ' below.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing
                ' mycommand is one shared command object reused for every query in this handler.
                mycommand.Connection = sqlcon
                mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                SetCommandParameters(mycommand, ListDevicesConnection.Items(10).SubItems(7).Text, sEnrollNumber.ToString)
                SQLread = mycommand.ExecuteReader
                ' If several rows match, the last one wins. If none match, swarning stays
                ' Nothing and no voice plays.
                While (SQLread.Read)
                    swarning = SQLread.Item(0).ToString()
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
                If swarning = "Yes" Then
                    Dim VoiceIndex As Integer = Convert.ToInt32("13")
                    ' On success the flag is cleared in TblPersonnel, so the prompt plays once per
                    ' warning. If playback fails, the flag stays set and the prompt is tried again
                    ' on the next punch.
                    If axCZKEM11.PlayVoiceByIndex(VoiceIndex) Then
                        mycommand.Connection = sqlcon
                        mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        SetCommandParameters(mycommand, ListDevicesConnection.Items(10).SubItems(7).Text, sEnrollNumber.ToString)
                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()
                    Else
                        ' Reads the device's error code into idwErrorCode after a failed voice
                        ' playback.
                        axCZKEM11.GetLastError(idwErrorCode)
                    End If


                End If

            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any failure in the warning step is swallowed. Closing a reader left open here keeps
            ' the shared reader from blocking the next query on the same connection.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        ' When ClassCon.BlCheck is True after this call, the punch is neither listed in lvLogs nor
        ' saved. Only the Else branch records it.
        Product_Activation()
        If ClassCon.BlCheck = True Then

        Else
            Dim PersName As String = Nothing
            Dim PersSex As String = Nothing
            Dim PersMat As String = Nothing
            Dim PersSer As String = Nothing
            Dim PersCodSoc As String = Nothing




            Dim cod_reg As String = Nothing
            If My.Settings.plat_form = 0 Then
                mycommand.Connection = sqlcon
                ' In multi-company mode the company comes from the matching row (COD_SOC into
                ' PersCodSoc) instead of from the device row.
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    SetCommandParameters(mycommand, ListDevicesConnection.Items(10).SubItems(7).Text, sEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    SetCommandParameters(mycommand, sEnrollNumber.ToString)

                End If

                SQLread = mycommand.ExecuteReader
                ' As with the warning query, the last matching row wins. With no match, every Pers
                ' value stays Nothing and the person shows as unknown.
                While (SQLread.Read)
                    PersName = SQLread.Item(0).ToString()

                    PersSex = SQLread.Item(1).ToString()
                    PersMat = SQLread.Item(2).ToString()
                    PersSer = SQLread.Item(3).ToString()
                    If My.Settings.multi_cmp_mode = True Then
                        PersCodSoc = SQLread.Item(4).ToString()
                    End If

                End While
                SQLread.Close()
                mycommand.Parameters.Clear()


            ElseIf My.Settings.plat_form = 1 Then

                ORAcommand.Connection = sqlORA
                ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                ' The enroll number is left-padded with zeros to matricule_length to match
                ' MAT_PERS. With a length of 6, "42" becomes "000042".
                SetCommandParameters(ORAcommand, ListDevicesConnection.Items(10).SubItems(7).Text, sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"))

                SQLReadORA = ORAcommand.ExecuteReader
                While (SQLReadORA.Read)

                    PersName = SQLReadORA.Item(0).ToString()
                    PersSex = SQLReadORA.Item(1).ToString()

                    PersSer = SQLReadORA.Item(2).ToString()

                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

            ElseIf My.Settings.plat_form = 2 Then
                ' Platform 2 takes two steps. The card number gives the company and matricule from
                ' PERS_CARTE, and those two values then find the personnel row. If the card is
                ' unknown, both values go to the second query as empty strings and nothing is
                ' found.
                ORAcommand.Connection = sqlORA
                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p0"
                SetCommandParameters(ORAcommand, sEnrollNumber)
                SQLReadORA = ORAcommand.ExecuteReader
                While (SQLReadORA.Read)
                    PersCodSoc = SQLReadORA.Item(0).ToString()
                    PersMat = SQLReadORA.Item(1).ToString()


                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

                ORAcommand.Connection = sqlORA
                ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                SetCommandParameters(ORAcommand, PersCodSoc, PersMat)

                SQLReadORA = ORAcommand.ExecuteReader
                While (SQLReadORA.Read)

                    PersName = SQLReadORA.Item(0).ToString()
                    cod_reg = SQLReadORA.Item(1).ToString()
                    PersSex = SQLReadORA.Item(2).ToString()

                    PersSer = SQLReadORA.Item(3).ToString()

                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

            End If


            ' The row's company cell comes from the device row unless multi-company mode is on and
            ' the platform is not 1. In that case it is the company read with the person, which
            ' stays Nothing if no row matched.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                lvLogs.Items.Add(ListDevicesConnection.Items(10).SubItems(7).Text)

            Else
                lvLogs.Items.Add(PersCodSoc)
            End If

            ' The row layout is: 0 company, 1 matricule, 2 enroll number, 3
            ' name, 4 service, 5 date, 6 time, 7 device, 8 save status. The inserts and colouring
            ' below read these indexes.
            With lvLogs.Items(lvLogs.Items.Count - 1).SubItems


                ' Column 1 is the matricule. Platforms 0 and 2 use the value read from the
                ' database, while platform 1 uses the padded enroll number it queried with.
                If My.Settings.plat_form = 0 Then
                    .Add(PersMat)
                ElseIf My.Settings.plat_form = 1 Then
                    .Add(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(PersMat)
                End If

                .Add(sEnrollNumber.ToString)

                .Add(PersName)
                .Add(PersSer)
                ' The date is stored as dd/MM/yyyy text. Column 5 is later parsed back from this
                ' text for the platform 0 insert and sent as-is for platform 1.
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())


                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(10).SubItems(2).Text)
                ' Column 8 starts empty and is coloured later to show whether saving worked.
                .Add("")
            End With
            If lvLogs.Items.Count <> 0 Then
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(10).SubItems(2).Text Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' SubItems(6) of the device row must hold at least nine digits, read as
                    ' three-digit red, green and blue parts. For example, "255128000" gives 255,
                    ' 128, 0. Non-numeric text or a part above 255 throws here, outside any Try.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = FromArgb(CInt(ListDevicesConnection.Items(10).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(10).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(10).SubItems(6).Text.Substring(6, 3)))
                End If
            End If
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            ' Only the newest row's name cell is highlighted. The previous row's name cell goes
            ' back to white before the new one turns sky blue.
            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = White
            End If

            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = SkyBlue
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)


            ' Every row is re-tinted on each punch, so columns 0, 2, 4 and 6 stay grey.
            ' UseItemStyleForSubItems must be False for sub-item colours to show.
            If lvLogs.Items.Count <> 0 Then
                For Each lv As ListViewItem In lvLogs.Items
                    lv.UseItemStyleForSubItems = False
                    lv.SubItems(0).BackColor = Gainsboro
                    lv.SubItems(2).BackColor = Gainsboro
                    lv.SubItems(4).BackColor = Gainsboro
                    lv.SubItems(6).BackColor = Gainsboro

                Next
            End If
            PnlRealTime.BackgroundImage = Nothing
            TxtLbl.Show()
            ' "Homme"/"M" and "Femme"/"F" choose the male or female picture, label colour and
            ' image index. Any other value, including Nothing when no person row matched, shows
            ' "Personnel inconnu" with image index 2.
            If PersSex = "Homme" Or PersSex = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Blue
                TxtLbl.Text = PersName
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf PersSex = "Femme" Or PersSex = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Red
                TxtLbl.Text = PersName
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Black
                TxtLbl.Text = "Personnel inconnu"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
            End If
            Try
                If My.Settings.plat_form = 0 Then
                    ' The date is parsed back from the text in column 5. How the dd/MM order is
                    ' read depends on the current culture.
                    Dim FullDate As Date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    ' Builds a day code by appending the three-digit day of year to the four-digit
                    ' year. Day 45 appends "045", which gives the year times 1000 plus 45.
                    Dim day_to_save As Integer = CInt(FullDate.Year & FullDate.DayOfYear.ToString().PadLeft(3, "0"c))


                    mycommand.Connection = sqlcon
                    mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    ' Values come from the row just built: company, enroll number, date, time,
                    ' device, and then the day code.
                    SetCommandParameters(mycommand, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text, CStr(day_to_save))
                    mycommand.ExecuteNonQuery()
                    mycommand.Parameters.Clear()
                ElseIf My.Settings.plat_form = 1 Then
                    ORAcommand.Connection = sqlORA
                    ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p0,:p1,:p2,:p3,:p4,'0','0')"
                    ' The platform 1 insert sends the same five row cells as platform 0, without
                    ' the day code.
                    SetCommandParameters(ORAcommand, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    ORAcommand.ExecuteNonQuery()
                    ORAcommand.Parameters.Clear()

                ElseIf My.Settings.plat_form = 2 Then
                    ORAcommand.Connection = sqlORA
                    ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,'',:p9,'I','','M')"
                    ' The platform 2 insert uses the raw event values rather than the row text.
                    ' Substring(2, 2) keeps the last two digits of a four-digit year, and cod_reg
                    ' comes from the personnel lookup.
                    SetCommandParameters(ORAcommand, PersCodSoc, PersMat, iHour.ToString("00"), iMinute.ToString("00"), iDay.ToString("00"), iMonth.ToString("00"), iYear.ToString().Substring(2, 2), sEnrollNumber, lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text, cod_reg)
                    ORAcommand.ExecuteNonQuery()
                    ORAcommand.Parameters.Clear()

                End If

                ' A green status cell means the insert ran. Any exception in the date parsing or
                ' insert turns the cell salmon instead, and the punch is not retried.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = DarkSeaGreen

            Catch ex As Exception
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Salmon
            End Try
        End If

    End Sub

    Private Sub axCZKEM11_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is reported as poor fingerprint quality. Any other score is shown
        ' as-is.
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Logs the enroll number and finger index of a template removed on the terminal.
    ''' </summary>
    Private Sub axCZKEM11_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)

        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())

    End Sub


    ''' <summary>
    ''' Logs the enroll number of a user newly created on the terminal.
    ''' </summary>
    Private Sub axCZKEM11_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
    End Sub


    ''' <summary>
    ''' Logs the card number read by the terminal.
    ''' </summary>
    Private Sub axCZKEM11_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
    End Sub

    Private Sub axCZKEM11_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of 0 means enrollment succeeded, and the finger index and template
        ' length are then shown. Otherwise only the result code is logged.
        If 0 = iActionResult Then

            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
        End If
    End Sub


    ''' <summary>
    ''' Logs the alarm type, enroll number and verified value exactly as received.
    ''' </summary>
    Private Sub axCZKEM11_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)

        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())

    End Sub


    ''' <summary>
    ''' Logs the door event type as received.
    ''' </summary>
    Private Sub axCZKEM11_OnDoor(ByVal iEventType As Integer)

        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())

    End Sub


    Private Sub axCZKEM11_OnEmptyCard(ByVal iActionResult As Integer)

        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' A result of 0 is reported as a successfully emptied card. Any other value is reported as
        ' a failure.
        If 0 = iActionResult Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If

    End Sub


    Private Sub axCZKEM11_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' A result of 0 means the card write succeeded, and the enroll number and template length
        ' are logged. Any other value logs only a failure.
        If 0 = iActionResult Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If

    End Sub

#End Region

End Class
