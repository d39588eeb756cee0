' Handles real-time events raised by the axCZKEM8 device control on the MainMenu form, echoing
' each event's data as text lines in lbRTShow. The attendance event goes further. It may play a
' voice prompt for a flagged person, looks the person up, appends a row to lvLogs and writes a
' punch record to the database. My.Settings.plat_form picks one of three database layouts (0, 1,
' 2). All database work reuses the form-wide command and reader fields, so each step resets
' connection, text and parameters first, and device values come from the row at index 7 of
' ListDevicesConnection.
Imports CloudToolkitN6

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Rt events"

    ''' <summary>
    ''' Runs for each verified attendance punch, in a fixed order: echo, warning prompt,
    ''' Product_Activation gate, personnel lookup, new lvLogs row, styling, then the insert. The
    ''' inserts read values back from the new row's cells, so the row must exist first. Cells are 0
    ''' company, 1 matricule, 2 enroll number, 3 name, 4 service, 5 date, 6 time, 7 device text and
    ''' 8 status.
    ''' </summary>
    Private Sub axCZKEM8_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
        ' The date is echoed day first, so 5 March 2024 shows as 05/03/2024; the lvLogs date cell
        ' uses the same format and is parsed again for the day code.
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
        lbRTShow.Items.Add("...Time:" & iHour.ToString & ":" & iMinute.ToString & ":" & iSecond.ToString("00"))
        Try
            ' The warning check runs only for platform 0, since the branches for 1 and 2 are
            ' empty. Any failure here is caught below, so the punch is still logged.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                ' The ? placeholders bind by position, so parameters must be added in query order.
                ' The COD_SOC value is subitem 7 of the row at index 7 of ListDevicesConnection.
                mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                mycommand.Parameters.AddWithValue("@soc", ListDevicesConnection.Items.Item(7).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@enroll", sEnrollNumber.ToString)
                SQLread = mycommand.ExecuteReader
                mycommand.Parameters.Clear()
                ' Only the last row read is kept. If no row comes back, swarning stays Nothing and
                ' no prompt is played.
                Do While SQLread.Read()
                    swarning = SQLread.Item(0).ToString()
                Loop
                SQLread.Close()
                ' Only an exact "Yes" triggers the prompt.
                If swarning = "Yes" Then
                    Dim VoiceIndex As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports that the voice played.
                    ' Otherwise the device error code is fetched into idwErrorCode and the flag
                    ' stays "Yes", so the prompt is tried again on the person's next punch.
                    If axCZKEM8.PlayVoiceByIndex(VoiceIndex) Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' The flag is read through V_PERS but reset in TblPersonnel.
                        mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        mycommand.Parameters.AddWithValue("@soc", ListDevicesConnection.Items.Item(7).SubItems(7).Text)
                        mycommand.Parameters.AddWithValue("@enroll", sEnrollNumber.ToString)
                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()
                    Else
                        axCZKEM8.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any error from the warning step is swallowed here. The shared reader is closed if it
            ' was left open, so the later queries can reuse it.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        ' When ClassCon.BlCheck is True after Product_Activation, the handler stops here. The
        ' punch has been echoed to lbRTShow, but no lvLogs row or database record is made.
        Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        ' These are filled by whichever platform branch runs and stay Nothing when no row matches;
        ' an unset sex leads to the unknown-person display.
        Dim PersName As String = Nothing
        Dim sex As String = Nothing
        Dim mat As String = Nothing
        Dim srv As String = Nothing
        Dim Reg As String = Nothing
        Dim Soc As String = Nothing

        If My.Settings.plat_form = 0 Then
            mycommand.Connection = sqlcon
            mycommand.Parameters.Clear()
            ' In single-company mode the lookup is limited to the device's COD_SOC. In
            ' multi-company mode any company's enroll_id matches and COD_SOC is read back into
            ' Soc. With several matching rows, only the last one read is kept.
            If My.Settings.multi_cmp_mode = False Then 'Connexion à une seule entreprise
                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                mycommand.Parameters.AddWithValue("@soc", ListDevicesConnection.Items.Item(7).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@enroll", sEnrollNumber.ToString)
            Else
                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                mycommand.Parameters.AddWithValue("@enroll", sEnrollNumber.ToString)
            End If
            Try
            SQLread = mycommand.ExecuteReader
            mycommand.Parameters.Clear()
            Do While SQLread.Read()
                PersName = SQLread.Item(0).ToString()
                sex = SQLread.Item(1).ToString()
                mat = SQLread.Item(2).ToString()
                srv = SQLread.Item(3).ToString()
                If My.Settings.multi_cmp_mode = True Then
                    Soc = SQLread.Item(4).ToString()
                End If
            Loop
            Finally
                ' The reader is closed even if reading throws, but exceptions from this lookup are
                ' not caught here and propagate out of the handler before any row is added.
                If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
            End Try
        ElseIf My.Settings.plat_form = 1 Then
            ORAcommand.Connection = sqlORA
            ORAcommand.Parameters.Clear()
            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:soc and MAT_PERS =:mat"
            ORAcommand.Parameters.AddWithValue("soc", ListDevicesConnection.Items.Item(7).SubItems(7).Text)
            ' The enroll number is left-padded with zeros to matricule_length to match MAT_PERS,
            ' so "42" with a length of 6 becomes "000042".
            ORAcommand.Parameters.AddWithValue("mat", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
            SQLReadORA = ORAcommand.ExecuteReader
            ORAcommand.Parameters.Clear()
            Do While SQLReadORA.Read()
                PersName = SQLReadORA.Item(0).ToString()
                sex = SQLReadORA.Item(1).ToString()
                srv = SQLReadORA.Item(2).ToString()
            Loop
            SQLReadORA.Close()
        ElseIf My.Settings.plat_form = 2 Then
            ORAcommand.Connection = sqlORA
            ORAcommand.Parameters.Clear()
            ' Platform 2 treats the enroll number as a card number. This query maps it to COD_SOC
            ' and MAT_PERS, and the next query uses those to fetch the person. If no card matches,
            ' both stay Nothing and empty strings are passed on.
            ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:card)"
            ORAcommand.Parameters.AddWithValue("card", If(sEnrollNumber, ""))
            SQLReadORA = ORAcommand.ExecuteReader
            ORAcommand.Parameters.Clear()
            Do While SQLReadORA.Read()
                Soc = SQLReadORA.Item(0).ToString()
                mat = SQLReadORA.Item(1).ToString()
            Loop
            SQLReadORA.Close()
            ORAcommand.Connection = sqlORA
            ORAcommand.Parameters.Clear()
            ' Reg (COD_REG) is read only here and used only in the platform 2 insert.
            ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:soc and MAT_PERS =:mat"
            ORAcommand.Parameters.AddWithValue("soc", If(Soc, ""))
            ORAcommand.Parameters.AddWithValue("mat", If(mat, ""))
            SQLReadORA = ORAcommand.ExecuteReader
            ORAcommand.Parameters.Clear()
            Do While SQLReadORA.Read()
                PersName = SQLReadORA.Item(0).ToString()
                Reg = SQLReadORA.Item(1).ToString()
                sex = SQLReadORA.Item(2).ToString()
                srv = SQLReadORA.Item(3).ToString()
            Loop
            SQLReadORA.Close()
        End If

        With lvLogs
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items.Item(7).SubItems(7).Text)
            Else
                ' Soc is filled on platform 0 in multi-company mode and on platform 2.
                .Items.Add(Soc)
            End If

            ' The cell order built here is what the styling and insert code below index into, so
            ' adding or reordering a cell shifts every later index.
            With .Items(.Items.Count - 1).SubItems

                If My.Settings.plat_form = 0 Then
                    .Add(mat)
                ElseIf My.Settings.plat_form = 1 Then
                    ' Platform 1's query returns no matricule, so the padded enroll number used
                    ' for the lookup is shown instead.
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(mat)
                End If
                .Add(sEnrollNumber.ToString)
                .Add(PersName)
                .Add(srv)
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                ' The time cell is HH:mm with no seconds, so 8:05:41 becomes 08:05.
                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                ' Subitem 2 of the row at index 7 becomes cell 7, which the inserts later send as
                ' the point or device value.
                .Add(ListDevicesConnection.Items.Item(7).SubItems(2).Text)
                ' Status cell 8 starts empty and is colored after the insert.
                .Add("")
            End With
        End With

        If lvLogs.Items.Count <> 0 Then
            ' Cell 7 was just filled from this same subitem, so the device column takes the color
            ' held in subitem 6 of that device row. That text is split into three 3-digit parts
            ' for red, green and blue, so "255128000" gives 255, 128, 0. It must hold at least
            ' nine characters, and each part must be 0 to 255.
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items.Item(7).SubItems(2).Text Then
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items.Item(7).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items.Item(7).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items.Item(7).SubItems(6).Text.Substring(6, 3))
            End If
        End If

        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the previous row's name cell is reset to white, so the newest punch alone keeps the
        ' sky-blue highlight. The bold font on older rows is not reset.
        If lvLogs.Items.Count >= 2 Then
            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = System.Drawing.Color.White
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)

        If lvLogs.Items.Count <> 0 Then
            ' Cells 0, 2, 4 and 6 of every row are shaded gray on each punch, giving alternating
            ' column bands. The work grows with the number of logged rows.
            For Each elm As ListViewItem In lvLogs.Items
                elm.UseItemStyleForSubItems = False
                elm.SubItems(0).BackColor = Color.Gainsboro
                elm.SubItems(2).BackColor = Color.Gainsboro
                elm.SubItems(4).BackColor = Color.Gainsboro
                elm.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If

        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Sex matches both word and single-letter codes. Anything else, including no person found,
        ' shows the anonymous picture and "Personnel inconnu". ImageIndex 0, 1 and 2 pick images
        ' from the list view's image list.
        If sex = "Homme" Or sex = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = System.Drawing.Color.Blue
            TxtLbl.Text = PersName
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf sex = "Femme" Or sex = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = System.Drawing.Color.Red
            TxtLbl.Text = PersName
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = System.Drawing.Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If

        Try
            If My.Settings.plat_form = 0 Then
                ' Builds a day code from the year and the three-digit day of year. For 05/03/2024
                ' the day is 65, giving 2024 & "065" = 2024065. The parse uses the current
                ' culture, so the day-first cell must suit it; a failed parse is caught below and
                ' marks the row salmon.
                Dim vcod_jour As Integer = CType(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text, DateTime).Year & CType(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text, DateTime).DayOfYear.ToString.PadLeft(3, "0")
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                ' Values come from the new row's cells 0, 2, 5, 6 and 7, added in placeholder
                ' order because binding is positional.
                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                mycommand.Parameters.AddWithValue("@soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                mycommand.Parameters.AddWithValue("@enroll", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                mycommand.Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                mycommand.Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                mycommand.Parameters.AddWithValue("@point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@codjour", vcod_jour.ToString)
                ' Parameters are cleared even when the insert throws, before the outer Catch
                ' colors the row.
                Try
                    mycommand.ExecuteNonQuery()
                Finally
                    mycommand.Parameters.Clear()
                End Try
            ElseIf My.Settings.plat_form = 1 Then
                ORAcommand.Connection = sqlORA
                ORAcommand.Parameters.Clear()
                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:soc,:card,:jour,:heure,:point,'0','0')"
                ORAcommand.Parameters.AddWithValue("soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                ORAcommand.Parameters.AddWithValue("card", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                ORAcommand.Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ORAcommand.Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                ORAcommand.Parameters.AddWithValue("point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                Try
                    ORAcommand.ExecuteNonQuery()
                Finally
                    ORAcommand.Parameters.Clear()
                End Try
            ElseIf My.Settings.plat_form = 2 Then
                ORAcommand.Connection = sqlORA
                ORAcommand.Parameters.Clear()
                ' Platform 2 stores hour, minute, day, month and year as separate zero-padded
                ' strings rather than the row's date and time cells, along with the card number,
                ' device cell and COD_REG.
                ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:soc,:mat,:hh,:mi,:dd,:mo,:yy,:card,:dev,'',:reg,'I','','M')"
                ORAcommand.Parameters.AddWithValue("soc", If(Soc, ""))
                ORAcommand.Parameters.AddWithValue("mat", If(mat, ""))
                ORAcommand.Parameters.AddWithValue("hh", iHour.ToString("00"))
                ORAcommand.Parameters.AddWithValue("mi", iMinute.ToString("00"))
                ORAcommand.Parameters.AddWithValue("dd", iDay.ToString("00"))
                ORAcommand.Parameters.AddWithValue("mo", iMonth.ToString("00"))
                ' The year is sent as its last two digits, so 2024 gives "24". This relies on a
                ' four-digit year.
                ORAcommand.Parameters.AddWithValue("yy", iYear.ToString.Substring(2, 2))
                ORAcommand.Parameters.AddWithValue("card", If(sEnrollNumber, ""))
                ORAcommand.Parameters.AddWithValue("dev", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ORAcommand.Parameters.AddWithValue("reg", If(Reg, ""))
                Try
                    ORAcommand.ExecuteNonQuery()
                Finally
                    ORAcommand.Parameters.Clear()
                End Try
            End If
            ' Cell 8 shows the outcome. It turns green when this block finishes without error and
            ' salmon when any step here throws, including the day-code parse.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try

    End Sub

    Private Sub axCZKEM8_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is reported as poor quality, and nothing else is shown.
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
            Return
        End If
        lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString())
    End Sub
    'Launch this event when a user's fingerprint template has been deleted from the Reader 
    Private Sub axCZKEM8_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        ' Only echoes the event to lbRTShow; no database work is done.
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())
    End Sub
    'Launch this event when the new user performs enrollment on the reader
    Private Sub axCZKEM8_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
    End Sub
    'Launch this event when the IDCARD or MIFARECARD is placed on the Reader  
    Private Sub axCZKEM8_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
    End Sub
    'Launched when you enroll the template with the mode for enroll once -ENROLLMODEONCE(the second and out parameter are equal) 
    Private Sub axCZKEM8_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' Any non-zero action result is reported as an error, and the template details are not
        ' shown.
        If iActionResult <> 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
            Return
        End If
        lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
        lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
    End Sub
    'Launched when a duress alarm occurs 
    Private Sub axCZKEM8_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        ' Only echoes the alarm values to lbRTShow; nothing is logged in lvLogs or the database.
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())
    End Sub
    'Launched when you pulse the exit button,detector the door sensor or other warning message.  
    Private Sub axCZKEM8_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
    End Sub
    'Launched when you put the Empty Mifare Card on the card reader  
    Private Sub axCZKEM8_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' A result of 0 means success; any other value is reported as failure.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub
    'Launched when you put the Written Mifare Card on the card reader  
    Private Sub axCZKEM8_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' The enroll number and length are shown only when the write succeeded.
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
