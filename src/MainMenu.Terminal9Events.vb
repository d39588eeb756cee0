' Handles the real-time events raised by the device control axCZKEM9 and echoes each one into the
' lbRTShow list. The attendance-transaction handler does the real work. It first checks a
' per-person warning flag, in plat_form 0 only. It then looks up the person with the query set for
' plat_form 0, 1 or 2 and appends a styled row to lvLogs. It shows the person's picture and name,
' inserts the punch into that platform's table, and colours the row's last cell by the outcome.
' All database work shares one command, connection and reader set on ClassCon, so each step clears
' parameters and closes its reader before the next step reuses them. The other handlers only write
' diagnostic lines.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per verified punch. The steps run in a fixed order: warning check, activation
    ''' gate, person lookup, grid row, display, then database insert. Later steps read their values
    ''' back from the grid row built earlier.
    ''' </summary>
    Private Sub axCZKEM9_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, _
              ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, _
              ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, _
              ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
        ' Only the seconds are zero-padded here, so 9 h 5 min 7 s shows as 9:5:07. The grid row
        ' below pads hour and minute instead.
        lbRTShow.Items.Add("...Time:" + iHour.ToString + ":" + iMinute.ToString + ":" + iSecond.ToString("00"))
        ' vcod_jour is only computed and used in SQL mode.
        Dim vcod_jour As Integer
        Try
            ' The warning check exists only for plat_form 0. The branches for 1 and 2 are empty,
            ' so those platforms skip straight to the lookup.
            If My.Settings.plat_form = 0 Then
                Dim swrn As String = Nothing
                Global.StaffManager.ClassCon.mycommand.Connection = Global.StaffManager.ClassCon.sqlcon
                Dim idwErrorCode As Integer
                Global.StaffManager.ClassCon.mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                Global.StaffManager.ClassCon.mycommand.Parameters.Clear()
                ' Row index 8 of ListDevicesConnection describes this terminal. Its SubItems(7)
                ' supplies the company code used throughout the handler.
                Global.StaffManager.ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                Global.StaffManager.ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                Global.StaffManager.ClassCon.SQLread = Global.StaffManager.ClassCon.mycommand.ExecuteReader()
                ' If several rows match, the last one read wins. With no match, swrn stays Nothing
                ' and no voice is played.
                While Global.StaffManager.ClassCon.SQLread.Read = True
                    swrn = Global.StaffManager.ClassCon.SQLread.Item(0).ToString()
                End While
                Global.StaffManager.ClassCon.SQLread.Close()
                Global.StaffManager.ClassCon.mycommand.Parameters.Clear()
                If swrn = "Yes" Then
                    Dim VoiceIndex As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports that the prompt played, so
                    ' a failed playback leaves it set for the next punch. On failure, the device's
                    ' last error code is read instead.
                    If axCZKEM9.PlayVoiceByIndex(VoiceIndex) Then
                        With Global.StaffManager.ClassCon.mycommand
                            .Connection = Global.StaffManager.ClassCon.sqlcon
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        axCZKEM9.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then
            ElseIf My.Settings.plat_form = 2 Then
            End If

        Catch ex As Exception
            ' Closes the shared reader if the exception left it open, so the later lookups can
            ' reuse the shared command and connection.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        ' Product_Activation sets ClassCon.BlCheck. When BlCheck is True, the handler stops here,
        ' and nothing is added to the grid or stored.
        ClassCon.Product_Activation()
        If ClassCon.BlCheck Then Exit Sub
        ' Every lookup field starts as Nothing, so an unknown enrollment flows through as Nothing.
        ' That sends the display to the "unknown" branch and the Oracle parameters to
        ' String.Empty.
        Dim nom_pers, lib_srv, sexe, mat_pers As String : nom_pers = Nothing : sexe = Nothing : mat_pers = Nothing : lib_srv = Nothing
        Dim cod_reg, codsocclt As String : codsocclt = Nothing : cod_reg = Nothing

        If My.Settings.plat_form = 0 Then
            With Global.StaffManager.ClassCon.mycommand
                .Connection = Global.StaffManager.ClassCon.sqlcon
                .Parameters.Clear()
                ' In single-company mode, the search is restricted to the device's company. In
                ' multi-company mode, enroll_id is searched across all companies, and the company
                ' code comes back as column 4 into codsocclt.
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End If

                Global.StaffManager.ClassCon.SQLread = Global.StaffManager.ClassCon.mycommand.ExecuteReader()
                While Global.StaffManager.ClassCon.SQLread.Read = True
                    nom_pers = Global.StaffManager.ClassCon.SQLread.Item(0).ToString()
                    sexe = Global.StaffManager.ClassCon.SQLread.Item(1).ToString()
                    mat_pers = Global.StaffManager.ClassCon.SQLread.Item(2).ToString()
                    lib_srv = Global.StaffManager.ClassCon.SQLread.Item(3).ToString()
                    If My.Settings.multi_cmp_mode = True Then codsocclt = Global.StaffManager.ClassCon.SQLread.Item(4).ToString()
                End While
                Global.StaffManager.ClassCon.SQLread.Close()
                .Parameters.Clear()
            End With
        ElseIf My.Settings.plat_form = 1 Then
            With Global.StaffManager.ClassCon.ORAcommand
                .Connection = Global.StaffManager.ClassCon.sqlORA
                ' In plat_form 1, the enrollment number is the staff number itself. Name and first
                ' name are concatenated in SQL, and the service label comes from a correlated
                ' subquery.
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                ' PadLeft widens the number to matricule_length with leading zeros: "42" with a
                ' length of 5 becomes "00042". A number already that long or longer is left
                ' unchanged.
                .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                Global.StaffManager.ClassCon.SQLReadORA = Global.StaffManager.ClassCon.ORAcommand.ExecuteReader()
                While Global.StaffManager.ClassCon.SQLReadORA.Read = True
                    nom_pers = Global.StaffManager.ClassCon.SQLReadORA.Item(0).ToString()
                    sexe = Global.StaffManager.ClassCon.SQLReadORA.Item(1).ToString()
                    lib_srv = Global.StaffManager.ClassCon.SQLReadORA.Item(2).ToString()
                End While
                Global.StaffManager.ClassCon.SQLReadORA.Close()
                .Parameters.Clear()
            End With
        ElseIf My.Settings.plat_form = 2 Then
            With Global.StaffManager.ClassCon.ORAcommand
                .Connection = Global.StaffManager.ClassCon.sqlORA
                ' In plat_form 2, the enrollment number is a card number. It is first resolved to
                ' a company and staff number, which then drive a second PERSONNEL query.
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                .Parameters.Clear()
                ' CDec requires sEnrollNumber to be numeric text. This lookup is outside any Try
                ' block, so a conversion or query exception leaves the handler.
                .Parameters.AddWithValue("n_carte", CDec(sEnrollNumber))
                Global.StaffManager.ClassCon.SQLReadORA = Global.StaffManager.ClassCon.ORAcommand.ExecuteReader()
                While Global.StaffManager.ClassCon.SQLReadORA.Read = True
                    codsocclt = Global.StaffManager.ClassCon.SQLReadORA.Item(0).ToString()
                    mat_pers = Global.StaffManager.ClassCon.SQLReadORA.Item(1).ToString()
                End While
                Global.StaffManager.ClassCon.SQLReadORA.Close()
                .Parameters.Clear()
                With Global.StaffManager.ClassCon.ORAcommand
                    .Connection = Global.StaffManager.ClassCon.sqlORA
                    .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                    ' When no card row matched, empty strings are bound instead of Nothing, so the
                    ' second query simply returns no row. The parameter collection was already
                    ' cleared just above.
                    .Parameters.AddWithValue("cod_soc", If(codsocclt, String.Empty))
                    .Parameters.AddWithValue("mat_pers", If(mat_pers, String.Empty))
                    Global.StaffManager.ClassCon.SQLReadORA = Global.StaffManager.ClassCon.ORAcommand.ExecuteReader()
                    While Global.StaffManager.ClassCon.SQLReadORA.Read = True
                        nom_pers = Global.StaffManager.ClassCon.SQLReadORA.Item(0).ToString()
                        cod_reg = Global.StaffManager.ClassCon.SQLReadORA.Item(1).ToString()
                        sexe = Global.StaffManager.ClassCon.SQLReadORA.Item(2).ToString()
                        lib_srv = Global.StaffManager.ClassCon.SQLReadORA.Item(3).ToString()
                    End While
                    Global.StaffManager.ClassCon.SQLReadORA.Close()
                    .Parameters.Clear()
                End With
            End With
        End If


        ' The new row's columns are: 0 company, 1 staff number, 2 enrollment number, 3 name, 4
        ' service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 terminal label from device SubItems(2), and
        ' 8 an empty status cell coloured after the insert.
        With lvLogs
            'Ajout soc
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items(8).SubItems(7).Text)
            Else
                .Items.Add(codsocclt)
            End If
            With .Items.Item(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(mat_pers)
                ElseIf My.Settings.plat_form = 1 Then
                    ' In plat_form 1, no staff number is read from the database, so the padded
                    ' enrollment number fills the column.
                    .Add(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(mat_pers)
                End If

                .Add(sEnrollNumber.ToString)
                .Add(nom_pers)
                .Add(lib_srv)

                .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
                .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(8).SubItems(2).Text)
                .Add("")

            End With

            If lvLogs.Items.Count <> 0 Then
                ' Column 7 was just filled from the same device cell, so the new row's terminal
                ' cell is tinted with that terminal's colour.
                If lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                    lvLogs.Items().Item(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' The device's SubItems(6) holds nine digits read as three 3-digit channels.
                    ' For example, "255128000" gives red 255, green 128 and blue 0. The substrings
                    ' are converted to integers implicitly.
                    lvLogs.Items().Item(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(8).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(6, 3))
                End If
            End If

            lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()
            ' Resets the previous row's name cell to white so that only the newest row's name
            ' stands out in sky blue bold.
            If lvLogs.Items.Count >= 2 Then lvLogs.Items.Item(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            If lvLogs.Items.Count <> 0 Then
                ' Re-applies the gray band to columns 0, 2, 4 and 6 on every row at each punch, so
                ' the cost grows with the number of rows in the grid.
                For Each lvi As ListViewItem In lvLogs.Items
                    lvi.UseItemStyleForSubItems = False
                    lvi.SubItems(0).BackColor = Color.Gainsboro
                    lvi.SubItems(2).BackColor = Color.Gainsboro
                    lvi.SubItems(4).BackColor = Color.Gainsboro
                    lvi.SubItems(6).BackColor = Color.Gainsboro
                Next lvi
            End If
        End With
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Both long and short sex codes are accepted. The ImageIndex values 0, 1 and 2 select the
        ' male, female and unknown icons in lvLogs' image list.
        If sexe = "Homme" Or sexe = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = nom_pers
            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf sexe = "Femme" Or sexe = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = Color.Red
            TxtLbl.Text = nom_pers
            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 2

        End If

        Try
            If My.Settings.plat_form = 0 Then ' SQL mode
                ' The date is parsed back from the grid text "dd/MM/yyyy" using the current
                ' culture's date order. A parse failure falls into the Catch, and the row is
                ' marked salmon.
                Dim LogDte As Date = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                ' The day code is the year followed by the three-digit day of the year. Day 5
                ' gives the year's digits then "005", and day 36 gives the year's digits then
                ' "036".
                vcod_jour = CInt(LogDte.Year & LogDte.DayOfYear.ToString.PadLeft(3, "0"c))

                With Global.StaffManager.ClassCon.mycommand
                    .Connection = Global.StaffManager.ClassCon.sqlcon
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    .Parameters.Clear()
                    ' The insert takes its values from the grid row just built. The stored day and
                    ' hour are therefore the displayed "dd/MM/yyyy" and "HH:mm" texts.
                    .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 1 Then ' Oracle mode
                With Global.StaffManager.ClassCon.ORAcommand
                    .Connection = Global.StaffManager.ClassCon.sqlORA
                    ' In plat_form 1, the enrollment number in column 2 is stored in NUM_CARTE,
                    ' with fixed REF and IND values.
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
                With Global.StaffManager.ClassCon.ORAcommand
                    .Connection = Global.StaffManager.ClassCon.sqlORA
                    ' In plat_form 2, the date and time parts are stored in separate two-character
                    ' fields, and the company, staff number and COD_REG come from the card lookup.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("cod_soc", If(codsocclt, String.Empty))
                    .Parameters.AddWithValue("mat_pers", If(mat_pers, String.Empty))
                    .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                    .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                    .Parameters.AddWithValue("days", iDay.ToString("00"))
                    .Parameters.AddWithValue("months", iMonth.ToString("00"))
                    ' Substring(2, 2) keeps the last two digits of a four-digit year, so 1999 is
                    ' stored as "99".
                    .Parameters.AddWithValue("years", iYear.ToString().Substring(2, 2))
                    .Parameters.AddWithValue("n_carte", If(sEnrollNumber, String.Empty))
                    .Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("cod_reg", If(cod_reg, String.Empty))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If
            ' The status cell turns green only after the insert succeeds. Any exception in this
            ' block turns it salmon instead, and the row stays in the grid either way.
            lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try
    End Sub

    Private Sub axCZKEM9_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is treated as a poor-quality capture. Any other score is shown as it
        ' was reported.
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
            '///////((Print to user))////////////////////////////////
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Logs a template deletion on the device, identified by user and finger index. Nothing is
    ''' changed in the database.
    ''' </summary>
    Private Sub axCZKEM9_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub
    ''' <summary>
    ''' Records only the new user ID reported by the device.
    ''' </summary>
    Private Sub axCZKEM9_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub
    ''' <summary>
    ''' Shows the card number read by the terminal. It is not used for any lookup here.
    ''' </summary>
    Private Sub axCZKEM9_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    Private Sub axCZKEM9_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An iActionResult of zero means the enrollment succeeded and the template details are
        ' shown. Any other value shows only the result code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Echoes the alarm type, the enrollment number and the verified flag exactly as the device
    ''' reports them.
    ''' </summary>
    Private Sub axCZKEM9_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    ''' <summary>
    ''' Shows the door event type code as received.
    ''' </summary>
    Private Sub axCZKEM9_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    Private Sub axCZKEM9_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' Zero means the card was emptied successfully. Any other result is shown only as a
        ' failure.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    Private Sub axCZKEM9_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' Zero means the write succeeded and also shows the user and template length. Any other
        ' result shows only a failure line.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

End Class
