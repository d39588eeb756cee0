' Handles the real-time events raised by the axCZKEM14 device control. Each handler writes a trace
' to lbRTShow, and the attendance handler does much more. On each verified punch it plays a
' pending voice warning, looks up the person, appends a styled row to lvLogs, and shows the
' person's picture and name. It then inserts the punch into the table for the active platform. The
' handlers share ClassCon's command and reader objects, so each reader is closed and each
' parameter list is cleared before the next query. Row 13 of ListDevicesConnection supplies the
' company code (subitem 7), the device number (subitem 2) and the device color (subitem 6).
Imports System.Runtime.InteropServices
Imports zkemkeeper
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports Microsoft.Win32

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "RealTimeEvents all functions scripts"
    ''' <summary>
    ''' Runs five numbered steps in order: trace, voice warning, person lookup with the new lvLogs
    ''' row, picture and label, then the database insert. The insert reads its values back from the
    ''' new lvLogs row, so the column order set in step 3 decides what gets stored.
    ''' </summary>
    Private Sub axCZKEM14_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer
        '1)
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        ' Hour and minute are not padded here, so 9:05:07 shows as "9:5:07". The lvLogs row below
        ' pads both fields.
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))

        '2)
        Try
            ' Only platform 0 has a warning step. The empty branches for platforms 1 and 2 do
            ' nothing.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                ClassCon.mycommand.Parameters.Clear()
                ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(13).SubItems(7).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                ' If several rows match, the last one wins. If none match, swarning stays Nothing and
                ' no warning plays.
                Do While ClassCon.SQLread.Read()
                    swarning = ClassCon.SQLread.Item(0).ToString
                Loop
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()
                If swarning = "Yes" Then
                    ' Plays the voice at index 13 on the device.
                    Dim VoiceIndex As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only when the voice actually plays, so a failed play
                    ' leaves it set for the next punch. The clear matches the company and enroll_id.
                    If axCZKEM14.PlayVoiceByIndex(VoiceIndex) Then
                        ClassCon.mycommand.Connection = ClassCon.sqlcon
                        ClassCon.mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        ClassCon.mycommand.Parameters.Clear()
                        ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(13).SubItems(7).Text)
                        ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                        ClassCon.mycommand.ExecuteNonQuery()
                        ClassCon.mycommand.Parameters.Clear()
                    Else
                        axCZKEM14.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any failure in the warning step is swallowed. The shared reader is closed here so
            ' that the lookup below can open a new reader on the same command and connection.
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        End Try

        ' Whenever ClassCon.BlCheck is True after this call, the handler stops here. The warning
        ' step has already run by then, but no row is logged and nothing is stored.
        ClassCon.Product_Activation()

        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        '3)
        Dim pt_name As String = Nothing
        ' Each field stays Nothing when no row matches. That sends the sex test in step 4 to the
        ' unknown-person branch.
        Dim pt_srv As String = Nothing
        Dim pt_sex As String = Nothing
        Dim pt_mat As String = Nothing
        Dim pt_soc As String = Nothing
        Dim pt_groupe As String = Nothing

        If My.Settings.plat_form = 0 Then
            ClassCon.mycommand.Connection = ClassCon.sqlcon
            ClassCon.mycommand.Parameters.Clear()
            ' In single-company mode the lookup is keyed on the device's company and the enroll
            ' number. In multi-company mode only enroll_id is matched, and the person's company
            ' comes back in column 4. If several rows match, the last one read wins.
            If My.Settings.multi_cmp_mode = False Then
                ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(13).SubItems(7).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            Else
                ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            End If
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
            Do While ClassCon.SQLread.Read()
                pt_name = ClassCon.SQLread.Item(0).ToString
                pt_sex = ClassCon.SQLread.Item(1).ToString
                pt_mat = ClassCon.SQLread.Item(2).ToString
                pt_srv = ClassCon.SQLread.Item(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    pt_soc = ClassCon.SQLread.Item(4).ToString
                End If
            Loop
            ClassCon.SQLread.Close()
            ClassCon.mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then
            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
            ClassCon.ORAcommand.Parameters.Clear()
            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(13).SubItems(7).Text)
            ' The enroll number is left-padded with zeros to matricule_length. For example, "42"
            ' with a length of 6 becomes "000042", which must equal MAT_PERS.
            ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
            Do While ClassCon.SQLReadORA.Read()
                pt_name = ClassCon.SQLReadORA.Item(0).ToString
                pt_sex = ClassCon.SQLReadORA.Item(1).ToString
                pt_srv = ClassCon.SQLReadORA.Item(2).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 2 Then
            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
            ' Platform 2 is a two-step lookup: the card number gives the company and matricule,
            ' and those give the person's details and COD_REG group. If the card is unknown, the
            ' second query runs with empty strings.
            ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
            ClassCon.ORAcommand.Parameters.Clear()
            ClassCon.ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
            Do While ClassCon.SQLReadORA.Read()
                pt_soc = ClassCon.SQLReadORA.Item(0).ToString
                pt_mat = ClassCon.SQLReadORA.Item(1).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()

            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
            ClassCon.ORAcommand.Parameters.Clear()
            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", If(pt_soc, ""))
            ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", If(pt_mat, ""))
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
            Do While ClassCon.SQLReadORA.Read()
                pt_name = ClassCon.SQLReadORA.Item(0).ToString
                pt_groupe = ClassCon.SQLReadORA.Item(1).ToString
                pt_sex = ClassCon.SQLReadORA.Item(2).ToString
                pt_srv = ClassCon.SQLReadORA.Item(3).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        End If

        With lvLogs
            ' The first column holds the device's company in single-company mode or on platform 1.
            ' Otherwise it holds the company returned by the lookup.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items(13).SubItems(7).Text)
            Else
                .Items.Add(pt_soc)
            End If
            ' Subitem layout of each row: 0 company, 1 matricule, 2 enroll number, 3 name, 4
            ' service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 device number, 8 insert status. The
            ' colouring code and step 5 use these indexes directly.
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(pt_mat)
                ElseIf My.Settings.plat_form = 1 Then
                    ' On platform 1 the matricule column is the same zero-padded value used as the
                    ' query key.
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(pt_mat)
                End If
                .Add(sEnrollNumber.ToString)
                .Add(pt_name)
                .Add(pt_srv)
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))

                .Add(ListDevicesConnection.Items(13).SubItems(2).Text)

                ' This empty cell is recoloured in step 5 to show whether the insert succeeded.
                .Add("")
            End With
        End With

        If lvLogs.Items.Count <> 0 Then
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then
                ' Subitems show their own BackColor only when UseItemStyleForSubItems is False.
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                ' Subitem 6 of the device row is read as nine digits, three per channel. For
                ' example, "255128000" gives red 255, green 128 and blue 0. A shorter or
                ' non-numeric text throws here, outside any Try.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(6, 3)))
            End If
        End If

        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
        ' Only the newest name cell is highlighted. The previous row's name cell is reset to
        ' white, so exactly one row stands out.
        If lvLogs.Items.Count >= 2 Then
            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)

        ' Columns 0, 2, 4 and 6 of every row are shaded on every punch, not just the new row's, so
        ' the work grows with the number of logged rows.
        If lvLogs.Items.Count <> 0 Then
            For Each myLVI As ListViewItem In lvLogs.Items
                myLVI.UseItemStyleForSubItems = False
                myLVI.SubItems(0).BackColor = Color.Gainsboro
                myLVI.SubItems(2).BackColor = Color.Gainsboro
                myLVI.SubItems(4).BackColor = Color.Gainsboro
                myLVI.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If

        '4)
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Both the long and the one-letter sex codes are accepted. Any other value, including
        ' Nothing from a failed lookup, shows the anonymous picture and "Personnel inconnu".
        ' ImageIndex 0, 1 or 2 mirrors the same choice in the list.
        If pt_sex = "Homme" Or pt_sex = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = pt_name
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf pt_sex = "Femme" Or pt_sex = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = Color.Red
            TxtLbl.Text = pt_name
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If

        '5)
        Try
            If My.Settings.plat_form = 0 Then
                ' The date is parsed back from the row's dd/MM/yyyy text with CDate, which uses
                ' the current culture.
                Dim dt As DateTime = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ' Builds the year followed by the day of the year padded to three digits. Day 36
                ' becomes "036" after the four-digit year, giving a seven-digit number.
                Dim jr As Integer = CStr(dt.Year) & dt.DayOfYear.ToString.PadLeft(3, "0"c)
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ' The mouchard column is always written as 'A' for punches stored by this handler.
                ClassCon.mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                ClassCon.mycommand.Parameters.Clear()
                ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@cod_jour", CStr(jr))
                ClassCon.mycommand.ExecuteNonQuery()
                ClassCon.mycommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 1 Then
                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                ' On platform 1 the raw enroll number from subitem 2 is stored as NUM_CARTE, and
                ' REF and IND are fixed to '0'.
                ClassCon.ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                ClassCon.ORAcommand.Parameters.Clear()
                ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ClassCon.ORAcommand.ExecuteNonQuery()
                ClassCon.ORAcommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 2 Then
                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                ' On platform 2 the date and time are stored as separate zero-padded two-character
                ' fields. If the card lookup found nothing, the company, matricule and group are
                ' stored as empty strings.
                ClassCon.ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                ClassCon.ORAcommand.Parameters.Clear()
                ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", If(pt_soc, ""))
                ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", If(pt_mat, ""))
                ClassCon.ORAcommand.Parameters.AddWithValue("h_point", iHour.ToString("00"))
                ClassCon.ORAcommand.Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                ClassCon.ORAcommand.Parameters.AddWithValue("days", iDay.ToString("00"))
                ClassCon.ORAcommand.Parameters.AddWithValue("months", iMonth.ToString("00"))
                ' Keeps the last two digits of the four-digit year.
                ClassCon.ORAcommand.Parameters.AddWithValue("years", iYear.ToString.Substring(2, 2))
                ClassCon.ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                ClassCon.ORAcommand.Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("cod_reg", If(pt_groupe, ""))
                ClassCon.ORAcommand.ExecuteNonQuery()
                ClassCon.ORAcommand.Parameters.Clear()
            End If
            ' The status cell turns green only when the platform's insert ran without throwing.
            ' When plat_form is outside 0 to 2, no insert runs and the cell still turns green.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            ' Any exception in this step, including a date that CDate cannot parse, marks the
            ' row's status cell salmon instead of stopping the handler.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try
    End Sub

    Private Sub axCZKEM14_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is shown as a poor-quality message, and any other score is printed as
        ' is.
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString)
        End If
    End Sub

    ''' <summary>
    ''' This handler only traces the event and changes no local data.
    ''' </summary>
    Private Sub axCZKEM14_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())
    End Sub

    Private Sub axCZKEM14_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
    End Sub

    ''' <summary>
    ''' The card number is joined with + here, which with a String on the left concatenates like
    ''' &amp;.
    ''' </summary>
    Private Sub axCZKEM14_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    Private Sub axCZKEM14_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of 0 means the enrollment succeeded, and the template length is
        ' printed. Any other value is printed as an error code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
        End If

    End Sub

    ''' <summary>
    ''' The alarm type and verified values are shown as raw integers without interpretation.
    ''' </summary>
    Private Sub axCZKEM14_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())

    End Sub

    ''' <summary>
    ''' The door event type is shown as a raw integer.
    ''' </summary>
    Private Sub axCZKEM14_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
    End Sub

    Private Sub axCZKEM14_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' An action result of 0 reports success, and any other value reports failure without its
        ' code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If

    End Sub

    Private Sub axCZKEM14_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' Only a successful write prints the enroll number and template length. A failed write
        ' prints a fixed message without the result code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If

    End Sub

#End Region
End Class
