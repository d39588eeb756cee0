' Handles the real-time events raised by the axCZKEM3 device control on the main form. Every
' handler writes a trace to lbRTShow, and the attendance-transaction handler does the real work.
' It checks a warning flag, looks up the person for the active My.Settings.plat_form, appends and
' styles a row in lvLogs, and shows the person's picture and name. It then inserts the punch into
' the matching database and colours the status cell by the outcome. The form-level commands,
' connections and readers (mycommand/sqlcon/SQLread, ORAcommand/sqlORA/SQLReadORA) are reused for
' every query, so parameters are cleared before and after each one. Row index 2 of
' ListDevicesConnection supplies the company code (subitem 7), the serial (subitem 2) and a colour
' (subitem 6).
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Real Time Events Sub-Procedures"

    ''' <summary>
    ''' Runs in a fixed order: trace, warning voice (platform 0 only), Product_Activation gate,
    ''' person lookup, lvLogs row and display, database insert. A punch whose lookup finds nobody is
    ''' still logged and inserted, with empty name and service.
    ''' </summary>
    Private Sub axCZKEM3_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)

        ' Receives the device's last error code when voice playback fails.
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        ' Day and month are zero-padded, so day 5 and month 3 print as "05/03/" followed by the
        ' year.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
        ' Only seconds are padded here: hour 9, minute 5, second 7 prints "9:5:07", unlike the
        ' padded time stored in lvLogs.
        lbRTShow.Items.Add("...Time:" + iHour.ToString() + ":" + iMinute.ToString() + ":" + iSecond.ToString("00"))


        ' This Try covers only the warning check. On any failure the reader is closed if still
        ' open and the handler goes on to log the punch.
        Try
            If My.Settings.plat_form = 0 Then
                Dim Warning As String = Nothing
                mycommand.Connection = sqlcon
                mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                mycommand.Parameters.Clear()
                ' The company code comes from subitem 7 of row index 2 in ListDevicesConnection,
                ' as in every device-scoped query below.
                mycommand.Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items.Item(2).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                SQLread = mycommand.ExecuteReader
                ' If several rows match, the last one's value wins; with no row Warning stays
                ' Nothing and no voice is played.
                Do While SQLread.Read()
                    Warning = SQLread.Item(0).ToString
                Loop
                SQLread.Close()
                mycommand.Parameters.Clear()
                If Warning = "Yes" Then
                    ' Voice index 13 is passed to the device as-is.
                    Dim iIndex As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports playback success, so a
                    ' failed playback leaves it set for the next punch.
                    If axCZKEM3.PlayVoiceByIndex(iIndex) Then

                        mycommand.Connection = sqlcon
                        ' The flag is read from the V_PERS view but cleared in TblPersonnel, using
                        ' the same company and enroll_id pair.
                        mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        mycommand.Parameters.Clear()
                        mycommand.Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items.Item(2).SubItems(7).Text)
                        mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()

                    Else
                        axCZKEM3.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Only the reader is closed; the exception itself is not reported.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try

        'Genration Key
        Product_Activation()
        ' When the activation check sets BlCheck, the handler stops here: the punch is traced in
        ' lbRTShow but gets no lvLogs row and no database insert.
        If ClassCon.BlCheck = True Then
            Return
        End If
        ' These stay Nothing when the lookup returns no row, which later selects the "unknown
        ' person" display.
        Dim name As String = Nothing
        Dim gender As String = Nothing
        Dim cod_reg As String = Nothing
        Dim Service As String = Nothing
        Dim MatOrigine As String = Nothing
        Dim CodeSoc As String = Nothing
        ' Platform 0 uses the OleDb connection; platforms 1 and 2 use Oracle.
        If My.Settings.plat_form = 0 Then '0=Lorlato Logic 1=Lorlato Client/Server
            mycommand.Connection = sqlcon
            mycommand.Parameters.Clear()
            ' Single-company mode filters by the device's company. Multi-company mode matches
            ' enroll_id across all companies and takes COD_SOC from the row found.
            If My.Settings.multi_cmp_mode = False Then
                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                mycommand.Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items.Item(2).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            Else
                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                ' OleDb parameters are positional, so they must be added in the order of the ?
                ' markers.
                mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            End If
            SQLread = mycommand.ExecuteReader
            ' With several matches the last row's values are kept.
            Do While SQLread.Read()
                name = SQLread.Item(0).ToString
                gender = SQLread.Item(1).ToString
                MatOrigine = SQLread.Item(2).ToString
                Service = SQLread.Item(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    CodeSoc = SQLread.Item(4).ToString
                End If
            Loop
            SQLread.Close()
            mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then '0=Lorlato Logic 1=Lorlato Client/Server
            ORAcommand.Connection = sqlORA
            ' Platform 1 joins last and first name and fetches the service through a correlated
            ' subquery; MatOrigine is not filled on this path.
            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
            ORAcommand.Parameters.Clear()
            ORAcommand.Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items.Item(2).SubItems(7).Text)
            ' The enroll number is left-padded with "0" to matricule_length: length 6 turns "42"
            ' into "000042". A longer number is left unchanged.
            ORAcommand.Parameters.AddWithValue("p_mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
            SQLReadORA = ORAcommand.ExecuteReader
            Do While SQLReadORA.Read()
                name = SQLReadORA.Item(0).ToString
                gender = SQLReadORA.Item(1).ToString
                Service = SQLReadORA.Item(2).ToString
            Loop
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 2 Then
            ORAcommand.Connection = sqlORA
            ' Platform 2 resolves in two steps: the card number gives company and matricule, and
            ' those then select the personnel details.
            ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:p_n_carte)"
            ORAcommand.Parameters.Clear()
            ' A Nothing enroll number is sent as an empty string.
            ORAcommand.Parameters.AddWithValue("p_n_carte", If(sEnrollNumber, ""))
            SQLReadORA = ORAcommand.ExecuteReader
            Do While SQLReadORA.Read()
                CodeSoc = SQLReadORA.Item(0).ToString
                MatOrigine = SQLReadORA.Item(1).ToString
            Loop
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
            ORAcommand.Connection = sqlORA
            ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
            ORAcommand.Parameters.Clear()
            ' If no card matched, CodeSoc and MatOrigine are Nothing and are sent as empty
            ' strings, so the second query finds no person.
            ORAcommand.Parameters.AddWithValue("p_cod_soc", If(CodeSoc, ""))
            ORAcommand.Parameters.AddWithValue("p_mat_pers", If(MatOrigine, ""))
            SQLReadORA = ORAcommand.ExecuteReader
            Do While SQLReadORA.Read()
                name = SQLReadORA.Item(0).ToString
                cod_reg = SQLReadORA.Item(1).ToString
                gender = SQLReadORA.Item(2).ToString
                Service = SQLReadORA.Item(3).ToString
            Loop
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
        End If


        With lvLogs
            ' The company column takes the device's company in single-company mode or on platform
            ' 1. Otherwise it takes CodeSoc from the lookup, which is Nothing when no row matched.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items.Item(2).SubItems(7).Text)
            Else
                .Items.Add(CodeSoc)
            End If


            ' Columns are: 0 company, 1 matricule, 2 UserID, 3 name, 4 service, 5 date, 6 time, 7
            ' serial, 8 status.
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(MatOrigine) 'Matricule origine
                ElseIf My.Settings.plat_form = 1 Then
                    ' Platform 1 shows the padded enroll number as matricule, the same value used
                    ' in its lookup.
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) 'Matricule origine
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(MatOrigine)
                End If
                .Add(sEnrollNumber.ToString) 'UserID
                .Add(name) 'Full Name
                .Add(Service) 'Service
                .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString()) 'Date
                ' Seconds are dropped and both parts padded: 9 and 5 give "09:05". This text is
                ' what platforms 0 and 1 insert as the time.
                .Add(iHour.ToString("00") + ":" + iMinute.ToString("00")) 'Time
                .Add(ListDevicesConnection.Items.Item(2).SubItems(2).Text) 'Num Serie
                ' The status cell (column 8) starts empty and is coloured by the insert result
                ' below.
                .Add("")
            End With
            If lvLogs.Items.Count <> 0 Then
                ' The serial column was just filled from the device row, so this test holds
                ' whenever the two texts are equal.
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items.Item(2).SubItems(2).Text Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' Subitem 6 is read as three 3-digit fields for red, green and blue:
                    ' "255128000" gives (255,128,0). The text must hold at least nine digits with
                    ' each triplet within 0–255, or Substring, CInt or FromArgb throws outside any
                    ' Try.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items.Item(2).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items.Item(2).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items.Item(2).SubItems(6).Text.Substring(6, 3)))
                End If
            End If

            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            ' Only the previous newest row is reset to white, so only the latest name cell stays
            ' sky blue.
            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            End If
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            ' Every row is restyled on each event, so this work grows with the number of logged
            ' rows.
            If lvLogs.Items.Count <> 0 Then
                Dim objListViewItem As ListViewItem
                For Each objListViewItem In .Items
                    objListViewItem.UseItemStyleForSubItems = False
                    objListViewItem.SubItems(0).BackColor = Color.Gainsboro
                    objListViewItem.SubItems(2).BackColor = Color.Gainsboro
                    objListViewItem.SubItems(4).BackColor = Color.Gainsboro
                    objListViewItem.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If
            '*********************Show Img To realtime monitoring******
            PnlRealTime.BackgroundImage = Nothing

            TxtLbl.Show()
            ' Gender "Homme"/"M" or "Femme"/"F" selects the picture, colour and image index 0 or
            ' 1. Anything else, including Nothing after a failed lookup, shows the anonymous
            ' picture, "Personnel inconnu" and index 2.
            If gender = "Homme" Or gender = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Color.Blue
                TxtLbl.Text = name
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf gender = "Femme" Or gender = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Color.Red
                TxtLbl.Text = name
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Color.Black
                TxtLbl.Text = "Personnel inconnu"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
            End If
        End With

        ' Instert In Data base
        Try

            ' Platforms 0 and 1 insert the texts shown in the new lvLogs row rather than the raw
            ' event values.
            If My.Settings.plat_form = 0 Then '0=Lorlato Logic 1=Lorlato Client/Server
                ' The "dd/MM/yyyy" text is converted with the current culture, so its day/month
                ' order must match that culture.
                Dim Mydate As Date = CType(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text, Date)
                ' Year and three-digit day of year are concatenated and converted to Integer: year
                ' 2000, day 45 gives "2000045", i.e. 2000045.
                Dim vcod_jour As Integer = Mydate.Year & Mydate.DayOfYear.ToString.PadLeft(3, "0")
                '1) Insert in Tblpointages
                mycommand.Connection = sqlcon
                ' The num_point column receives the device serial from column 7. cod_jour receives
                ' the computed vcod_jour value.
                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                mycommand.Parameters.Clear()
                ' Parameters are positional and follow the column order of the INSERT; mouchard is
                ' fixed to 'A'.
                mycommand.Parameters.AddWithValue("@cod_soc", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(0).Text)
                mycommand.Parameters.AddWithValue("@enroll_id", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(2).Text)
                ' jour is the "dd/MM/yyyy" text of column 5 and heure the "HH:mm" text of column
                ' 6.
                mycommand.Parameters.AddWithValue("@jour", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(5).Text)
                mycommand.Parameters.AddWithValue("@heure", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(6).Text)
                mycommand.Parameters.AddWithValue("@num_point", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text)
                mycommand.Parameters.AddWithValue("@cod_jour", vcod_jour.ToString)
                mycommand.ExecuteNonQuery()
                mycommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 1 Then '0=Lorlato Logic 1=Lorlato Client/Server
                '1) Insert in point_brut
                ORAcommand.Connection = sqlORA
                ' NUM_CARTE receives the UserID column; REF and IND are fixed to '0'.
                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("p_cod_soc", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(0).Text)
                ORAcommand.Parameters.AddWithValue("p_num_carte", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(2).Text)
                ORAcommand.Parameters.AddWithValue("p_jour", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(5).Text)
                ORAcommand.Parameters.AddWithValue("p_heure", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(6).Text)
                ORAcommand.Parameters.AddWithValue("p_num_point", lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(7).Text)
                ORAcommand.ExecuteNonQuery()
                ORAcommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 2 Then
                '1) Insert in POINTER_IND
                ORAcommand.Connection = sqlORA
                ' Platform 2 builds the time parts from the raw event values; NAT_POINT and
                ' NUM_POINT are empty, ETAT_IND is 'I' and TYP_VALID is 'M'.
                ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                ORAcommand.Parameters.Clear()
                ORAcommand.Parameters.AddWithValue("p_cod_soc", If(CodeSoc, ""))
                ORAcommand.Parameters.AddWithValue("p_mat_pers", If(MatOrigine, ""))
                ORAcommand.Parameters.AddWithValue("p_h_point", iHour.ToString("00"))
                ORAcommand.Parameters.AddWithValue("p_min_point", iMinute.ToString("00"))
                ORAcommand.Parameters.AddWithValue("p_days", iDay.ToString("00"))
                ORAcommand.Parameters.AddWithValue("p_months", iMonth.ToString("00"))
                ' Characters 2–3 of the year give a two-digit year (2024 gives "24"), so a year of
                ' at least three digits is required or Substring throws.
                ORAcommand.Parameters.AddWithValue("p_years", iYear.ToString().Substring(2, 2))
                ORAcommand.Parameters.AddWithValue("p_n_carte", If(sEnrollNumber, ""))
                ' Column 7 holds the device serial, as laid out above.
                ORAcommand.Parameters.AddWithValue("p_num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ' cod_reg comes from the second platform 2 lookup and is empty when that lookup
                ' found nobody.
                ORAcommand.Parameters.AddWithValue("p_cod_reg", If(cod_reg, ""))
                ORAcommand.ExecuteNonQuery()
                ORAcommand.Parameters.Clear()
            End If
            ' Green marks an insert that completed without an exception. Any failure, including
            ' one while building parameters, turns the cell salmon without showing the error.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen 'Valide
        Catch ex As Exception
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon 'Error
        End Try

    End Sub

    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality; otherwise the score is printed.
    ''' </summary>
    Private Sub axCZKEM3_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Only traces the deleted template's user and finger index.
    ''' </summary>
    Private Sub axCZKEM3_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub

    ''' <summary>
    ''' Only traces the new user's ID.
    ''' </summary>
    Private Sub axCZKEM3_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub

    ''' <summary>
    ''' Only traces the card number read.
    ''' </summary>
    Private Sub axCZKEM3_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    ''' <summary>
    ''' An action result of 0 means the enrollment succeeded; any other value is printed as an error
    ''' code.
    ''' </summary>
    Private Sub axCZKEM3_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Only traces the alarm type, user and verified flag as raw integers.
    ''' </summary>
    Private Sub axCZKEM3_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    ''' <summary>
    ''' Only traces the door event type as a raw integer.
    ''' </summary>
    Private Sub axCZKEM3_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    ''' <summary>
    ''' An action result of 0 reports success, any other value failure.
    ''' </summary>
    Private Sub axCZKEM3_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    ''' <summary>
    ''' Enroll number and template length are printed only when the action result is 0.
    ''' </summary>
    Private Sub axCZKEM3_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub
#End Region

End Class
