' Handles the real-time events raised by the attendance terminal held in axCZKEM16, which is the
' device described by row 15 of ListDevicesConnection. Most handlers only append a text trace to
' lbRTShow. The attendance-transaction handler does the real work. It checks a per-person warning
' flag and plays a voice prompt, then looks the person up in the database chosen by
' My.Settings.plat_form: 0 goes through the OleDb mycommand and sqlcon, while 1 and 2 go through
' ORAcommand and sqlORA. It then appends a row to lvLogs, shows the person's picture and name, and
' writes the punch to the database. The command objects and readers are shared across calls, so
' each query clears its parameters and closes its reader before the next one runs.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OracleClient
Imports System.Deployment.Application
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Real_Time_Logs"

    ''' <summary>
    ''' Runs once per verified punch on this terminal. The steps must stay in order: on platforms 0
    ''' and 1 the final insert reads the company, enroll number, date, time and device back from the
    ''' lvLogs row built earlier, so that row must exist before the insert.
    ''' </summary>
    Private Sub axCZKEM16_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer

        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
        ' Day and month are padded to two digits here, and the time below pads only the seconds;
        ' these trace lines are separate from the formats stored in lvLogs.
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))
        Try
            ' The warning check runs only on platform 0; platforms 1 and 2 skip straight to the
            ' personnel lookup.
            If My.Settings.plat_form = 0 Then
                Dim Warning As String = Nothing

                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.Clear()
                    ' OleDb binds ? placeholders by position, so the parameters must be added in
                    ' placeholder order; their names are only labels. Column 7 of the device row
                    ' holds this terminal's company code.
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End With
                SQLread = mycommand.ExecuteReader
                ' If several rows match, the last one read wins; with no matching row Warning
                ' stays Nothing and the voice step is skipped.
                Do While SQLread.Read
                    Warning = (SQLread.Item(0).ToString)
                Loop
                SQLread.Close()
                mycommand.Parameters.Clear()

                If Warning = "Yes" Then
                    Dim VoiceIndex As Integer
                    VoiceIndex = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports that the voice played, so
                    ' after a failure it stays set and the prompt is tried again at the next
                    ' punch; the device error code is then fetched into idwErrorCode.
                    If axCZKEM16.PlayVoiceByIndex(VoiceIndex) Then
                        With mycommand
                            .Connection = sqlcon
                            ' This clears the flag in the company the lookup above filtered by.
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        axCZKEM16.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any failure in the warning step is absorbed after closing a reader left open, so the
            ' punch is still looked up, shown and stored.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
     
        ' Product_Activation runs on every punch, and when ClassCon.BlCheck is set afterwards the
        ' handler returns before any row is shown or stored.
        Product_Activation()
        If ClassCon.BlCheck Then Exit Sub
        ' These stay Nothing when a lookup finds no row, which later leads to the unknown-person
        ' display and to empty strings in the platform 2 insert.
        Dim persname As String = Nothing
        Dim sexe As String = Nothing
        Dim matpers As String = Nothing
        Dim lib_srv As String = Nothing
        Dim cod_soc As String = Nothing
        Dim cod_reg As String = Nothing

        If My.Settings.plat_form = 0 Then
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                ' In multi-company mode only the enroll number is searched and the company is read
                ' back from the view, so a person from any company can match on this terminal.
                If Not My.Settings.multi_cmp_mode Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End If
            End With

            SQLread = mycommand.ExecuteReader
            Do While SQLread.Read
                persname = SQLread.Item(0).ToString
                sexe = SQLread.Item(1).ToString
                matpers = SQLread.Item(2).ToString
                lib_srv = SQLread.Item(3).ToString
                If My.Settings.multi_cmp_mode Then cod_soc = SQLread.Item(4).ToString
            Loop
            SQLread.Close()
            mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then
            With ORAcommand
                .Connection = sqlORA
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                ' Oracle personnel are keyed by a zero-padded matricule: with matricule_length 5,
                ' enroll number 42 becomes 00042. No matricule column is read, so matpers stays
                ' Nothing and the log row builds the padded value itself.
                .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
            End With
            SQLReadORA = ORAcommand.ExecuteReader()
            Do While SQLReadORA.Read
                persname = SQLReadORA.Item(0).ToString
                sexe = SQLReadORA.Item(1).ToString
                lib_srv = SQLReadORA.Item(2).ToString
            Loop
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 2 Then
            With ORAcommand
                .Connection = sqlORA
                ' Platform 2 treats the enroll number as a card number and resolves it to a
                ' company and matricule first. The second query needs both values, and both fall
                ' back to empty strings when the card is unknown.
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                .Parameters.Clear()
                .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
            End With
            SQLReadORA = ORAcommand.ExecuteReader()
            Do While SQLReadORA.Read

                cod_soc = SQLReadORA.Item(0).ToString
                matpers = SQLReadORA.Item(1).ToString

            Loop
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
            With ORAcommand
                .Connection = sqlORA
                ' Besides name, sex and department, this query reads COD_REG, which only the
                ' platform 2 insert uses.
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                .Parameters.AddWithValue("mat_pers", If(matpers, ""))
            End With
            SQLReadORA = ORAcommand.ExecuteReader()
            Do While SQLReadORA.Read
                persname = SQLReadORA.Item(0).ToString
                cod_reg = SQLReadORA.Item(1).ToString
                sexe = SQLReadORA.Item(2).ToString
                lib_srv = SQLReadORA.Item(3).ToString
            Loop
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        End If

        With lvLogs
            ' Column 0 takes the terminal's company unless multi-company mode is on with platform
            ' 0 or 2. In that case it takes the company found by the lookup.
            If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items(15).SubItems(7).Text)
            Else : .Items.Add(cod_soc)
            End If
            ' The row columns are 0 company, 1 matricule, 2 enroll number, 3 name, 4 department,
            ' 5 date, 6 time, 7 device, 8 save status. The insert below reads these columns by
            ' index.
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(matpers)
                ElseIf My.Settings.plat_form = 1 Then
                    ' Platform 1 shows the padded enroll number as the matricule because its
                    ' lookup does not return one.
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(matpers)
                End If

                .Add(sEnrollNumber.ToString())
                .Add(persname)
                .Add(lib_srv)
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
                ' Only hours and minutes are kept, so two punches in the same minute produce
                ' identical date and time cells.
                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(15).SubItems(2).Text)
                .Add("")
            End With
        End With
        If lvLogs.Items.Count <> 0 Then
            ' Column 6 of the device row is read as nine digits, three per colour channel:
            ' 255128000 gives red 255, green 128 and blue 0. A shorter string, or a channel above
            ' 255, throws here.
            If lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(15).SubItems(2).Text Then
                lvLogs.Items.Item(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(15).SubItems(6).Text.Substring(0, 3)), _
                                                                                            CInt(ListDevicesConnection.Items(15).SubItems(6).Text.Substring(3, 3)), _
                                                                                            CInt(ListDevicesConnection.Items(15).SubItems(6).Text.Substring(6, 3)))
            End If
        End If
        lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the newest row's name cell stays highlighted; the previous row's name cell is reset
        ' to white.
        If lvLogs.Items.Count >= 2 Then lvLogs.Items.Item(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
        If lvLogs.Items.Count <> 0 Then
            Dim row As ListViewItem
            ' Every row is restyled on each punch to keep columns 0, 2, 4 and 6 shaded.
            ' UseItemStyleForSubItems must be False for the per-cell colours to show.
            For Each row In lvLogs.Items
                row.UseItemStyleForSubItems = False
                row.SubItems.Item(0).BackColor = Color.Gainsboro
                row.SubItems.Item(2).BackColor = Color.Gainsboro
                row.SubItems.Item(4).BackColor = Color.Gainsboro
                row.SubItems.Item(6).BackColor = Color.Gainsboro
            Next
        End If
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Both the word and the letter spellings are accepted. Any other value, including Nothing
        ' when no person matched, shows the anonymous picture and image index 2.
        If sexe = "Homme" Or sexe = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = persname

            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf sexe = "Femme" Or sexe = "F" Then
            PicPers.Image = My.Resources.femelle96
            TxtLbl.ForeColor = Color.Red
            TxtLbl.Text = persname

            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 1

        Else

            PicPers.Image = My.Resources.anonymous96
            TxtLbl.ForeColor = Color.Black
            TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 2

        End If
        Try
            If My.Settings.plat_form = 0 Then
                ' The dd/MM/yyyy text from column 5 is turned back into a Date by Visual Basic's
                ' implicit conversion, which follows the current culture's date order.
                Dim dtp As Date = lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(5).Text
                ' cod_jour is the year followed by the day of the year padded to three digits, so
                ' day 36 gives the year digits then 036. The result is a seven-digit number that
                ' fits in an Integer.
                Dim vcod_jour As Integer = dtp.Year & dtp.DayOfYear.ToString.PadLeft(3, "0"c)
                With mycommand
                    .Connection = sqlcon
                    ' The mouchard column gets the literal 'A'. The other values come from the
                    ' row's cells, added in placeholder order.
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("@enroll_id", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("@jour", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("@heure", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("@num_point", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 1 Then
                With ORAcommand
                    .Connection = sqlORA
                    ' NUM_CARTE receives the enroll number from column 2 as it stands, while REF
                    ' and IND are fixed to '0'.
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("cod_soc", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("num_carte", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("jour", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("heure", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("num_point", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 2 Then
                With ORAcommand
                    .Connection = sqlORA
                    ' Platform 2 builds each two-character date and time part from the event
                    ' arguments rather than from the row. NAT_POINT and NUM_POINT are empty,
                    ' ETAT_IND is 'I' and TYP_VALID is 'M'.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                    .Parameters.AddWithValue("mat_pers", If(matpers, ""))
                    .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                    .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                    .Parameters.AddWithValue("days", iDay.ToString("00"))
                    .Parameters.AddWithValue("months", iMonth.ToString("00"))
                    ' A four-digit year keeps its last two digits; a shorter year string makes
                    ' Substring throw, which marks the row as failed.
                    .Parameters.AddWithValue("years", iYear.ToString().Substring(2, 2))
                    .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                    .Parameters.AddWithValue("num_pointeuse", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("cod_reg", If(cod_reg, ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If

            ' The save cell turns green once the insert has run and salmon when any step in this
            ' block throws; nothing is retried.
            lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try
    End Sub
    
    Private Sub axCZKEM16_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is reported as poor quality; zero and above are printed as given.
        If (iScore < 0) Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered..." & "Score:" & iScore.ToString())
        End If
    End Sub

    Private Sub axCZKEM16_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())

    End Sub

    Private Sub axCZKEM16_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub

    ''' <summary>
    ''' Card numbers are only traced here; database work happens in the attendance handler.
    ''' </summary>
    Private Sub axCZKEM16_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
    End Sub

    Private Sub axCZKEM16_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of 0 is treated as success and prints the template details; any other
        ' value is printed as an error code.
        If (iActionResult = 0) Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())

        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Alarm type, enroll number and verified flag are printed as raw numbers without
    ''' interpretation.
    ''' </summary>
    Private Sub axCZKEM16_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())
    End Sub

    Private Sub axCZKEM16_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
    End Sub

    Private Sub axCZKEM16_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' 0 is reported as the card being emptied; any other value is reported as failure.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    Private Sub axCZKEM16_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' The enroll number and template length are printed only when the write succeeded.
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
