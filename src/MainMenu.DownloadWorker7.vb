Imports System.IO
Imports System.ComponentModel

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


    Private Sub BackgroundWorker7_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker7.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker7_DoWork), sender, e) : Exit Sub
        Dim idwErrorCode, ivWorkCod, CountWrite As Integer
        Dim worker As BackgroundWorker = New BackgroundWorker
        BackgroundProcessLogicMethod(worker)
        Dim CountRead = 0
        If ListDevicesConnection.Items(6).SubItems(3).Text = "TFT" OrElse ListDevicesConnection.Items(6).SubItems(3).Text = "IFace" Then
            Dim sdwEnrollNumber As String = ""
            Dim ivVerifyMode, ivInOutMode, ivYear, ivMonth, ivDay, ivHour, ivMinute, ivSecond As Integer
            Dim itm As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                For Each itm In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                        itm.Remove()
                    End If
                Next
            End If
            axCZKEM7.EnableDevice(iMachineNumber7, False)
            Try
            If (sReadLogData) Then
                While (axCZKEM7.SSR_GetGeneralLogData(iMachineNumber7, sdwEnrollNumber, ivVerifyMode, ivInOutMode, ivYear, ivMonth, ivDay, ivHour, ivMinute, ivSecond, ivWorkCod))
                    Dim nom_pers As String = Nothing
                    Dim sexe_pers As String = Nothing
                    Dim mat_pers As String = Nothing
                    Dim lib_srv As String = Nothing
                    Dim cod_soc As String = Nothing
                    Dim cod_reg As String = Nothing
                    If My.Settings.plat_form = 0 Then
                        With mycommand
                            .Connection = sqlcon
                            If Not My.Settings.multi_cmp_mode Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(6).SubItems(7).Text)
                                .Parameters.AddWithValue("p_enroll_id", sdwEnrollNumber.ToString())
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_enroll_id", sdwEnrollNumber.ToString())
                            End If
                        End With
                        SQLread = mycommand.ExecuteReader
                        Try
                            While SQLread.Read
                                nom_pers = SQLread(0).ToString
                                sexe_pers = SQLread(1).ToString
                                mat_pers = SQLread(2).ToString
                                lib_srv = SQLread(3).ToString
                                If (My.Settings.multi_cmp_mode) Then cod_soc = SQLread(4).ToString
                            End While
                        Finally
                            SQLread.Close()
                        End Try
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        If Not My.Settings.corresp_mat_pers Then
                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(6).SubItems(7).Text)
                                .Parameters.AddWithValue("p_mat_pers", sdwEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                nom_pers = SQLReadORA(0).ToString
                                sexe_pers = SQLReadORA(1).ToString
                                lib_srv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()
                        Else
                            With ORAcommand
                                .Connection = sqlORA
                                If Not My.Settings.disabled_pers Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_num_carte", sdwEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                cod_soc = SQLReadORA(0).ToString
                                mat_pers = SQLReadORA(1).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()

                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("p_cod_soc", If(cod_soc, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(mat_pers, ""))
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                nom_pers = SQLReadORA(0).ToString
                                sexe_pers = SQLReadORA(1).ToString
                                lib_srv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        With ORAcommand
                            .Connection = sqlORA
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_n_carte", sdwEnrollNumber)
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            cod_soc = SQLReadORA(0).ToString
                            mat_pers = SQLReadORA(1).ToString
                        End While
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()

                        With ORAcommand
                            .Connection = sqlORA
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("p_cod_soc", If(cod_soc, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(mat_pers, ""))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            nom_pers = SQLReadORA(0).ToString
                            cod_reg = SQLReadORA(1).ToString
                            sexe_pers = SQLReadORA(2).ToString
                            lib_srv = SQLReadORA(3).ToString
                        End While
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()
                    End If
                    With lvLogs
                        If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                            If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(6).SubItems(7).Text)
                            Else
                                .Items.Add(cod_soc)
                            End If
                        Else
                            .Items.Add(cod_soc)
                        End If
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(mat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Then
                                    .Add(sdwEnrollNumber.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                                Else
                                    .Add(mat_pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(mat_pers)
                            End If
                            .Add(sdwEnrollNumber.ToString())
                            .Add(nom_pers)
                            CountRead += 1
                            LblReadCount.Text = CountRead & " ligne(s)" : LblWriteCount.Text = "0" & "/" & CountRead & " ligne(s)"
                            .Add(lib_srv)
                            .Add(ivDay.ToString("00") & "/" & ivMonth.ToString("00") & "/" & ivYear.ToString)
                            .Add(ivHour.ToString("00") & ":" & ivMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(6).SubItems(2).Text)
                            .Add(If(cod_reg, ""))
                            Select Case sexe_pers
                                Case "Homme", "M"
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                Case "Femme", "F"
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Case Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End Select
                        End With
                    End With
                End While
                If lvLogs.Items.Count <> 0 Then
                    For Each itm In lvLogs.Items
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                            itm.UseItemStyleForSubItems = False
                            itm.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(6, 3)))
                        End If
                        If itm.SubItems(3).Text <> Nothing Then itm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each itm In lvLogs.Items
                    itm.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                If lvLogs.Items.Count <> 0 Then
                    For Each itm In lvLogs.Items
                        itm.UseItemStyleForSubItems = False
                        itm.SubItems(0).BackColor = Color.Gainsboro
                        itm.SubItems(2).BackColor = Color.Gainsboro
                        itm.SubItems(4).BackColor = Color.Gainsboro
                        itm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                For Each MyWriteValues As ListViewItem In lvLogs.Items
                    If MyWriteValues.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim myDate As Date = CDate(MyWriteValues.SubItems(5).Text)
                                Dim CodeJour As Integer = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")
                                With mycommand
                                    .Connection = sqlcon
                                    .CommandText = ("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A'" & ")")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", MyWriteValues.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_enroll_id", MyWriteValues.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", MyWriteValues.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", MyWriteValues.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", MyWriteValues.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_jour", CodeJour.ToString())
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = ("Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0'" & ")")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", MyWriteValues.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_num_carte", MyWriteValues.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", MyWriteValues.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", MyWriteValues.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", MyWriteValues.SubItems(7).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = ("Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M'" & ")")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", MyWriteValues.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_mat_pers", MyWriteValues.SubItems(1).Text)
                                    .Parameters.AddWithValue("p_h_point", MyWriteValues.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", MyWriteValues.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_days", MyWriteValues.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", MyWriteValues.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_years", MyWriteValues.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", MyWriteValues.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", MyWriteValues.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", MyWriteValues.SubItems(8).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            End If
                            MyWriteValues.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.plat_form = 0 Then
                                mycommand.Parameters.Clear()
                            ElseIf My.Settings.plat_form = 1 OrElse My.Settings.plat_form = 2 Then
                                ORAcommand.Parameters.Clear()
                            End If
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim SW As New StreamWriter(myExportFile, True)
                                SW.WriteLine(Today.ToLongDateString() & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                SW.Close()
                            End If
                            MyWriteValues.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                axCZKEM7.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
            axCZKEM7.EnableDevice(iMachineNumber7, True)
            End Try
        Else
            Dim idwTMachineNumber1, idwEnrollNumber1, idwEMachineNumber1, idwVerifyMod1, idwInOutMode1, idwYearl, idwMonthl, idwDayl, idwHourl, idwMinutel As Integer
            Dim itm As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                For Each itm In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                        itm.Remove()
                    End If
                Next
            End If
            axCZKEM7.EnableDevice(iMachineNumber7, False)
            Try
            If (sReadLogData) Then
                While (axCZKEM7.GetGeneralLogData(iMachineNumber7, idwTMachineNumber1, idwEnrollNumber1, idwEMachineNumber1, idwVerifyMod1, idwInOutMode1, idwYearl, idwMonthl, idwDayl, idwHourl, idwMinutel))
                    Dim nom_pers As String = Nothing
                    Dim sexe_pers As String = Nothing
                    Dim mat_pers As String = Nothing
                    Dim lib_srv As String = Nothing
                    Dim cod_soc As String = Nothing
                    Dim cod_reg As String = Nothing
                    If My.Settings.plat_form = 0 Then
                        With mycommand
                            .Connection = sqlcon
                            If Not My.Settings.multi_cmp_mode Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & ListDevicesConnection.Items(6).SubItems(7).Text & "' and enroll_id ='" & idwEnrollNumber1.ToString() & "'"
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & idwEnrollNumber1.ToString() & "'"
                            End If
                        End With
                        SQLread = mycommand.ExecuteReader
                        While SQLread.Read
                            nom_pers = SQLread(0).ToString
                            sexe_pers = SQLread(1).ToString
                            mat_pers = SQLread(2).ToString
                            lib_srv = SQLread(3).ToString
                            If (My.Settings.multi_cmp_mode) Then cod_soc = SQLread(4).ToString
                        End While
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then
                        If Not My.Settings.corresp_mat_pers Then
                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & ListDevicesConnection.Items(6).SubItems(7).Text & "' and MAT_PERS ='" & idwEnrollNumber1.ToString().PadLeft(My.Settings.matricule_length, "0"c) & "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                nom_pers = SQLReadORA(0).ToString
                                sexe_pers = SQLReadORA(1).ToString
                                lib_srv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()
                        Else
                            With ORAcommand
                                .Connection = sqlORA
                                If Not My.Settings.disabled_pers Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & idwEnrollNumber1.ToString().PadLeft(My.Settings.matricule_length, "0"c) & "' And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & idwEnrollNumber1.ToString().PadLeft(My.Settings.matricule_length, "0"c) & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                cod_soc = SQLReadORA(0).ToString
                                mat_pers = SQLReadORA(1).ToString
                            End While
                            SQLReadORA.Close()

                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & cod_soc & "' and MAT_PERS ='" & mat_pers & "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                nom_pers = SQLReadORA(0).ToString
                                sexe_pers = SQLReadORA(1).ToString
                                lib_srv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        With ORAcommand
                            .Connection = sqlORA
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE='" & idwEnrollNumber1.ToString().PadLeft(My.Settings.matricule_length, "0"c) & "' And rownum=1"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            cod_soc = SQLReadORA(0).ToString
                            mat_pers = SQLReadORA(1).ToString
                        End While
                        SQLReadORA.Close()

                        With ORAcommand
                            .Connection = sqlORA
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & cod_soc & "' and MAT_PERS ='" & mat_pers & "'"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            nom_pers = SQLReadORA(0).ToString
                            cod_reg = SQLReadORA(1).ToString
                            sexe_pers = SQLReadORA(2).ToString
                            lib_srv = SQLReadORA(3).ToString
                        End While
                        SQLReadORA.Close()
                    End If

                    With lvLogs
                        If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
                            If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(6).SubItems(7).Text)
                            Else
                                .Items.Add(cod_soc)
                            End If
                        Else
                            .Items.Add(cod_soc)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(mat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Then
                                    .Add(idwEnrollNumber1.ToString().PadLeft(My.Settings.matricule_length, "0"c))
                                Else
                                    .Add(mat_pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(mat_pers)
                            End If
                            .Add(idwEnrollNumber1.ToString())
                            .Add(nom_pers)
                            CountRead += 1
                            LblReadCount.Text = CountRead & " ligne(s)" : LblWriteCount.Text = "0" & "/" & CountRead & " ligne(s)"
                            .Add(lib_srv)
                            .Add(idwDayl.ToString("00") & "/" & idwMonthl.ToString("00") & "/" & idwYearl.ToString)
                            .Add(idwHourl.ToString("00") & ":" & idwMinutel.ToString("00"))
                            .Add(ListDevicesConnection.Items(6).SubItems(2).Text)
                            .Add(If(cod_reg, ""))
                            Select Case sexe_pers
                                Case "Homme", "M"
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                Case "Femme", "F"
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Case Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End Select

                        End With
                    End With
                End While
                If lvLogs.Items.Count <> 0 Then
                    For Each itm In lvLogs.Items
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                            itm.UseItemStyleForSubItems = False
                            itm.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(6, 3)))
                        End If
                        If itm.SubItems(3).Text <> Nothing Then itm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each itm In lvLogs.Items
                    itm.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                If lvLogs.Items.Count <> 0 Then
                    For Each itm In lvLogs.Items
                        itm.UseItemStyleForSubItems = False
                        itm.SubItems(0).BackColor = Color.Gainsboro
                        itm.SubItems(2).BackColor = Color.Gainsboro
                        itm.SubItems(4).BackColor = Color.Gainsboro
                        itm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                For Each MyWriteValues As ListViewItem In lvLogs.Items
                    If MyWriteValues.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim myDate As Date = CDate(MyWriteValues.SubItems(5).Text)
                                Dim CodeJour As Integer = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")
                                With mycommand
                                    .Connection = sqlcon
                                    .CommandText = ("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A'" & ")")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", MyWriteValues.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_enroll_id", MyWriteValues.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", MyWriteValues.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", MyWriteValues.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", MyWriteValues.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_jour", CodeJour.ToString())
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = ("Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0'" & ")")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", MyWriteValues.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_num_carte", MyWriteValues.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", MyWriteValues.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", MyWriteValues.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", MyWriteValues.SubItems(7).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = ("Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M'" & ")")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("p_cod_soc", MyWriteValues.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_mat_pers", MyWriteValues.SubItems(1).Text)
                                    .Parameters.AddWithValue("p_h_point", MyWriteValues.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", MyWriteValues.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_days", MyWriteValues.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", MyWriteValues.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_years", MyWriteValues.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", MyWriteValues.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", MyWriteValues.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", MyWriteValues.SubItems(8).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            End If
                            MyWriteValues.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.plat_form = 0 Then
                                mycommand.Parameters.Clear()
                            ElseIf My.Settings.plat_form = 1 OrElse My.Settings.plat_form = 2 Then
                                ORAcommand.Parameters.Clear()
                            End If
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim SW As New StreamWriter(myExportFile, True)
                                SW.WriteLine(Today.ToLongDateString() & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                SW.Close()
                            End If
                            MyWriteValues.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                axCZKEM7.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
            axCZKEM7.EnableDevice(iMachineNumber7, True)
            End Try
        End If
    End Sub



End Class
