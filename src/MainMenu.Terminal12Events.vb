' Handles real-time events from the axCZKEM12 device control by echoing each event's details into
' lbRTShow. For attendance transactions it also looks up the person, adds a row to lvLogs and
' stores the punch. The attendance path branches on My.Settings.plat_form: 0 uses mycommand over
' sqlcon, while 1 and 2 use ORAcommand over sqlORA, each against its own tables. Device settings
' come from row index 11 of ListDevicesConnection, and the shared command and reader fields are
' reused, so each query clears parameters and closes its reader before the next one. The new
' lvLogs row then supplies the values written to the database, and its last column's colour
' records whether that write succeeded.
Imports System.DateTime
Imports System.Deployment.Application
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Data.OracleClient
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in this order: echo the event, play a pending warning (platform 0 only), run the
    ''' activation check, look up the person, append and style a lvLogs row, pick the portrait, then
    ''' insert the punch. Later steps read the new row by index instead of the raw arguments, so the
    ''' row must be added before the insert.
    ''' </summary>
    Private Sub axCZKEM12_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        ' Filled only when the device fails to play the warning voice.
        Dim idwErrorCode As Integer
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" & iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
        ' Dates are shown as dd/MM/yyyy, so day 5 of month 3 appears as "05/03/" followed by the
        ' year.
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        ' Only the seconds are zero-padded here, so 9:05:07 shows as "9:5:07". The lvLogs row
        ' later pads hour and minute instead and drops the seconds.
        lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))
        '****************************************************************
        Try
            ' Only platform 0 checks for a pending warning; the branches for platforms 1 and 2 do
            ' nothing.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    ' Row index 11 of ListDevicesConnection holds this terminal's settings. Its
                    ' column 7 is the COD_SOC value used for filtering. The ? markers are bound by
                    ' position, so parameters must be added in the same order as they appear in
                    ' the SQL.
                    .Parameters.Clear() : .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(11).SubItems(7).Text) : .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End With
                ' The loop keeps the last row read. With no row, swarning stays Nothing and no
                ' warning plays.
                SQLread = mycommand.ExecuteReader : While SQLread.Read
                    ' If several rows match, only the last row's value counts.
                    swarning = SQLread.Item(0).ToString
                End While
                ' The reader and parameters are released here because mycommand and SQLread are
                ' reused by the queries that follow.
                SQLread.Close() : mycommand.Parameters.Clear()
                If swarning = "Yes" Then
                    Dim VoiceIndex As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only after the device confirms it played the voice. If
                    ' playback fails, the flag stays "Yes" and the warning is tried again on the
                    ' person's next punch.
                    If axCZKEM12.PlayVoiceByIndex(VoiceIndex) = True Then
                        With mycommand
                            .Connection = sqlcon
                            ' Clears the flag in TblPersonnel for the same company and enroll id
                            ' that were used to read it from V_PERS.
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?" : .Parameters.Clear() : .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(11).SubItems(7).Text) : .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString) : .ExecuteNonQuery() : .Parameters.Clear()
                        End With
                    Else
                        ' On failure the device's last error code is read into idwErrorCode.
                        ' Nothing else in this handler uses it.
                        axCZKEM12.GetLastError(idwErrorCode)
                    End If
                End If


            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If
        Catch ex As Exception
            ' Any exception in the warning step is swallowed, and the handler carries on to log
            ' the punch. Closing a reader left open keeps the next ExecuteReader on the shared
            ' fields from failing.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try
        '------------------------------------------------------------------------
        Call Product_Activation()
        ' When ClassCon.BlCheck is True after Product_Activation, the handler stops here. No
        ' lookup, list row or database insert happens for the punch.
        If ClassCon.BlCheck = True Then Exit Sub
        ' These stay Nothing when the lookup finds no row. That later leads to the anonymous
        ' portrait and empty-string parameters.
        Dim Name As String = Nothing : Dim Sex As String = Nothing : Dim Matricule As String = Nothing : Dim lib_srv As String = Nothing : Dim cod_regrp As String = Nothing : Dim cod_soc As String = Nothing
        If My.Settings.plat_form = 0 Then
            With mycommand
                ' In single-company mode the lookup is filtered by the device's COD_SOC. In
                ' multi-company mode it matches the enroll id alone and also reads COD_SOC, so the
                ' person's own company is logged.
                .Connection = sqlcon : .Parameters.Clear() : If My.Settings.multi_cmp_mode = False Then : .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?" : .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(11).SubItems(7).Text) : .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                Else : .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?" : .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End If

            End With
            ' With several matching rows, the values from the last row read are kept.
            SQLread = mycommand.ExecuteReader : While SQLread.Read
                Name = SQLread.Item(0).ToString : Sex = SQLread.Item(1).ToString : Matricule = SQLread.Item(2).ToString : lib_srv = SQLread.Item(3).ToString
                ' The fifth column is requested only in multi-company mode, so reading it outside
                ' that mode would fail.
                If My.Settings.multi_cmp_mode = True Then : cod_soc = SQLread.Item(4).ToString : End If
            End While : SQLread.Close() : mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then
            With ORAcommand
                ' Platform 1 builds the name as surname plus first name. It takes the service
                ' label from a subquery on SERVICE and uses MAT_PERS as the key instead of an
                ' enroll id.
                .Connection = sqlORA : .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                ' The enroll number is left-padded with zeros to matricule_length. For example,
                ' "42" with a length of 6 becomes "000042".
                .Parameters.Clear() : .Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(11).SubItems(7).Text) : .Parameters.AddWithValue("MAT_PERS", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                SQLReadORA = ORAcommand.ExecuteReader : While SQLReadORA.Read : Name = SQLReadORA.Item(0).ToString : Sex = SQLReadORA.Item(1).ToString : lib_srv = SQLReadORA.Item(2).ToString : End While : SQLReadORA.Close() : .Parameters.Clear()
            End With
        ElseIf My.Settings.plat_form = 2 Then
            With ORAcommand
                ' Platform 2 first maps the card number to a company and matricule through
                ' PERS_CARTE.
                .Connection = sqlORA : .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:N_CARTE" : .Parameters.Clear() : .Parameters.AddWithValue("N_CARTE", sEnrollNumber) : SQLReadORA = ORAcommand.ExecuteReader : While SQLReadORA.Read : cod_soc = SQLReadORA.Item(0).ToString : Matricule = SQLReadORA.Item(1).ToString : End While : SQLReadORA.Close() : .Parameters.Clear()
            End With
            With ORAcommand
                .Connection = sqlORA : .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                ' If the card was not found, empty strings are bound instead of Nothing, so the
                ' second query runs and simply returns no person.
                .Parameters.Clear() : .Parameters.AddWithValue("COD_SOC", If(cod_soc, "")) : .Parameters.AddWithValue("MAT_PERS", If(Matricule, ""))
                ' COD_REG is kept in cod_regrp for the POINTER_IND insert further down.
                SQLReadORA = ORAcommand.ExecuteReader : While SQLReadORA.Read : Name = SQLReadORA.Item(0).ToString : cod_regrp = SQLReadORA.Item(1).ToString() : Sex = SQLReadORA.Item(2).ToString : lib_srv = SQLReadORA.Item(3).ToString : End While : SQLReadORA.Close() : .Parameters.Clear()
            End With
        End If
        '--------------------------------------------Insert New Entries------------------------------------------------
        With lvLogs
            ' The company column shows the device's COD_SOC in single-company mode or on platform
            ' 1. Otherwise it shows the cod_soc found by the lookup, which stays empty if no
            ' person matched.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then : .Items.Add(ListDevicesConnection.Items(11).SubItems(7).Text)
            Else : .Items.Add(cod_soc)
            End If
            ' These subitems belong to the row just added; its item text is column 0.
            With .Items.Item(.Items.Count - 1).SubItems
                ' Each platform adds a matricule column.
                If My.Settings.plat_form = 0 Then : .Add(Matricule)
                ElseIf My.Settings.plat_form = 1 Then : .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                ElseIf My.Settings.plat_form = 2 Then : .Add(Matricule)
                End If
                ' Column 2 holds the raw enroll number, column 3 the name and column 4 the
                ' service.
                .Add(sEnrollNumber.ToString) : .Add(Name) : .Add(lib_srv)
                ' Column 5 is the dd/MM/yyyy date, column 6 the zero-padded HH:mm time and column
                ' 7 the terminal value from column 2 of the device row.
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString) : .Add(iHour.ToString("00") & ":" & iMinute.ToString("00")) : .Add(ListDevicesConnection.Items(11).SubItems(2).Text)
                ' Column 8 starts blank. Its background later shows the insert result.
                .Add("")

            End With
        End With
        ' Colours the terminal column from column 6 of the device row, read as three 3-digit red,
        ' green and blue parts. For example, "070130180" gives RGB(70,130,180).
        If lvLogs.Items.Count <> 0 Then : If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then : lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False : lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(6, 3))) : End If : End If
        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
        ' Resets the previous row's name cell so that only the newest punch stays highlighted.
        If lvLogs.Items.Count >= 2 Then : lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White : End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue : lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
        '--------------------------------------
        'Initializes Colors in the List View
        '--------------------------------------
        If lvLogs.Items.Count <> 0 Then : For Each lvi As ListViewItem In lvLogs.Items : lvi.UseItemStyleForSubItems = False
                ' Without UseItemStyleForSubItems = False, WinForms ignores subitem colours. Every
                ' row gets grey shading in columns 0, 2, 4 and 6, which leaves the terminal and
                ' status colours untouched.
                lvi.SubItems(0).BackColor = Color.Gainsboro : lvi.SubItems(2).BackColor = Color.Gainsboro : lvi.SubItems(4).BackColor = Color.Gainsboro : lvi.SubItems(6).BackColor = Color.Gainsboro : Next : End If
        '------------------------------------------------------------------------------------------------------------
        PnlRealTime.BackgroundImage = Nothing : TxtLbl.Show()
        ' "Homme"/"M" and "Femme"/"F" choose the male or female portrait and list image 0 or 1.
        ' Anything else, including Nothing when no person was found, shows the anonymous image and
        ' "Personnel inconnu".
        If Sex = "Homme" Or Sex = "M" Then
            PicPers.Image = My.Resources.male96 : TxtLbl.ForeColor = Color.Blue : TxtLbl.Text = Name : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf Sex = "Femme" Or Sex = "F" Then
            PicPers.Image = My.Resources.femelle96 : TxtLbl.ForeColor = Color.Red : TxtLbl.Text = Name : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else : PicPers.Image = My.Resources.anonymous96 : TxtLbl.ForeColor = Color.Black : TxtLbl.Text = "Personnel inconnu" : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If
        '**************************************************************************
        Try
            If My.Settings.plat_form = 0 Then
                ' The stored dd/MM/yyyy text from column 5 is converted back to a Date so its day
                ' of year can be computed.
                Dim dat As Date = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                ' Builds the year followed by the day of year padded to three digits. For example,
                ' day 7 of year YYYY gives YYYY007.
                Dim Dat_Jour As Integer = CInt(dat.Year & dat.DayOfYear.ToString.PadLeft(3, "0"))
                With mycommand
                    .Connection = sqlcon : .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    ' Every value is read from the displayed row, so the stored punch matches what
                    ' the list shows. Mouchard is fixed to 'A'.
                    .Parameters.Clear() : .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text) : .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text) : .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text) : .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text) : .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text) : .Parameters.AddWithValue("@cod_jour", CStr(Dat_Jour))
                    .ExecuteNonQuery() : .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 1 Then
                With ORAcommand
                    ' NUM_CARTE takes column 2, the unpadded enroll number, while REF and IND are
                    ' fixed to '0'.
                    .Connection = sqlORA : .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                    .Parameters.Clear() : .Parameters.AddWithValue("COD_SOC", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text) : .Parameters.AddWithValue("NUM_CARTE", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text) : .Parameters.AddWithValue("JOUR", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text) : .Parameters.AddWithValue("HEURE", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text) : .Parameters.AddWithValue("NUM_POINT", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery() : .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 2 Then
                With ORAcommand
                    ' Platform 2 stores time and date as separate two-digit text fields, with
                    ' fixed values for NAT_POINT, ETAT_IND, NUM_POINT and TYP_VALID.
                    .Connection = sqlORA : .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:COD_SOC,:MAT_PERS,:H_POINT,:MIN_POINT,:DAYS,:MONTHS,:YEARS,:N_CARTE,:NUM_POINTEUSE,'',:COD_REG,'I','','M')"
                    ' YEARS keeps characters 2–3, the last two digits of a four-digit year.
                    ' Missing lookup values are bound as empty strings.
                    .Parameters.Clear() : .Parameters.AddWithValue("COD_SOC", If(cod_soc, "")) : .Parameters.AddWithValue("MAT_PERS", If(Matricule, "")) : .Parameters.AddWithValue("H_POINT", iHour.ToString("00")) : .Parameters.AddWithValue("MIN_POINT", iMinute.ToString("00")) : .Parameters.AddWithValue("DAYS", iDay.ToString("00")) : .Parameters.AddWithValue("MONTHS", iMonth.ToString("00")) : .Parameters.AddWithValue("YEARS", iYear.ToString.Substring(2, 2)) : .Parameters.AddWithValue("N_CARTE", If(sEnrollNumber, "")) : .Parameters.AddWithValue("NUM_POINTEUSE", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text) : .Parameters.AddWithValue("COD_REG", If(cod_regrp, ""))
                    .ExecuteNonQuery() : .Parameters.Clear()
                End With
            End If
            ' Green marks a successful insert. Any exception in this block, including a failed
            ' date conversion, turns the cell salmon instead.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception : lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try
    End Sub
    Private Sub axCZKEM12_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is reported as poor fingerprint quality rather than printed as a
        ' number.
        If iScore < 0 Then : lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else : lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Logs the user and finger index whose template was deleted.
    ''' </summary>
    Private Sub axCZKEM12_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())
    End Sub

    ''' <summary>
    ''' Logs the id of the newly created user.
    ''' </summary>
    Private Sub axCZKEM12_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
    End Sub
    ''' <summary>
    ''' Logs the card number the device read.
    ''' </summary>
    Private Sub axCZKEM12_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
    End Sub
    Private Sub axCZKEM12_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        ' An action result of 0 means enrollment succeeded and the template length is shown. Any
        ' other value is logged as an error code.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else : lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Echoes the alarm type, enroll number and verified flag as reported by the device.
    ''' </summary>
    Private Sub axCZKEM12_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" & iVerified.ToString())
    End Sub

    ''' <summary>
    ''' Logs the door event type number.
    ''' </summary>
    Private Sub axCZKEM12_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
    End Sub
    Private Sub axCZKEM12_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' Only a result of 0 counts as a successful card clear.
        If iActionResult = 0 Then : lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else : lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub
    Private Sub axCZKEM12_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' On success the enroll number and written template length are logged; otherwise only the
        ' failure is logged.
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString())
        Else : lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub
End Class
