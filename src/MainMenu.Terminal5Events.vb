' Handles real-time events from the axCZKEM5 terminal control and turns each attendance punch into
' a logged, saved record. The attendance handler checks a per-person warning flag, looks the
' person up, appends a row to lvLogs, restyles the list, shows the person's picture and name, and
' inserts the punch into the database. The database is chosen by My.Settings.plat_form: 0 uses
' ClassCon.mycommand with positional ? parameters, while 1 and 2 use ClassCon.ORAcommand with
' named :parameters. The ClassCon command and reader objects are shared, so every step clears
' parameters before and after use and closes its reader before the next query. The remaining
' handlers only write event details to lbRTShow.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.SystemIcons
Imports System.Drawing.Bitmap
Imports System.Drawing.Color
Imports System.Resources
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports microsoft.win32
Imports System.Math
Imports System.Data.OracleClient
Imports Microsoft.Reporting.WinForms

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "attendance"

    ''' <summary>
    ''' Raised for each verified punch. Device-wide values come from row index 4 of
    ''' ListDevicesConnection: subitem 7 is the company code, subitem 2 the terminal number and
    ''' subitem 6 a colour string. The lookups, the list row and the insert must run in this order,
    ''' because the insert reads its values back from the new lvLogs row.
    ''' </summary>
    Private Sub axCZKEM5_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, _
                                            ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, _
                                            ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, _
                                            ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString)
        lbRTShow.Items.Add("...attState:" & iAttState.ToString)
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString)
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString)
        ' Day and month are zero-padded, so 5 March 2024 shows as 05/03/2024.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
        lbRTShow.Items.Add("...Time:" + iHour.ToString + ":" + iMinute.ToString + ":" + iSecond.ToString("00"))

        ' Errors in the warning check are swallowed so the punch is still displayed and saved. The
        ' Catch only closes a reader left open, which keeps the shared reader free for the queries
        ' below.
        Try
            If My.Settings.plat_form = 0 Then
                Dim str_swarn As String = Nothing
                Dim VoiceIndex As Integer
                Dim idwErrorCode As Integer
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.Parameters.Clear()
                ' If several rows match, the loop keeps the last value. If none match, str_swarn
                ' stays Nothing and no voice is played.
                ClassCon.mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                Do While ClassCon.SQLread.Read
                    str_swarn = ClassCon.SQLread.Item(0).ToString
                Loop
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()
                If str_swarn = "Yes" Then
                    ' The voice index resolves to 13.
                    VoiceIndex = Convert.ToInt32("13")
                    ' swarning is cleared only when playback returns True. After a failed playback
                    ' the flag stays set, so the warning is tried again on the person's next
                    ' punch, and the device error code is read into idwErrorCode.
                    If axCZKEM5.PlayVoiceByIndex(VoiceIndex) = True Then
                        ClassCon.mycommand.Connection = ClassCon.sqlcon
                        ClassCon.mycommand.Parameters.Clear()
                        ClassCon.mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                        ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                        ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                        ClassCon.mycommand.ExecuteNonQuery()
                        ClassCon.mycommand.Parameters.Clear()
                    Else
                        axCZKEM5.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then


            ElseIf My.Settings.plat_form = 2 Then


            End If
        Catch ex As Exception
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        End Try


        ' When the activation check sets BlCheck, the handler stops here. The punch then appears
        ' only in lbRTShow and is neither logged in lvLogs nor saved.
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If


        ' These stay Nothing when the lookup finds no row. The Nothing values drive the
        ' unknown-person branch below and are replaced by "" in the plat_form 2 parameters.
        Dim Str_names As String = Nothing
        Dim num_p_pers As String = Nothing
        Dim Str_Sexe As String = Nothing
        Dim str_srv As String = Nothing
        Dim str_cod_soc As String = Nothing
        Dim Str_Cod_Reg As String = Nothing

        If My.Settings.plat_form = 0 Then
            ClassCon.mycommand.Connection = ClassCon.sqlcon
            ClassCon.mycommand.Parameters.Clear()
            ' In single-company mode the lookup is limited to the device's company. In
            ' multi-company mode only enroll_id is matched, and the company is read from a fifth
            ' column, so the last matching row decides the company.
            If My.Settings.multi_cmp_mode = False Then
                ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            Else
                ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
            End If
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            Do While ClassCon.SQLread.Read
                Str_names = ClassCon.SQLread.Item(0).ToString
                Str_Sexe = ClassCon.SQLread.Item(1).ToString
                num_p_pers = ClassCon.SQLread.Item(2).ToString
                str_srv = ClassCon.SQLread.Item(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    str_cod_soc = ClassCon.SQLread.Item(4).ToString
                End If
            Loop
            ClassCon.SQLread.Close()
            ClassCon.mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then
            ' On plat_form 1 the enroll number is the matricule, left-padded with zeros to
            ' matricule_length. With a length of 6, "42" becomes "000042". The name is built as
            ' surname plus first name, and the service label comes from a correlated subquery.
            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
            ClassCon.ORAcommand.Parameters.Clear()
            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
            ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read
                Str_names = ClassCon.SQLReadORA.Item(0).ToString
                Str_Sexe = ClassCon.SQLReadORA.Item(1).ToString
                str_srv = ClassCon.SQLReadORA.Item(2).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()


        ElseIf My.Settings.plat_form = 2 Then
            ' On plat_form 2 the lookup takes two steps. First the card number maps to a company
            ' and matricule in PERS_CARTE, then that pair selects the personnel row. CDec needs a
            ' numeric enroll number, and a non-numeric one throws outside any Try.
            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
            ClassCon.ORAcommand.Parameters.Clear()
            ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
            ClassCon.ORAcommand.Parameters.AddWithValue("n_carte", CDec(sEnrollNumber))
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read
                str_cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                num_p_pers = ClassCon.SQLReadORA.Item(1).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()

            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
            ClassCon.ORAcommand.Parameters.Clear()
            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
            ' If(…, "") sends an empty string instead of Nothing when no card row was found. The
            ' second query then simply returns no rows.
            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", If(str_cod_soc, ""))
            ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", If(num_p_pers, ""))
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read
                Str_names = ClassCon.SQLReadORA.Item(0).ToString
                Str_Cod_Reg = ClassCon.SQLReadORA.Item(1).ToString
                Str_Sexe = ClassCon.SQLReadORA.Item(2).ToString
                str_srv = ClassCon.SQLReadORA.Item(3).ToString

            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()

        End If

        With Me.lvLogs
            ' The company column takes the device's company unless multi-company mode is on and
            ' plat_form is not 1. In that case it takes the company read from the lookup, which
            ' may be Nothing.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                .Items.Add(ListDevicesConnection.Items(4).SubItems(7).Text)
            Else
                .Items.Add(str_cod_soc)
            End If

            ' The columns are: 0 company, 1 matricule, 2 enroll id, 3 name,
            ' 4 service, 5 date, 6 time, 7 terminal, 8 save status. The save code below reads
            ' columns 5 to 8 by these positions.
            With .Items(.Items.Count - 1).SubItems

                ' Column 1 holds the matricule: the looked-up value on plat_forms 0 and 2, and the
                ' zero-padded enroll number on plat_form 1.
                If My.Settings.plat_form = 0 Then
                    .Add(num_p_pers)
                ElseIf My.Settings.plat_form = 1 Then
                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                ElseIf My.Settings.plat_form = 2 Then
                    .Add(num_p_pers)
                End If
                .Add(sEnrollNumber.ToString)
                .Add(Str_names)
                .Add(str_srv)
                .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
                ' Unlike the lbRTShow line, this time has no seconds and pads both parts, so
                ' 9:05:07 becomes 09:05. The save code reuses this text as the stored hour.
                .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(4).SubItems(2).Text)

                ' Column 8 starts empty. Its background is later set green or salmon to show
                ' whether the insert succeeded.
                .Add("")

            End With
        End With

        If lvLogs.Items.Count <> 0 Then
            ' The colour string is split into three 3-character slices for red, green and blue, so
            ' it must be at least 9 characters long. "255128000" gives FromArgb(255, 128, 0).
            ' UseItemStyleForSubItems must be False for a subitem's own BackColor to show.
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = System.Drawing.Color.FromArgb(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(4).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(4).SubItems(6).Text.Substring(6, 3))
            End If
        End If

        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the newest row's name cell is highlighted. The previous row's name cell is reset to
        ' white before the new row is marked sky blue and bold.
        If lvLogs.Items.Count >= 2 Then

            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Drawing.Color.White

        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Drawing.Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)

        ' Every row gets columns 0, 2, 4 and 6 shaded, which gives alternating column bands.
        ' Looping over all rows also sets UseItemStyleForSubItems on each one, so per-cell colours
        ' keep working.
        If lvLogs.Items.Count <> 0 Then
            For Each lvi As ListViewItem In lvLogs.Items
                lvi.UseItemStyleForSubItems = False
                lvi.SubItems(0).BackColor = Color.Gainsboro
                lvi.SubItems(2).BackColor = Color.Gainsboro
                lvi.SubItems(4).BackColor = Color.Gainsboro
                lvi.SubItems(6).BackColor = Color.Gainsboro
            Next lvi
        End If
        PnlRealTime.BackgroundImage = Nothing
        Me.TxtLbl.Show()

        ' Both the long and the single-letter sex codes are accepted. Anything else, including
        ' Nothing when the person was not found, shows the anonymous picture, the text "Personnel
        ' inconnu" and image index 2. The image indexes are 0 for male and 1 for female.
        If Str_Sexe = "Homme" Or Str_Sexe = "M" Then
            Me.PicPers.Image = My.Resources.male96
            Me.TxtLbl.ForeColor = System.Drawing.Color.Blue
            Me.TxtLbl.Text = Str_names
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf Str_Sexe = "Femme" Or Str_Sexe = "F" Then
            Me.PicPers.Image = My.Resources.femelle96
            Me.TxtLbl.ForeColor = System.Drawing.Color.Red
            Me.TxtLbl.Text = Str_names
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
        Else
            Me.PicPers.Image = My.Resources.anonymous96
            Me.TxtLbl.ForeColor = System.Drawing.Color.Black
            Me.TxtLbl.Text = "Personnel inconnu"
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
        End If
        Dim vcod_jour As Integer

        ' Any failure while saving lands in the Catch, which only marks column 8 salmon. The row
        ' stays in lvLogs either way.
        Try

            If My.Settings.plat_form = 0 Then
                Dim cm, nyear, Date1 As String
                Dim d1 As Date
                Dim d2 As Integer
                ' The day code is the year followed by the zero-padded day of the year. Date1 is
                ' parsed with the current culture. With a day-first culture, "05/03/2024" gives
                ' year 2024 and day 65, so cm is "2024065" and vcod_jour is 2024065.
                Date1 = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                d1 = Date1
                nyear = d1.Year
                d2 = d1.DayOfYear
                cm = nyear + d2.ToString.PadLeft(3, "0"c)
                vcod_jour = cm
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.Parameters.Clear()
                ' Every value except cod_jour is taken back from the visible lvLogs row: company,
                ' enroll id, date, hour and terminal number.
                ClassCon.mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ClassCon.mycommand.Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                ClassCon.mycommand.ExecuteNonQuery()
                ClassCon.mycommand.Parameters.Clear()

            ElseIf My.Settings.plat_form = 1 Then

                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                ClassCon.ORAcommand.Parameters.Clear()
                ' On plat_form 1 the enroll id from column 2 is stored as the card number. REF and
                ' IND are inserted as fixed '0' values.
                ClassCon.ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ClassCon.ORAcommand.ExecuteNonQuery()
                ClassCon.ORAcommand.Parameters.Clear()


            ElseIf My.Settings.plat_form = 2 Then

                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                ClassCon.ORAcommand.Parameters.Clear()
                ' This insert splits the punch into two-digit hour, minute, day and month fields
                ' plus the company and matricule from the card lookup. The Nothing guards send ""
                ' for a card that was not found.
                ClassCon.ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", If(str_cod_soc, ""))
                ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", If(num_p_pers, ""))
                ClassCon.ORAcommand.Parameters.AddWithValue("h_point", iHour.ToString("00"))
                ClassCon.ORAcommand.Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                ClassCon.ORAcommand.Parameters.AddWithValue("days", iDay.ToString("00"))
                ClassCon.ORAcommand.Parameters.AddWithValue("months", iMonth.ToString("00"))
                ' Only the last two digits of the year are kept, so 2024 becomes "24". This relies
                ' on a four-digit year.
                ClassCon.ORAcommand.Parameters.AddWithValue("years", iYear.ToString.Substring(2, 2))
                ClassCon.ORAcommand.Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                ClassCon.ORAcommand.Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                ClassCon.ORAcommand.Parameters.AddWithValue("cod_reg", If(Str_Cod_Reg, ""))
                ClassCon.ORAcommand.ExecuteNonQuery()
                ClassCon.ORAcommand.Parameters.Clear()
            End If

            ' Reached only if the insert did not throw, so a green status cell means the row was
            ' written.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen

        Catch ex As Exception
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try

    End Sub


    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality. Any other score is listed with its
    ''' value.
    ''' </summary>
    Private Sub axCZKEM5_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered..." & "Score:" & iScore.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Logs the user id and finger index of a template deleted on the device.
    ''' </summary>
    Private Sub axCZKEM5_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString & " FingerIndex=" + iFingerIndex.ToString)
    End Sub

    ''' <summary>
    ''' Logs the enroll number of a user just created on the device.
    ''' </summary>
    Private Sub axCZKEM5_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString)
    End Sub

    ''' <summary>
    ''' Logs the card number that the terminal read.
    ''' </summary>
    Private Sub axCZKEM5_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString)
    End Sub

    ''' <summary>
    ''' An action result of 0 is treated as a successful enrollment and logged with the user, finger
    ''' index and template length. Any other value is logged as an error together with its code.
    ''' </summary>
    Private Sub axCZKEM5_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString + " tmpLen: " + iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Logs the raw alarm type, enroll number and verified flag without interpreting them.
    ''' </summary>
    Private Sub axCZKEM5_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString)
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString)
        lbRTShow.Items.Add("...verified=" & iVerified.ToString)
    End Sub

    ''' <summary>
    ''' Logs the raw door event type.
    ''' </summary>
    Private Sub axCZKEM5_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString)
    End Sub

    ''' <summary>
    ''' An action result of 0 is reported as a successfully emptied Mifare card, and any other value
    ''' as a failure.
    ''' </summary>
    Private Sub axCZKEM5_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    ''' <summary>
    ''' On success, with an action result of 0, the enroll number and written template length are
    ''' logged as well. On failure only the failure line is added.
    ''' </summary>
    Private Sub axCZKEM5_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString)
            lbRTShow.Items.Add("...TmpLength=" & iLength.ToString)
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

#End Region

End Class
