' Handles real-time events from the zkemkeeper device control on MainMenu, and writes each event
' as text lines in lbRTShow. The attendance handler does most of the work. It checks a per-person
' warning flag and may play a device voice. It then looks up the person's name, sex, service and
' identifiers in one of three back ends chosen by My.Settings.plat_form, adds a row to lvLogs,
' shows the person's picture and name, and inserts the punch into that back end's table. All
' queries reuse the form-level objects mycommand/SQLread and ORAcommand/SQLReadORA, so each step
' clears parameters and closes its reader before the next step reuses them.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.DateTime
Imports System.Drawing.Font
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'Handling the RealTimeEvent when Attendance Logs happened
    Private Sub AxCZKEM1_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)

        ' The trace is written before any database work, so it appears even when a later lookup or
        ' insert throws.
        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())

        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        ' The trace date is day/month/year with zero-padded day and month, for example 05/03
        ' followed by the four-digit year.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
        ' Only the seconds are padded here, so 7h, 5min, 9s shows as 7:5:09; the lvLogs row built
        ' below pads hour and minute instead.
        lbRTShow.Items.Add("...Time:" + iHour.ToString() + ":" + iMinute.ToString() + ":" + iSecond.ToString("00"))

        Try
            ' plat_form 0 runs mycommand over sqlcon with positional ? placeholders; 1 and 2 run
            ' ORAcommand over sqlORA with named :placeholders. The warning check below exists only
            ' for 0.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing

                ' With ? placeholders, values bind by the order they are added, not by the "@"
                ' names, so each AddWithValue order must match the placeholder order in
                ' CommandText.
                With mycommand

                    .Connection = sqlcon
                    .Parameters.Clear()

                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                        ' The company code always comes from column 7 of the first row of
                        ' ListDevicesConnection, whichever device raised the event.
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                    Else
                        .CommandText = "select swarning from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                    End If
                End With

                SQLread = mycommand.ExecuteReader()
                ' With several matching rows the last one wins, and with none swarning stays
                ' Nothing.
                While SQLread.Read
                    swarning = SQLread.Item(0).ToString
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()

                ' The comparison is exact, so any value other than "Yes", including Nothing from a
                ' missing row, skips the voice and the update.
                If swarning = "Yes" Then

                    ' vIndex is passed unchanged to PlayVoiceByIndex.
                    Dim vIndex As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only when the device reports that the voice played. A
                    ' failed playback leaves the flag set, so the warning is tried again on the
                    ' person's next punch.
                    If axCZKEM1.PlayVoiceByIndex(vIndex) Then
                        With mycommand
                            .Connection = sqlcon

                            ' Single-company mode clears only the clock's company, as the lookup did.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                            Else
                                .CommandText = "Update TblPersonnel set swarning='' where enroll_id=?"
                            End If
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)

                            ' Parameters are cleared after the update so the next lookup starts
                            ' from an empty collection on the shared command.
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        Dim iErrorCode As Integer
                        axCZKEM1.GetLastError(iErrorCode)

                    End If
                End If

            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then

            End If

        Catch ex As Exception
            ' Any failure in the warning step is swallowed, and only the shared reader is closed.
            ' This keeps the display and insert below from being blocked by a reader left open on
            ' the shared connection.
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        End Try

        ' The lookup, display and insert below run only when ClassCon.BlCheck is False after
        ' Product_Activation has been called.
        Product_Activation()
        If ClassCon.BlCheck = False Then

            Dim nom_pers As String = Nothing
            Dim sexe_pers As String = Nothing
            Dim mat_pers As String = Nothing
            Dim lib_srv As String = Nothing

            Dim cod_soc As String = Nothing
            Dim cod_reg As String = Nothing

            ' All six fields start as Nothing. A lookup that finds no row leaves them that way,
            ' and the row is still logged with empty cells and shown as unknown personnel.
            If My.Settings.plat_form = 0 Then
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()

                    ' In multi-company mode the lookup matches on enroll_id alone and also reads
                    ' COD_SOC, so the company can be known without the device's company code.
                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                    Else
                        .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                    End If
                End With
                SQLread = mycommand.ExecuteReader()
                While SQLread.Read
                    ' Column 0 is nom_pers, the display name
                    ' that TxtLbl and column 3 show.
                    nom_pers = SQLread.Item(0).ToString
                    sexe_pers = SQLread.Item(1).ToString
                    mat_pers = SQLread.Item(2).ToString
                    lib_srv = SQLread.Item(3).ToString
                    ' Column 4 exists only in the multi-company query, so reading it in
                    ' single-company mode would fail.
                    If My.Settings.multi_cmp_mode = True Then
                        cod_soc = SQLread.Item(4).ToString
                    End If
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
            ElseIf My.Settings.plat_form = 1 Then
                ' Without correspondence, the enroll number is used directly as MAT_PERS,
                ' left-padded with zeros to matricule_length (enroll 417 with a length of 6 gives
                ' 000417). With correspondence, the card number is first mapped to a company and
                ' MAT_PERS.
                If My.Settings.corresp_mat_pers = False Then

                    With ORAcommand
                        .Connection = sqlORA
                        .Parameters.Clear()
                        ' The name is built as NOM_PERS, a space and PRN_PERS, and the service
                        ' label comes from a correlated subquery on SERVICE by company and service
                        ' code.
                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                        ' On this branch mat_pers is never read from the database, so the lvLogs
                        ' row later pads the enroll number again for its column 1.
                        .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                    End With

                    SQLReadORA = ORAcommand.ExecuteReader

                    While SQLReadORA.Read
                        nom_pers = SQLReadORA.Item(0).ToString
                        sexe_pers = SQLReadORA.Item(1).ToString
                        lib_srv = SQLReadORA.Item(2).ToString

                    End While
                    SQLReadORA.Close()
                    ORAcommand.Parameters.Clear()
                Else
                    With ORAcommand
                        .Connection = sqlORA
                        .Parameters.Clear()
                        If My.Settings.disabled_pers = False Then

                            ' rownum=1 limits the card mapping to a single row, even if several
                            ' personnel share the number.
                            .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"

                        Else
                            ' With disabled_pers set, only cards whose PERSONNEL row has
                            ' ACTIVE='O' map to anyone, so an inactive card leaves cod_soc and
                            ' mat_pers as Nothing.
                            .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                        End If
                        .Parameters.AddWithValue("num_carte", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                    End With

                    SQLReadORA = ORAcommand.ExecuteReader
                    While SQLReadORA.Read
                        cod_soc = SQLReadORA.Item(0).ToString
                        mat_pers = SQLReadORA.Item(1).ToString
                    End While
                    SQLReadORA.Close()
                    ORAcommand.Parameters.Clear()

                    With ORAcommand
                        .Connection = sqlORA
                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        ' If the card did not map, empty strings are bound, the second query finds
                        ' nobody, and the name stays Nothing.
                        .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                        .Parameters.AddWithValue("mat_pers", If(mat_pers, ""))
                    End With

                    SQLReadORA = ORAcommand.ExecuteReader

                    While SQLReadORA.Read
                        nom_pers = SQLReadORA.Item(0).ToString
                        sexe_pers = SQLReadORA.Item(1).ToString
                        lib_srv = SQLReadORA.Item(2).ToString

                    End While
                    SQLReadORA.Close()
                    ORAcommand.Parameters.Clear()
                End If
            ElseIf My.Settings.plat_form = 2 Then
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()

                    ' plat_form 2 always maps the raw enroll number through PERS_CARTE without
                    ' padding, and reads every matching row, so the last one wins.
                    .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                    .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))

                End With

                SQLReadORA = ORAcommand.ExecuteReader
                While SQLReadORA.Read
                    cod_soc = SQLReadORA.Item(0).ToString
                    mat_pers = SQLReadORA.Item(1).ToString
                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

                With ORAcommand
                    .Connection = sqlORA
                    ' This schema uses PREN_PERS, COD_SERV and LIB_SERV and also returns COD_REG,
                    ' which the POINTER_IND insert needs. The column order is name, region, sex,
                    ' service.
                    .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                    .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                    .Parameters.AddWithValue("mat_pers", If(mat_pers, ""))
                End With

                SQLReadORA = ORAcommand.ExecuteReader

                While SQLReadORA.Read
                    nom_pers = SQLReadORA.Item(0).ToString
                    cod_reg = SQLReadORA.Item(1).ToString
                    sexe_pers = SQLReadORA.Item(2).ToString
                    lib_srv = SQLReadORA.Item(3).ToString

                End While
                SQLReadORA.Close()
                ORAcommand.Parameters.Clear()

            End If

            ' Each lvLogs row has the company in the item text, then subitems 1 mat_pers, 2 enroll
            ' number, 3 name, 4 service, 5 date, 6 time, 7 device column, and 8 an empty status
            ' cell. The styling and the insert read these positions.
            With lvLogs

                ' Column 0 holds the device's company code only in single-company mode (or on
                ' plat_form 1) without correspondence (plat_form 0 maps no cards), and otherwise the looked-up cod_soc.
                If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                    If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                        .Items.Add(ListDevicesConnection.Items(0).SubItems(7).Text)
                    Else
                        .Items.Add(cod_soc)
                    End If
                Else
                    .Items.Add(cod_soc)
                End If

                ' Each plat_form value adds exactly one matricule cell here, which keeps the later
                ' indices (5 for date, 7 for device, 8 for status) in the same place.
                With .Items.Item(.Items.Count - 1).SubItems
                    If My.Settings.plat_form = 0 Then
                        .Add(mat_pers)
                    ElseIf My.Settings.plat_form = 1 Then
                        If My.Settings.corresp_mat_pers = False Then
                            .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        Else
                            .Add(mat_pers)
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        .Add(mat_pers)
                    End If
                    .Add(sEnrollNumber.ToString)
                    .Add(nom_pers)
                    .Add(lib_srv)
                    ' The stored date is dd/MM/yyyy and the time is HH:mm, padded, for example
                    ' 09:05. The inserts send these cell texts as they are.
                    .Add(iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString)
                    .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
                    .Add(ListDevicesConnection.Items(0).SubItems(2).Text)
                    .Add("")
                End With
            End With

            If lvLogs.Items.Count <> 0 Then
                ' Subitem 7 was just copied from the same device cell, so for plat_form 0 to 2 the
                ' test matches and the new row's device cell is colored.
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' The device color text is read as three 3-digit groups for red, green and
                    ' blue, so "000128255" gives (0, 128, 255). The string pieces are converted to
                    ' integers implicitly.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(0).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(0).SubItems(6).Text.Substring(6, 3))
                End If
            End If

            ' The newest row is scrolled into view. Only the previous row's name cell is reset to
            ' white, so at most the latest name cell stays sky blue and bold.
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            End If
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Drawing.Font("Tahoma", 8, FontStyle.Bold)

            If lvLogs.Items.Count <> 0 Then
                ' UseItemStyleForSubItems must be False for per-cell colors to show. Every row is
                ' repainted so the even columns 0, 2, 4 and 6 stay grey after each new punch.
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
            ' "Homme"/"M" and "Femme"/"F" are both accepted to cover the sex codes of the
            ' different back ends. Anything else, including Nothing when no one was found, shows
            ' the anonymous picture, "Personnel inconnu" and image index 2.
            If sexe_pers = "Homme" Or sexe_pers = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Color.Blue
                TxtLbl.Text = nom_pers
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf sexe_pers = "Femme" Or sexe_pers = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Color.Red
                TxtLbl.Text = nom_pers
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Color.Black
                TxtLbl.Text = "Personnel inconnu"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
            End If


                ' The punch is inserted even for unknown personnel. Success turns status cell 8
                ' dark sea green; any exception is caught and turns it salmon, so a failed insert
                ' is visible only in the grid.
                Try

                    'Insert Into Res_Pointages
                    If My.Settings.plat_form = 0 Then
                        ' The date cell is parsed back with CDate, which uses the current culture.
                        ' The value matches the stored dd/MM/yyyy text only where that culture
                        ' reads day first.
                        Dim DateTmp As Date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        ' cod_jour is the four-digit year followed by the day of the year padded
                        ' to three digits. For example, day 36 gives the year's digits followed by
                        ' 036.
                        Dim vcod_jour As Integer = CInt(DateTmp.Year & DateTmp.DayOfYear.ToString.PadLeft(3, "0"))

                        With mycommand
                        .Connection = sqlcon
                        .Parameters.Clear()
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                        .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                        .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                        .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                        .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                        .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                        .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                            ' Try/Finally clears the parameters even when the insert throws, so
                            ' the shared command does not carry stale values into the next event.
                            Try
                                .ExecuteNonQuery()
                            Finally
                                .Parameters.Clear()
                            End Try
                        End With

                    ElseIf My.Settings.plat_form = 1 Then

                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' REF and IND are fixed to '0'. The card number column receives the
                            ' enroll number from cell 2, not the mapped matricule.
                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            .Parameters.AddWithValue("cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                            .Parameters.AddWithValue("num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                            .Parameters.AddWithValue("jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                            .Parameters.AddWithValue("heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                            .Parameters.AddWithValue("num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                            Try
                                .ExecuteNonQuery()
                            Finally
                                .Parameters.Clear()
                            End Try
                        End With

                    ElseIf My.Settings.plat_form = 2 Then
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()

                            ' The time and date are split into two-digit fields. NAT_POINT and
                            ' NUM_POINT are empty, ETAT_IND is 'I' and TYP_VALID is 'M' for every
                            ' punch.
                            .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                            .Parameters.AddWithValue("cod_soc", If(cod_soc, ""))
                            .Parameters.AddWithValue("mat_pers", If(mat_pers, ""))
                            .Parameters.AddWithValue("h_point", iHour.ToString("00"))
                            .Parameters.AddWithValue("min_point", iMinute.ToString("00"))
                            .Parameters.AddWithValue("days", iDay.ToString("00"))
                            .Parameters.AddWithValue("months", iMonth.ToString("00"))
                            ' Only the last two digits of the year are kept, so 2031 becomes "31".
                            ' This assumes the device reports a four-digit year.
                            .Parameters.AddWithValue("years", iYear.ToString.Substring(2, 2))
                            .Parameters.AddWithValue("n_carte", If(sEnrollNumber, ""))
                            ' The pointer number is the device cell copied from
                            ' ListDevicesConnection, not a value reported by the event.
                            .Parameters.AddWithValue("num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                            .Parameters.AddWithValue("cod_reg", If(cod_reg, ""))
                            Try
                                .ExecuteNonQuery()
                            Finally
                                .Parameters.Clear()
                            End Try
                        End With
                    End If

                    ' This is reached only when the insert for the active plat_form returns
                    ' without throwing. A plat_form outside 0 to 2 inserts nothing but is still
                    ' marked green.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen

                Catch ex As Exception

                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon

                End Try

        End If

    End Sub


    'Handling the RealTimeEvent when no Attendance Logs happened
    Private Sub AxCZKEM1_OnFingerFeature(ByVal iScore As Integer)
        ' A negative score is reported as poor quality, and the routine returns without logging
        ' the score.
        If (iScore < 0) Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
            Return
        End If

        lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())

    End Sub

    ''' <summary>
    ''' The device's finger index and enroll number are shown as they are; nothing is deleted or
    ''' stored locally.
    ''' </summary>
    Private Sub AxCZKEM1_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)

        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())

    End Sub


    ''' <summary>
    ''' The new user's number is only traced and is not added to any database.
    ''' </summary>
    Private Sub AxCZKEM1_OnNewUser(ByVal iEnrollNumber As Integer)

        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())

    End Sub

    ''' <summary>
    ''' The card number is only traced; unlike the attendance handler, it does not trigger a lookup.
    ''' </summary>
    Private Sub AxCZKEM1_OnHIDNum(ByVal iCardNumber As Integer)

        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())

    End Sub

    Private Sub AxCZKEM1_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)

        ' An action result of 0 means the enrollment succeeded and the template details are shown;
        ' any other value is shown as the error code.
        If iActionResult = 0 Then

            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " + sEnrollNumber + " Index: " + iFingerIndex.ToString() + " tmpLen: " + iTemplateLength.ToString())

        Else

            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())

        End If

    End Sub

    ''' <summary>
    ''' The three alarm values are shown as the raw integers the device sends.
    ''' </summary>
    Private Sub AxCZKEM1_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)

        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())

    End Sub

    ''' <summary>
    ''' The door event type is traced as its raw integer.
    ''' </summary>
    Private Sub AxCZKEM1_OnDoor(ByVal iEventType As Integer)

        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())

    End Sub

    Private Sub AxCZKEM1_OnEmptyCard(ByVal iActionResult As Integer)

        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        ' A result of 0 reports success and returns early; any other value falls through to the
        ' failure line.
        If iActionResult = 0 Then

            lbRTShow.Items.Add("...Empty Mifare Card OK")
            Return

        End If

        lbRTShow.Items.Add("...Empty Failed")

    End Sub

    Private Sub AxCZKEM1_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)

        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        ' The enroll number and template length are shown only on success; a failure shows just
        ' the failure text.
        If iActionResult = 0 Then

            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())

        Else

            lbRTShow.Items.Add("...Write Failed")

        End If

    End Sub

End Class
