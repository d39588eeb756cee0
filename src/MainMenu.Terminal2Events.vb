' Handles real-time events raised by the second terminal control, axCZKEM2, on the main form. The
' attendance transaction handler does most of the work: it echoes the event to lbRTShow, may play
' a voice prompt and clear a warning flag, then runs the activation check. It then looks up the
' person in the back end picked by My.Settings.plat_form, appends and styles a row in lvLogs,
' shows the person's picture and name, and inserts the punch, coloring the status cell by outcome.
' The other handlers only write lines to lbRTShow. All queries share ClassCon's command, reader
' and connection objects, and read the device's data from row index 1 of ListDevicesConnection.
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives one attendance record from the terminal with its date and time split into separate
    ''' integers. Every database step here reuses the shared ClassCon command and reader, so each
    ''' query clears its parameters and closes its reader before the next one starts.
    ''' </summary>
    Private Sub AxCZKEM2_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        ' Filled by GetLastError when the terminal reports that voice playback failed.
        Dim idwErrorCode As Integer

        lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
        lbRTShow.Items.Add("...UserID:" + sEnrollNumber)
        lbRTShow.Items.Add("...isInvalid:" + iIsInValid.ToString())
        lbRTShow.Items.Add("...attState:" + iAttState.ToString())
        lbRTShow.Items.Add("...VerifyMethod:" + iVerifyMethod.ToString())
        lbRTShow.Items.Add("...Workcode:" + iWorkCode.ToString())
        ' Day and month are padded to two digits, so iDay 5 and iMonth 3 are shown as "05" and
        ' "03", in day/month/year order.
        lbRTShow.Items.Add("...Date:" + iDay.ToString("00") + "/" + iMonth.ToString("00") + "/" + iYear.ToString())
        ' Only the seconds are padded here, so hour 9, minute 5, second 7 is shown as "9:5:07".
        lbRTShow.Items.Add("...Time:" + iHour.ToString() + ":" + iMinute.ToString() + ":" + iSecond.ToString("00"))
        Try
            ' The warning-voice step runs only for plat_form 0; the branches for 1 and 2 do
            ' nothing in this step.
            If My.Settings.plat_form = 0 Then 'Access

                Dim swarning As String = Nothing
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' The ? placeholders are filled by position, so the AddWithValue calls must
                    ' follow the order of the placeholders. The company code comes from the device
                    ' row, subitem 7.
                    .CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                ' If several rows match, the last one read wins. If none match, swarning stays
                ' Nothing and no voice is played.
                Do While ClassCon.SQLread.Read
                    swarning = ClassCon.SQLread.Item(0).ToString
                Loop : ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()

                If swarning = "Yes" Then
                    ' The voice index is passed to the terminal as is.
                    Dim i As Integer = Convert.ToInt32("13")
                    ' The flag is cleared only when the terminal reports that playback worked, so
                    ' a failed play leaves "Yes" in place and the prompt is tried again on the
                    ' next punch.
                    If axCZKEM2.PlayVoiceByIndex(i) Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            ' The flag is read from V_PERS but written to TblPersonnel; setting it
                            ' to an empty string stops the "Yes" test from matching on later
                            ' punches.
                            .CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        axCZKEM2.GetLastError(idwErrorCode)
                    End If
                End If
            ElseIf My.Settings.plat_form = 1 Then 'Oracle

            ElseIf My.Settings.plat_form = 2 Then 'INFO

            End If
        Catch ex As Exception
            ' Any error in the warning step is swallowed so the punch is still logged. The shared
            ' reader is closed first so the lookups below do not start with it still open.
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        End Try

        ' When BlCheck is True after the activation call, the handler leaves before any lookup,
        ' log row or insert, so the punch is shown in lbRTShow only.
        Call ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If
        ' These stay Nothing when a lookup finds no row, which later leads to the "unknown staff"
        ' display and to empty strings in the Oracle parameters.
        Dim nom_pers As String = Nothing, sexe As String = Nothing, Rep_cmp_pers As String = Nothing, mat_pers As String = Nothing, Rep_srv As String = Nothing, cod_reg As String = Nothing
        If My.Settings.plat_form = 0 Then 'Access

            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .Parameters.Clear()
                ' In single-company mode, the company code from the device row narrows the match.
                ' In multi-company mode, enroll_id alone is used and the company is read from the
                ' matching row.
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString())
                End If
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            Do While ClassCon.SQLread.Read
                nom_pers = ClassCon.SQLread.Item(0).ToString
                sexe = ClassCon.SQLread.Item(1).ToString
                mat_pers = ClassCon.SQLread.Item(2).ToString
                Rep_srv = ClassCon.SQLread.Item(3).ToString
                ' Rep_cmp_pers is set from the result only in multi-company mode; in
                ' single-company mode the device's company is used for the log row instead.
                If My.Settings.multi_cmp_mode = True Then Rep_cmp_pers = ClassCon.SQLread.Item(4).ToString
            Loop : ClassCon.SQLread.Close()
            ClassCon.mycommand.Parameters.Clear()

        ElseIf My.Settings.plat_form = 1 Then 'Oracle

            ' When corresp_mat_pers is False, the enroll number is itself the matricule,
            ' left-padded with zeros to matricule_length: enroll "42" with a length of 6 becomes
            ' "000042". When it is True, the number is treated as a card number and first mapped
            ' to a company and matricule through point_personnel.
            If My.Settings.corresp_mat_pers = False Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' The name is built from last and first name, and the service label comes from
                    ' a scalar subquery on SERVICE that matches company and service codes.
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                    .Parameters.AddWithValue("p_mat_pers", sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                End With
                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                Do While ClassCon.SQLReadORA.Read
                    nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                    sexe = ClassCon.SQLReadORA.Item(1).ToString
                    Rep_srv = ClassCon.SQLReadORA.Item(2).ToString
                Loop : ClassCon.SQLReadORA.Close()
                ClassCon.ORAcommand.Parameters.Clear()
            Else
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' With disabled_pers True, only cards whose PERSONNEL row has ACTIVE = 'O' are
                    ' matched. rownum = 1 keeps a single mapping when a card appears more than
                    ' once.
                    If My.Settings.disabled_pers = False Then
                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                    Else
                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                    End If
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_num_carte", sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                End With
                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                Do While ClassCon.SQLReadORA.Read
                    Rep_cmp_pers = ClassCon.SQLReadORA.Item(0).ToString
                    mat_pers = ClassCon.SQLReadORA.Item(1).ToString
                Loop : ClassCon.SQLReadORA.Close()
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                    .Parameters.Clear()
                    ' An empty string is passed instead of Nothing when the card lookup found no
                    ' row, so the parameter always carries a value.
                    .Parameters.AddWithValue("p_cod_soc", If(Rep_cmp_pers, String.Empty))
                    .Parameters.AddWithValue("p_mat_pers", If(mat_pers, String.Empty))
                End With
                ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                Do While ClassCon.SQLReadORA.Read
                    nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                    sexe = ClassCon.SQLReadORA.Item(1).ToString
                    Rep_srv = ClassCon.SQLReadORA.Item(2).ToString
                Loop : ClassCon.SQLReadORA.Close()
                ClassCon.ORAcommand.Parameters.Clear()
            End If

        ElseIf My.Settings.plat_form = 2 Then 'INFO

            ' For plat_form 2, the card number is used without padding. There is no row limit, so
            ' the last matching PERS_CARTE row sets the company and matricule.
            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                .Parameters.Clear()
                .Parameters.AddWithValue("p_n_carte", sEnrollNumber)
            End With
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read
                Rep_cmp_pers = ClassCon.SQLReadORA.Item(0).ToString
                mat_pers = ClassCon.SQLReadORA.Item(1).ToString
            Loop : ClassCon.SQLReadORA.Close()
            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                ' This query also returns COD_REG, which is used only by the plat_form 2 insert
                ' below.
                .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("p_cod_soc", If(Rep_cmp_pers, String.Empty))
                .Parameters.AddWithValue("p_mat_pers", If(mat_pers, String.Empty))
            End With
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            Do While ClassCon.SQLReadORA.Read
                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                cod_reg = ClassCon.SQLReadORA.Item(1).ToString
                sexe = ClassCon.SQLReadORA.Item(2).ToString
                Rep_srv = ClassCon.SQLReadORA.Item(3).ToString
            Loop : ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        End If

        ' Choosing the company cell: with plat_form 0 in single-company mode, or plat_form 1 with
        ' corresp_mat_pers False, the device's company is used. Otherwise the looked-up company is
        ' used. For example, plat_form 2 with multi_cmp_mode False and corresp_mat_pers True fails
        ' the inner test and takes Rep_cmp_pers.
        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                lvLogs.Items.Add(ListDevicesConnection.Items(1).SubItems(7).Text)
            Else
                lvLogs.Items.Add(Rep_cmp_pers)
            End If
        Else
            lvLogs.Items.Add(Rep_cmp_pers)
        End If
        ' The row layout is: 0 company, 1 matricule, 2 enroll number, 3
        ' name, 4 service, 5 date, 6 time, 7 device number, 8 insert status. The inserts and
        ' styling below read these indexes, so the Add order must not change.
        With lvLogs.Items(lvLogs.Items.Count - 1).SubItems
            ' The matricule cell shows the padded enroll number only for plat_form 1 without the
            ' card mapping; the other cases show the looked-up mat_pers.
            If My.Settings.plat_form = 0 Then
                .Add(mat_pers)
            ElseIf My.Settings.plat_form = 1 Then
                If My.Settings.corresp_mat_pers = False Then
                    .Add(sEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                Else
                    .Add(mat_pers)
                End If

            ElseIf My.Settings.plat_form = 2 Then
                .Add(mat_pers)
            End If

            .Add(sEnrollNumber.ToString())
            .Add(nom_pers)
            .Add(Rep_srv)
            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
            ' Unlike the lbRTShow line, hours and minutes are both padded and the seconds are
            ' dropped, so 9:05:07 is stored as "09:05". This text is what the Access and plat_form
            ' 1 inserts send as the time.
            .Add(iHour.ToString("00") + ":" + iMinute.ToString("00"))
            ' The device number comes from subitem 2 of the device row. The empty last cell is the
            ' insert-status cell, colored after the insert runs.
            .Add(ListDevicesConnection.Items(1).SubItems(2).Text)
            .Add("")

        End With

        If lvLogs.Items.Count <> 0 Then
            ' The device-number cell takes its color from subitem 6 of the device row, read as
            ' three 3-digit groups: "255128000" gives red 255, green 128, blue 0. Text shorter
            ' than nine characters makes Substring throw.
            If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then
                ' Per-cell colors show only after UseItemStyleForSubItems is turned off for the
                ' row.
                lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(1).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(1).SubItems(6).Text.Substring(6, 3))
            End If
        End If

        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the newest row's name cell is highlighted. The previous row's name cell goes back
        ' to white, so at most one row stays sky blue and bold.
        If lvLogs.Items.Count >= 2 Then lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
        ' Every row is repainted on each punch, shading the company, enroll, date and device
        ' columns gray. This work grows with the number of rows in lvLogs.
        If lvLogs.Items.Count <> 0 Then
            Dim lvitm As ListViewItem
            For Each lvitm In lvLogs.Items
                lvitm.UseItemStyleForSubItems = False
                lvitm.SubItems(0).BackColor = Color.Gainsboro
                lvitm.SubItems(2).BackColor = Color.Gainsboro
                lvitm.SubItems(4).BackColor = Color.Gainsboro
                lvitm.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If
        PnlRealTime.BackgroundImage = Nothing
        TxtLbl.Show()
        ' Both the word and the one-letter forms are accepted for sex. Any other value, including
        ' Nothing when no person was found, shows the anonymous picture and the "unknown staff"
        ' text. Image indexes 0, 1 and 2 refer to lvLogs' image list.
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
        Try
            If My.Settings.plat_form = 0 Then
                ' The date cell is parsed back with CDate using the current culture. cod_jour
                ' joins the four-digit year with the day of the year padded to three digits, so
                ' day-of-year 7 adds "007" and the result has seven digits.
                Dim FullDate As Date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                Dim longdate As Integer = (FullDate.Year & FullDate.DayOfYear.ToString.PadLeft(3, "0"c))
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' All values except the fixed 'A' are read back from the new row's cells, so
                    ' they depend on the cell order noted above.
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                    "values(?,?,?,?,?,?,'A')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("@cod_jour", CStr(longdate))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 1 Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' REF and IND are always written as '0'; the card number sent is the enroll
                    ' number cell, not the padded matricule.
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                    "values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("p_num_carte", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("p_jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("p_heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("p_num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            ElseIf My.Settings.plat_form = 2 Then
                With ClassCon.ORAcommand
                    .Connection = ClassCon.sqlORA
                    ' This table stores hour, minute, day, month and year as separate padded
                    ' strings. NAT_POINT and NUM_POINT are written empty, ETAT_IND as 'I' and
                    ' TYP_VALID as 'M'.
                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("p_cod_soc", If(Rep_cmp_pers, String.Empty))
                    .Parameters.AddWithValue("p_mat_pers", If(mat_pers, String.Empty))
                    .Parameters.AddWithValue("p_h_point", iHour.ToString("00"))
                    .Parameters.AddWithValue("p_min_point", iMinute.ToString("00"))
                    .Parameters.AddWithValue("p_days", iDay.ToString("00"))
                    .Parameters.AddWithValue("p_months", iMonth.ToString("00"))
                    ' Only the last two digits of a four-digit year are kept.
                    .Parameters.AddWithValue("p_years", iYear.ToString().Substring(2, 2))
                    .Parameters.AddWithValue("p_n_carte", sEnrollNumber)
                    .Parameters.AddWithValue("p_num_pointeuse", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("p_cod_reg", If(cod_reg, String.Empty))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            End If
            ' Green marks a completed insert. Any exception turns the cell salmon instead and is
            ' not rethrown, so the row color is the only sign that the insert failed.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
        Catch ex As Exception
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
        End Try
    End Sub

    ''' <summary>
    ''' A negative score is reported as poor fingerprint quality; otherwise the score is shown as
    ''' is.
    ''' </summary>
    Private Sub AxCZKEM2_OnFingerFeature(ByVal iScore As Integer)
        If iScore < 0 Then
            lbRTShow.Items.Add("The quality of your fingerprint is poor")
        Else
            lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" + iScore.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Only logs the user and finger index of the deleted template.
    ''' </summary>
    Private Sub AxCZKEM2_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
        lbRTShow.Items.Add("...UserID=" + iEnrollNumber.ToString() + " FingerIndex=" + iFingerIndex.ToString())
    End Sub

    ''' <summary>
    ''' Only logs the enroll number of the new user.
    ''' </summary>
    Private Sub AxCZKEM2_OnNewUser(ByVal iEnrollNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
        lbRTShow.Items.Add("...NewUserID=" + iEnrollNumber.ToString())
    End Sub

    ''' <summary>
    ''' Only logs the card number read.
    ''' </summary>
    Private Sub AxCZKEM2_OnHIDNum(ByVal iCardNumber As Integer)
        lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
        lbRTShow.Items.Add("...Cardnumber=" + iCardNumber.ToString())
    End Sub

    ''' <summary>
    ''' An action result of 0 is treated as success and logs the template length; any other value is
    ''' shown as an error code.
    ''' </summary>
    Private Sub AxCZKEM2_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        If iActionResult = 0 Then
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")
            lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())
        Else
            lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" + iActionResult.ToString())
        End If
    End Sub

    ''' <summary>
    ''' The alarm type and verified flag are logged as raw numbers without interpretation.
    ''' </summary>
    Private Sub AxCZKEM2_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
        lbRTShow.Items.Add("...alarmType=" + iAlarmType.ToString())
        lbRTShow.Items.Add("...enrollNumber=" + iEnrollNumber.ToString())
        lbRTShow.Items.Add("...verified=" + iVerified.ToString())
    End Sub

    ''' <summary>
    ''' The door event type is logged as a raw number.
    ''' </summary>
    Private Sub AxCZKEM2_OnDoor(ByVal iEventType As Integer)
        lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
        lbRTShow.Items.Add("...EventType=" + iEventType.ToString())
    End Sub

    ''' <summary>
    ''' An action result of 0 is reported as a successful card wipe; any other value is reported as
    ''' a failure.
    ''' </summary>
    Private Sub AxCZKEM2_OnEmptyCard(ByVal iActionResult As Integer)
        lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Empty Mifare Card OK")
        Else
            lbRTShow.Items.Add("...Empty Failed")
        End If
    End Sub

    ''' <summary>
    ''' The enroll number and template length are logged only when the write succeeded, that is,
    ''' when iActionResult is 0.
    ''' </summary>
    Private Sub AxCZKEM2_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
        lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
        If iActionResult = 0 Then
            lbRTShow.Items.Add("...Write Mifare Card OK")
            lbRTShow.Items.Add("...EnrollNumber=" + iEnrollNumber.ToString())
            lbRTShow.Items.Add("...TmpLength=" + iLength.ToString())
        Else
            lbRTShow.Items.Add("...Write Failed")
        End If
    End Sub

End Class
