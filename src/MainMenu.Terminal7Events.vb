' Handles the real-time events of the axCZKEM7 device control for the MainMenu form, mostly by
' writing event details to the lbRTShow list. The attendance-transaction handler does the real
' work. It may play a one-time voice warning for the employee, then looks the employee up in the
' database selected by My.Settings.plat_form. It then appends a row to lvLogs, shows the person's
' name and picture, and stores the punch. Device-level values such as the company code, terminal
' number and highlight color come from row 6 of ListDevicesConnection. All database work goes
' through the shared ClassCon command, reader and connection objects, so each step clears
' parameters and closes its reader before the next one runs.
Imports zkemkeeper
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.OracleClient
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Real Time"
    ''' <summary>
    ''' Runs once per verified punch, and the order of its steps matters. The warning step runs
    ''' before the activation check. The lookups then fill the local fields and the lvLogs row is
    ''' built from them. The insert at the end reads most of its values back from that row's
    ''' columns.
    ''' </summary>
    Private Sub axCZKEM7_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Dim idwErrorCode As Integer

        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString)
        lbRTShow.Items.Add("...attState:" & iAttState.ToString)
        lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString)
        lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString)
        lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
        lbRTShow.Items.Add("...Time:" & iHour.ToString & ":" & iMinute.ToString & ":" & iSecond.ToString("00"))
        Try
            ' plat_form selects the schema: 0 uses ClassCon.sqlcon with ? placeholders, while 1
            ' and 2 use ClassCon.sqlORA with named Oracle parameters. Only 0 has a warning step;
            ' the other branches do nothing here.
            If My.Settings.plat_form = 0 Then
                Dim swarning As String = Nothing
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' The ? placeholders are positional, so parameters must be added in the same
                    ' order as they appear in the query text.
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(6).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End With
                Dim VoiceIndex As Integer
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                ' If several rows match, the last one read wins; if none match, swarning stays Nothing
                ' and no warning plays.
                Do While ClassCon.SQLread.Read()
                    swarning = ClassCon.SQLread.Item(0).ToString
                Loop
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()
                ' The flag must be exactly "Yes". After the voice plays, the flag is blanked in
                ' TblPersonnel, so the warning sounds on one punch only. If playback fails, the
                ' flag stays set and the warning is tried again on the next punch.
                If swarning = "Yes" Then
                    VoiceIndex = System.Convert.ToInt32("13")

                    If (axCZKEM7.PlayVoiceByIndex(VoiceIndex)) Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(6).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        ' GetLastError fills idwErrorCode with the device's error code.
                        axCZKEM7.GetLastError(idwErrorCode)

                    End If

                End If

            ElseIf My.Settings.plat_form = 1 Then

            ElseIf My.Settings.plat_form = 2 Then
            End If
        Catch ex As Exception
            ' A failure in the warning step is swallowed and the punch is still processed. The
            ' reader is closed so that later ExecuteReader calls on the shared objects do not meet
            ' an open reader.
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        End Try
        ' When the activation check sets BlCheck, the handler stops here, so the punch is neither
        ' shown in lvLogs nor stored. The warning step above has already run by this point.
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then
            Return
        End If
        ' These stay Nothing when no row is found. That leads to the unknown-personnel display
        ' later and to empty strings being bound on the plat_form 2 insert.
        Dim nom_pers As String = Nothing
        Dim mat_pers As String = Nothing
        Dim sexe As String = Nothing
        Dim cod_reg As String = Nothing
        Dim cod_soc As String = Nothing
        Dim lib_srv As String = Nothing
        If My.Settings.plat_form = 0 Then
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .Parameters.Clear()
                ' In multi-company mode the employee is matched by enroll_id alone, and the
                ' company comes from the row (cod_soc) instead of the device.
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(6).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                End If
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            Do While ClassCon.SQLread.Read()
                ' If several rows match, the last one read supplies every field. In single-company
                ' mode cod_soc is not read and stays Nothing, and the log row shows the device
                ' company instead.
                nom_pers = ClassCon.SQLread.Item(0).ToString : sexe = ClassCon.SQLread.Item(1).ToString : mat_pers = ClassCon.SQLread.Item(2).ToString : lib_srv = ClassCon.SQLread.Item(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    cod_soc = ClassCon.SQLread.Item(4).ToString
                End If
            Loop
            ClassCon.SQLread.Close()
            ClassCon.mycommand.Parameters.Clear()
        ElseIf My.Settings.plat_form = 1 Then
            ' With corresp_mat_pers off, the enroll number is the matricule itself, left-padded
            ' with zeros to matricule_length: enroll 42 with length 6 becomes 000042. With it on,
            ' the enroll number is a card number that is first mapped to a company and matricule
            ' through point_personnel.
            If My.Settings.corresp_mat_pers = False Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' The name is NOM_PERS and PRN_PERS joined by a space. The service label comes
                    ' from a correlated subquery, so a person without a matching service gets a
                    ' null, which ToString turns into empty text. mat_pers is not filled in this
                    ' branch.
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pSoc and MAT_PERS =:pMat"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("pSoc", ListDevicesConnection.Items(6).SubItems(7).Text)
                    .Parameters.AddWithValue("pMat", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                End With
                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                Do While ClassCon.SQLReadORA.Read()
                    nom_pers = ClassCon.SQLReadORA.Item(0).ToString : sexe = ClassCon.SQLReadORA.Item(1).ToString : lib_srv = ClassCon.SQLReadORA.Item(2).ToString
                Loop
                ClassCon.SQLReadORA.Close()
                ClassCon.ORAcommand.Parameters.Clear()
            Else
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' With disabled_pers on, a card only resolves when its PERSONNEL row has
                    ' ACTIVE = 'O'. rownum=1 keeps at most one row.
                    If My.Settings.disabled_pers = False Then
                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:pCard" & " And rownum=1"
                    Else
                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:pCard" & " And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                    End If
                    .Parameters.Clear()
                    .Parameters.AddWithValue("pCard", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                End With
                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                Do While ClassCon.SQLReadORA.Read()
                    cod_soc = ClassCon.SQLReadORA.Item(0).ToString : mat_pers = ClassCon.SQLReadORA.Item(1).ToString
                Loop
                ClassCon.SQLReadORA.Close()
                ClassCon.ORAcommand.Parameters.Clear()

                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pSoc and MAT_PERS =:pMat"
                    .Parameters.Clear()
                    ' An unresolved card leaves cod_soc and mat_pers as Nothing. Empty strings are bound
                    ' instead, so the second query simply finds no row.
                    .Parameters.AddWithValue("pSoc", If(cod_soc, ""))
                    .Parameters.AddWithValue("pMat", If(mat_pers, ""))
                End With
                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                Do While ClassCon.SQLReadORA.Read()
                    nom_pers = ClassCon.SQLReadORA.Item(0).ToString : sexe = ClassCon.SQLReadORA.Item(1).ToString : lib_srv = ClassCon.SQLReadORA.Item(2).ToString
                Loop
                ClassCon.SQLReadORA.Close()
                ClassCon.ORAcommand.Parameters.Clear()
            End If
        ElseIf My.Settings.plat_form = 2 Then
            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                ' The raw enroll number is matched against N_CARTE without the zero padding used
                ' on plat_form 1.
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:pCard"
                .Parameters.Clear()
                .Parameters.AddWithValue("pCard", sEnrollNumber)
            End With
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read()
                cod_soc = ClassCon.SQLReadORA.Item(0).ToString : mat_pers = ClassCon.SQLReadORA.Item(1).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()

            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                ' Unlike plat_form 1, this schema also returns COD_REG (cod_reg), and it is written
                ' back with the punch.
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:pSoc and MAT_PERS =:pMat"
                .Parameters.Clear()
                .Parameters.AddWithValue("pSoc", If(cod_soc, ""))
                .Parameters.AddWithValue("pMat", If(mat_pers, ""))
            End With
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read()
                nom_pers = ClassCon.SQLReadORA.Item(0).ToString : cod_reg = ClassCon.SQLReadORA.Item(1).ToString : sexe = ClassCon.SQLReadORA.Item(2).ToString : lib_srv = ClassCon.SQLReadORA.Item(3).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        End If
        With lvLogs
            ' The company column shows the device's company. In multi-company (but for plat_form
            ' 1) or correspondence mode (but on plat_form 0) it shows the looked-up company instead.
            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                    .Items.Add(ListDevicesConnection.Items(6).SubItems(7).Text)
                Else
                    .Items.Add(cod_soc)
                End If
            Else
                .Items.Add(cod_soc)
            End If
            ' The column order is relied on below and by the insert step: 0 company (the item
            ' text), 1 matricule, 2 enroll number, 3 name, 4 service, 5 date dd/MM/yyyy, 6 time
            ' HH:mm, 7 terminal number, and 8 an empty cell later colored by the insert result.
            ' With a plat_form other than 0 to 2, no matricule is added and the later columns
            ' shift left by one.
            With .Items(.Items.Count - 1).SubItems
                If My.Settings.plat_form = 0 Then
                    .Add(mat_pers)
                ElseIf My.Settings.plat_form = 1 Then
                    If My.Settings.corresp_mat_pers = False Then
                        ' Shows the padded enroll number, which is the same value used as MAT_PERS
                        ' in the lookup above.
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
                .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                .Add(ListDevicesConnection.Items(6).SubItems(2).Text)
                .Add("")
            End With
        End With
        If lvLogs.Items.Count <> 0 Then


            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                ' Per-subitem colors only take effect once UseItemStyleForSubItems is False.
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                ' SubItems(6) of the device row holds nine digits, three per color channel:
                ' "000128255" gives red 0, green 128 and blue 255. The terminal cell is colored
                ' only when the row's column 7 matches the device's terminal number.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(6, 3)))
            End If


        End If
        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
        ' Only the newest name cell stays sky blue. The previous row's name cell goes back to
        ' white, but it keeps the bold font it was given.
        If lvLogs.Items.Count >= 2 Then
            lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        End If
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

        If lvLogs.Items.Count <> 0 Then
            ' Every row is restriped on each punch, shading columns 0, 2, 4 and 6, so this work
            ' grows with the number of logged rows.
            For Each item As ListViewItem In lvLogs.Items
                With item
                    .UseItemStyleForSubItems = False
                    .SubItems(0).BackColor = Color.Gainsboro : .SubItems(2).BackColor = Color.Gainsboro : .SubItems(4).BackColor = Color.Gainsboro : .SubItems(6).BackColor = Color.Gainsboro
                End With
            Next
        End If
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Both the long and the one-letter sex codes are accepted. Anything else, including no row
        ' found, shows the anonymous picture and "Personnel inconnu". ImageIndex 0, 1 and 2 select
        ' the male, female and unknown icons for the log row.
        If sexe = "Homme" Or sexe = "M" Then
            PicPers.Image = My.Resources.male96
            TxtLbl.ForeColor = Color.Blue
            TxtLbl.Text = nom_pers
            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
        ElseIf sexe = "Femme" Or sexe = "F" Then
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
        ' Stores the punch. Branches 0 and 1 read the company, enroll number, date, time and
        ' terminal back from the new lvLogs row, so they depend on the column order built above.
        ' Branch 2 uses the looked-up fields and the event values directly.
        Try
            If My.Settings.plat_form = 0 Then
                Dim FullDate As Date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                ' cod_jour joins the four-digit year with the zero-padded day of the year: year
                ' 2024, day 36 gives 2024036. CDate parses the column-5 text using the current
                ' culture, so that culture's date order decides how the dd/MM/yyyy text is read.
                Dim vcod_jour As Integer = CInt(FullDate.Year & FullDate.DayOfYear.ToString.PadLeft(3, "0"))
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' mouchard is always written as 'A' for punches stored by this handler.
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 1 Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' REF and IND are fixed at '0' for every row this branch inserts.
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:pSoc,:pCard,:pJour,:pHeure,:pPoint,'0','0')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("pSoc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("pCard", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("pJour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("pHeure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("pPoint", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 2 Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' NAT_POINT and NUM_POINT are written empty, ETAT_IND as 'I' and TYP_VALID as
                    ' 'M'. The terminal number goes into NUM_POINTEUSE, read from column 7 of the
                    ' log row.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:pSoc,:pMat,:pHour,:pMin,:pDay,:pMonth,:pYear,:pCard,:pPoint,'',:pReg,'I','','M')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("pSoc", If(cod_soc, ""))
                    .Parameters.AddWithValue("pMat", If(mat_pers, ""))
                    .Parameters.AddWithValue("pHour", iHour.ToString("00"))
                    .Parameters.AddWithValue("pMin", iMinute.ToString("00"))
                    .Parameters.AddWithValue("pDay", iDay.ToString("00"))
                    .Parameters.AddWithValue("pMonth", iMonth.ToString("00"))
                    ' Only the last two digits of the year are stored, so 2024 becomes "24". Hour,
                    ' minute, day and month are sent as two-digit strings, so 7 becomes "07".
                    .Parameters.AddWithValue("pYear", iYear.ToString().Substring(2, 2))
                    .Parameters.AddWithValue("pCard", If(sEnrollNumber, ""))
                    .Parameters.AddWithValue("pPoint", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("pReg", If(cod_reg, ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If
            ' Column 8 reports the result of storing the punch: green on success and salmon on any
            ' exception, with no retry. It is also green when plat_form matches none of the
            ' branches and nothing was written.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try

    End Sub
    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality, and the score itself is not shown.
    ''' </summary>
    Private Sub axCZKEM7_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
            Return
        End If

        lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString)
    End Sub
    ''' <summary>
    ''' This handler and the ones below only write event data to lbRTShow and touch no database.
    ''' </summary>
    Private Sub axCZKEM7_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString & " FingerIndex=" & iFingerIndex.ToString)

    End Sub
    Private Sub axCZKEM7_OnNewUser(ByVal iEnrollNumber As Integer)

        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString)
    End Sub
    Private Sub axCZKEM7_OnHIDNum(ByVal iCardNumber As Integer)

        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString)
    End Sub
    ''' <summary>
    ''' An iActionResult of 0 logs the user, finger index and template length. Any other value logs
    ''' only the result code.
    ''' </summary>
    Private Sub axCZKEM7_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)

        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString & " tmpLen: " & iTemplateLength.ToString)

        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString)
        End If
    End Sub
    ''' <summary>
    ''' The alarm type and verified flag are logged as raw numbers without interpretation.
    ''' </summary>
    Private Sub axCZKEM7_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString)
        lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString)
        lbRTShow.Items.Add("...verified=" & iVerified.ToString)

    End Sub
    Private Sub axCZKEM7_OnDoor(ByVal iEventType As Integer)

        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" & iEventType.ToString)
    End Sub
    ''' <summary>
    ''' A result of 0 is reported as success and anything else as failure, with no further detail.
    ''' </summary>
    Private Sub axCZKEM7_OnEmptyCard(ByVal iActionResult As Integer)

        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub
    ''' <summary>
    ''' On a failed write, the enroll number and length are not logged.
    ''' </summary>
    Private Sub axCZKEM7_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)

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
