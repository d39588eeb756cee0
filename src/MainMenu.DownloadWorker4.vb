Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker4_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker4_DoWork), sender, e) : Exit Sub
        Dim rBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        BackgroundProcessLogicMethod(rBackgroundWorker)

        Dim DevLastError As Integer
        Dim DevDwEnrollNumber4 As String
        Dim idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode As Integer
        Dim dwTMachineNumber, dwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute As Integer
        Dim CountRead As Integer = 0
        Dim CountWrite As Integer

        If ListDevicesConnection.Items.Item(3).SubItems(3).Text = "TFT" OrElse ListDevicesConnection.Items.Item(3).SubItems(3).Text = "IFace" Then
            'Importation et Affichage des données stockées au niveau de la pointeuse
            DevDwEnrollNumber4 = "" : Dim myItemABas As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                For Each myListViewItem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If myListViewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text Then
                        myListViewItem.Remove()
                    End If
                Next
            End If
            axCZKEM4.EnableDevice(iMachineNumber4, False)
            Try
            If sReadLogData Then

                While axCZKEM4.SSR_GetGeneralLogData(iMachineNumber4, DevDwEnrollNumber4, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode)

                    Dim NomPrnList, MatPointeuse, CodReg As String
                    Dim SexeListLogs, LibService As String
                    Dim CodSocPointeuse As String
                    NomPrnList = Nothing
                    SexeListLogs = Nothing
                    MatPointeuse = Nothing
                    LibService = Nothing
                    CodSocPointeuse = Nothing
                    CodReg = Nothing
                    If My.Settings.plat_form = 0 Then
                        ClassCon.mycommand.Connection = ClassCon.sqlcon
                        ClassCon.mycommand.Parameters.Clear()
                        If My.Settings.multi_cmp_mode = False Then
                            ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            ClassCon.mycommand.Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items.Item(3).SubItems(7).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("enroll_id", DevDwEnrollNumber4.ToString)
                        Else
                            ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            ClassCon.mycommand.Parameters.AddWithValue("enroll_id", DevDwEnrollNumber4.ToString)
                        End If

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        Do While ClassCon.SQLread.Read
                            NomPrnList = ClassCon.SQLread.Item(0).ToString
                            SexeListLogs = ClassCon.SQLread.Item(1).ToString
                            MatPointeuse = ClassCon.SQLread.Item(2).ToString
                            LibService = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                CodSocPointeuse = ClassCon.SQLread.Item(4).ToString
                            End If
                        Loop
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then

                        If My.Settings.corresp_mat_pers = False Then 'Correspendance matricule carte et pers=FALSE
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.Parameters.Clear()
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                            ClassCon.ORAcommand.Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items.Item(3).SubItems(7).Text)
                            ClassCon.ORAcommand.Parameters.AddWithValue("MAT_PERS", DevDwEnrollNumber4.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                NomPrnList = ClassCon.SQLReadORA.Item(0).ToString
                                SexeListLogs = ClassCon.SQLReadORA.Item(1).ToString
                                LibService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            'Correspendance matricule carte et pers=TRUE
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.Parameters.Clear()
                            If My.Settings.disabled_pers = False Then
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1"
                            Else
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1" & " and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ClassCon.ORAcommand.Parameters.AddWithValue("NUM_CARTE", DevDwEnrollNumber4.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                CodSocPointeuse = ClassCon.SQLReadORA.Item(0).ToString
                                MatPointeuse = ClassCon.SQLReadORA.Item(1).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & CodSocPointeuse & "' and MAT_PERS ='" & MatPointeuse & "'"
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                NomPrnList = ClassCon.SQLReadORA.Item(0).ToString
                                SexeListLogs = ClassCon.SQLReadORA.Item(1).ToString
                                LibService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        'dwEnrollNumber1 represente Le numéro de la carte
                        ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                        ClassCon.ORAcommand.Parameters.Clear()
                        ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:N_CARTE"
                        ClassCon.ORAcommand.Parameters.AddWithValue("N_CARTE", Decimal.Parse(DevDwEnrollNumber4, System.Globalization.CultureInfo.InvariantCulture))
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        Do While ClassCon.SQLReadORA.Read
                            CodSocPointeuse = ClassCon.SQLReadORA.Item(0).ToString
                            MatPointeuse = ClassCon.SQLReadORA.Item(1).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                        ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                        ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & CodSocPointeuse & "' and MAT_PERS ='" & MatPointeuse & "'"
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        Do While ClassCon.SQLReadORA.Read
                            NomPrnList = ClassCon.SQLReadORA.Item(0).ToString
                            CodReg = ClassCon.SQLReadORA.Item(1).ToString
                            SexeListLogs = ClassCon.SQLReadORA.Item(2).ToString
                            LibService = ClassCon.SQLReadORA.Item(3).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()
                    End If

                    Dim lvi1 As System.Windows.Forms.ListViewItem.ListViewSubItemCollection

                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items.Item(3).SubItems(7).Text)
                            Else
                                .Items.Add(CodSocPointeuse)
                            End If
                        Else
                            .Items.Add(CodSocPointeuse)
                        End If
                        lvi1 = .Items(.Items.Count - 1).SubItems

                        If My.Settings.plat_form = 0 Then
                            lvi1.Add(MatPointeuse)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                lvi1.Add(DevDwEnrollNumber4.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                lvi1.Add(MatPointeuse)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            lvi1.Add(MatPointeuse)
                        End If

                        lvi1.Add(DevDwEnrollNumber4.ToString)
                        lvi1.Add(NomPrnList)
                        CountRead += 1
                        LblReadCount.Text = CountRead & " ligne(s)"
                        LblWriteCount.Text = "0/" & CountRead & " ligne(s)"
                        lvi1.Add(LibService)
                        lvi1.Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                        lvi1.Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                        lvi1.Add(ListDevicesConnection.Items.Item(3).SubItems(2).Text)
                        lvi1.Add(If(CodReg, ""))

                        If SexeListLogs = "Homme" Or SexeListLogs = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf SexeListLogs = "Femme" Or SexeListLogs = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                        lvi1 = Nothing
                    End With
                End While

                If lvLogs.Items.Count <> 0 Then
                    For Each myListViewItem As ListViewItem In lvLogs.Items
                        If myListViewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text Then
                            myListViewItem.UseItemStyleForSubItems = False
                            myListViewItem.SubItems(7).BackColor = Drawing.Color.FromArgb(ListDevicesConnection.Items.Item(3).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items.Item(3).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items.Item(3).SubItems(6).Text.Substring(6, 3))
                        End If
                        If myListViewItem.SubItems(3).Text <> vbNullString Then
                            myListViewItem.SubItems(3).Font = New Font("Tahoma", 8.0!, Drawing.FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each myListViewItem As ListViewItem In lvLogs.Items
                    myListViewItem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                'Liste des Logs Bis..., Modification des back colors des lignes
                If lvLogs.Items.Count <> 0 Then
                    For Each myListViewItem As ListViewItem In lvLogs.Items
                        myListViewItem.UseItemStyleForSubItems = False
                        myListViewItem.SubItems.Item(0).BackColor = Drawing.Color.Gainsboro
                        myListViewItem.SubItems.Item(2).BackColor = Drawing.Color.Gainsboro
                        myListViewItem.SubItems.Item(4).BackColor = Drawing.Color.Gainsboro
                        myListViewItem.SubItems.Item(6).BackColor = Drawing.Color.Gainsboro
                    Next
                End If
                Pic1A.Image = My.Resources.ok24 : Pic1Loading.Image = Nothing : Pic2Loading.Image = My.Resources.arrowright24 : Pic2B.Image = My.Resources.waitgif24

                For Each myListViewItem As ListViewItem In lvLogs.Items
                    If myListViewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim myDate As Date = myListViewItem.SubItems(5).Text
                                Dim CodeJour As Integer = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")

                                ClassCon.mycommand.Connection = ClassCon.sqlcon
                                ClassCon.mycommand.Parameters.Clear()
                                ClassCon.mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,'" & CodeJour & "','A')"
                                ClassCon.mycommand.Parameters.AddWithValue("cod_soc", myListViewItem.SubItems(0).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("enroll_id", myListViewItem.SubItems(2).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("jour", myListViewItem.SubItems(5).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("heure", myListViewItem.SubItems(6).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("num_point", myListViewItem.SubItems(7).Text)
                                ClassCon.mycommand.ExecuteNonQuery()

                            ElseIf My.Settings.plat_form = 1 Then

                                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                                ClassCon.ORAcommand.Parameters.Clear()
                                ClassCon.ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                                ClassCon.ORAcommand.Parameters.AddWithValue("COD_SOC", myListViewItem.SubItems(0).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("NUM_CARTE", myListViewItem.SubItems(2).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("JOUR", myListViewItem.SubItems(5).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("HEURE", myListViewItem.SubItems(6).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("NUM_POINT", myListViewItem.SubItems(7).Text)
                                ClassCon.ORAcommand.ExecuteNonQuery()

                            ElseIf My.Settings.plat_form = 2 Then

                                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                                ClassCon.ORAcommand.Parameters.Clear()
                                ClassCon.ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:COD_SOC,:MAT_PERS,:H_POINT,:MIN_POINT,:DAYS,:MONTHS,:YEARS,:N_CARTE,:NUM_POINTEUSE,'',:COD_REG,'I','','M')"
                                ClassCon.ORAcommand.Parameters.AddWithValue("COD_SOC", myListViewItem.SubItems(0).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("MAT_PERS", myListViewItem.SubItems(1).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("H_POINT", myListViewItem.SubItems(6).Text.Substring(0, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("MIN_POINT", myListViewItem.SubItems(6).Text.Substring(3, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("DAYS", myListViewItem.SubItems(5).Text.Substring(0, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("MONTHS", myListViewItem.SubItems(5).Text.Substring(3, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("YEARS", myListViewItem.SubItems(5).Text.Substring(8, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("N_CARTE", myListViewItem.SubItems(2).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("NUM_POINTEUSE", myListViewItem.SubItems(7).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("COD_REG", myListViewItem.SubItems(8).Text)
                                ClassCon.ORAcommand.ExecuteNonQuery()

                            End If
                            myListViewItem.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim FilWrit2 As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                FilWrit2.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                FilWrit2.Close()
                            End If
                            myListViewItem.SubItems(8).BackColor = Color.Salmon
                        Finally
                            ClearCommandParameters()
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24

            Else
                axCZKEM4.GetLastError(DevLastError)
                If DevLastError <> 0 Then
                    If GetMessageBox = True Then : MsgBox("La lecture des données est échouée,Code d'erreur = " & DevLastError, MsgBoxStyle.Exclamation, My.Application.Info.Title) : End If
                Else
                    If GetMessageBox = True Then : MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : End If
                End If
                ToolStrip2.Enabled = True : PnlLoading.Hide()
            End If
            Finally
                ClassCon.CloseReaders()
                axCZKEM4.EnableDevice(iMachineNumber4, 1)
            End Try
        Else
            Dim myItemABas As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                For Each myListViewItem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If myListViewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text Then
                        myListViewItem.Remove()
                    End If
                Next
            End If
            axCZKEM4.EnableDevice(iMachineNumber4, False)
            Try

            If sReadLogData Then

                While axCZKEM4.GetGeneralLogData(iMachineNumber4, dwTMachineNumber, dwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute)
                    Dim NomPrnList, MatPointeuse, CodReg As String
                    Dim SexeListLogs, LibService As String
                    Dim CodSocPointeuse As String
                    NomPrnList = Nothing
                    SexeListLogs = Nothing
                    MatPointeuse = Nothing
                    LibService = Nothing
                    CodSocPointeuse = Nothing
                    CodReg = Nothing
                    If My.Settings.plat_form = 0 Then
                        ClassCon.mycommand.Connection = ClassCon.sqlcon
                        If My.Settings.multi_cmp_mode = False Then
                            ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & ListDevicesConnection.Items.Item(3).SubItems(7).Text & "' and enroll_id ='" & dwEnrollNumber.ToString & "'"
                        Else
                            ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & dwEnrollNumber.ToString & "'"
                        End If
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        Do While ClassCon.SQLread.Read
                            NomPrnList = ClassCon.SQLread.Item(0).ToString
                            SexeListLogs = ClassCon.SQLread.Item(1).ToString
                            MatPointeuse = ClassCon.SQLread.Item(2).ToString
                            LibService = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                CodSocPointeuse = ClassCon.SQLread.Item(4).ToString
                            End If
                        Loop
                        ClassCon.SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then

                        If My.Settings.corresp_mat_pers = False Then 'Correspendance matricule carte et pers=FALSE
                            'dwEnrollNumber1 represente Le numéro de matricule
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & ListDevicesConnection.Items.Item(3).SubItems(7).Text & "' and MAT_PERS ='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "'"
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                NomPrnList = ClassCon.SQLReadORA.Item(0).ToString
                                SexeListLogs = ClassCon.SQLReadORA.Item(1).ToString
                                LibService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        Else
                            'Correspendance matricule carte et pers=TRUE
                            'dwEnrollNumber1 represente Le numéro de la carte
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            If My.Settings.disabled_pers = False Then
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                            Else
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1" & " and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                CodSocPointeuse = ClassCon.SQLReadORA.Item(0).ToString
                                MatPointeuse = ClassCon.SQLReadORA.Item(1).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & CodSocPointeuse & "' and MAT_PERS ='" & MatPointeuse & "'"
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            Do While ClassCon.SQLReadORA.Read
                                NomPrnList = ClassCon.SQLReadORA.Item(0).ToString
                                SexeListLogs = ClassCon.SQLReadORA.Item(1).ToString
                                LibService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        'dwEnrollNumber1 represente Le numéro de la carte
                        ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                        ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        Do While ClassCon.SQLReadORA.Read
                            CodSocPointeuse = ClassCon.SQLReadORA.Item(0).ToString
                            MatPointeuse = ClassCon.SQLReadORA.Item(1).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                        ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & CodSocPointeuse & "' and MAT_PERS ='" & MatPointeuse & "'"
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        Do While ClassCon.SQLReadORA.Read
                            NomPrnList = ClassCon.SQLReadORA.Item(0).ToString
                            CodReg = ClassCon.SQLReadORA.Item(1).ToString
                            SexeListLogs = ClassCon.SQLReadORA.Item(2).ToString
                            LibService = ClassCon.SQLReadORA.Item(3).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()
                    End If

                    Dim lvi4 As System.Windows.Forms.ListViewItem.ListViewSubItemCollection

                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items.Item(3).SubItems(7).Text)
                            Else
                                .Items.Add(CodSocPointeuse)
                            End If
                        Else
                            .Items.Add(CodSocPointeuse)
                        End If
                        lvi4 = .Items(.Items.Count - 1).SubItems

                        If My.Settings.plat_form = 0 Then
                            lvi4.Add(MatPointeuse)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                lvi4.Add(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                lvi4.Add(MatPointeuse)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            lvi4.Add(MatPointeuse)
                        End If

                        lvi4.Add(dwEnrollNumber.ToString)
                        lvi4.Add(NomPrnList)
                        CountRead += 1
                        LblReadCount.Text = CountRead & " ligne(s)"
                        LblWriteCount.Text = "0/" & CountRead & " ligne(s)"
                        lvi4.Add(LibService)
                        lvi4.Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                        lvi4.Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                        lvi4.Add(ListDevicesConnection.Items.Item(3).SubItems(2).Text)
                        lvi4.Add(If(CodReg, ""))

                        If SexeListLogs = "Homme" Or SexeListLogs = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf SexeListLogs = "Femme" Or SexeListLogs = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                        lvi4 = Nothing
                    End With

                End While
                If lvLogs.Items.Count <> 0 Then
                    For Each myListViewItem As ListViewItem In lvLogs.Items
                        If myListViewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text Then
                            myListViewItem.UseItemStyleForSubItems = False
                            myListViewItem.SubItems(7).BackColor = Drawing.Color.FromArgb(ListDevicesConnection.Items.Item(3).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items.Item(3).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items.Item(3).SubItems(6).Text.Substring(6, 3))
                        End If
                        If myListViewItem.SubItems(3).Text <> vbNullString Then
                            myListViewItem.SubItems(3).Font = New Font("Tahoma", 8.0!, Drawing.FontStyle.Bold)
                        End If
                    Next
                End If
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each myListViewItem As ListViewItem In lvLogs.Items
                    myListViewItem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                'Liste des Logs Bis..., Modification des back colors des lignes
                If lvLogs.Items.Count <> 0 Then
                    For Each myListViewItem As ListViewItem In lvLogs.Items
                        myListViewItem.UseItemStyleForSubItems = False
                        myListViewItem.SubItems.Item(0).BackColor = Drawing.Color.Gainsboro
                        myListViewItem.SubItems.Item(2).BackColor = Drawing.Color.Gainsboro
                        myListViewItem.SubItems.Item(4).BackColor = Drawing.Color.Gainsboro
                        myListViewItem.SubItems.Item(6).BackColor = Drawing.Color.Gainsboro
                    Next
                End If
                Pic1A.Image = My.Resources.ok24 : Pic1Loading.Image = Nothing : Pic2Loading.Image = My.Resources.arrowright24 : Pic2B.Image = My.Resources.waitgif24

                For Each myListViewItem As ListViewItem In lvLogs.Items
                    If myListViewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim myDate As Date = myListViewItem.SubItems(5).Text
                                Dim CodeJour As Integer = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")

                                ClassCon.mycommand.Connection = ClassCon.sqlcon
                                ClassCon.mycommand.Parameters.Clear()
                                ClassCon.mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,'" & CodeJour & "','A')"
                                ClassCon.mycommand.Parameters.AddWithValue("cod_soc", myListViewItem.SubItems(0).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("enroll_id", myListViewItem.SubItems(2).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("jour", myListViewItem.SubItems(5).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("heure", myListViewItem.SubItems(6).Text)
                                ClassCon.mycommand.Parameters.AddWithValue("num_point", myListViewItem.SubItems(7).Text)
                                ClassCon.mycommand.ExecuteNonQuery()

                            ElseIf My.Settings.plat_form = 1 Then

                                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                                ClassCon.ORAcommand.Parameters.Clear()
                                ClassCon.ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                                ClassCon.ORAcommand.Parameters.AddWithValue("COD_SOC", myListViewItem.SubItems(0).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("NUM_CARTE", myListViewItem.SubItems(2).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("JOUR", myListViewItem.SubItems(5).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("HEURE", myListViewItem.SubItems(6).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("NUM_POINT", myListViewItem.SubItems(7).Text)
                                ClassCon.ORAcommand.ExecuteNonQuery()

                            ElseIf My.Settings.plat_form = 2 Then

                                ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                                ClassCon.ORAcommand.Parameters.Clear()
                                ClassCon.ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:COD_SOC,:MAT_PERS,:H_POINT,:MIN_POINT,:DAYS,:MONTHS,:YEARS,:N_CARTE,:NUM_POINTEUSE,'',:COD_REG,'I','','M')"
                                ClassCon.ORAcommand.Parameters.AddWithValue("COD_SOC", myListViewItem.SubItems(0).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("MAT_PERS", myListViewItem.SubItems(1).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("H_POINT", myListViewItem.SubItems(6).Text.Substring(0, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("MIN_POINT", myListViewItem.SubItems(6).Text.Substring(3, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("DAYS", myListViewItem.SubItems(5).Text.Substring(0, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("MONTHS", myListViewItem.SubItems(5).Text.Substring(3, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("YEARS", myListViewItem.SubItems(5).Text.Substring(8, 2))
                                ClassCon.ORAcommand.Parameters.AddWithValue("N_CARTE", myListViewItem.SubItems(2).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("NUM_POINTEUSE", myListViewItem.SubItems(7).Text)
                                ClassCon.ORAcommand.Parameters.AddWithValue("COD_REG", myListViewItem.SubItems(8).Text)
                                ClassCon.ORAcommand.ExecuteNonQuery()

                            End If
                            myListViewItem.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim FilWrit2 As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                FilWrit2.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                FilWrit2.Close()
                            End If
                            myListViewItem.SubItems(8).BackColor = Color.Salmon
                        Finally
                            ClearCommandParameters()
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24

            Else
                axCZKEM4.GetLastError(DevLastError)
                If DevLastError <> 0 Then
                    If GetMessageBox = True Then : MsgBox("La lecture des données est échouée,Code d'erreur = " & DevLastError, MsgBoxStyle.Exclamation, My.Application.Info.Title) : End If
                Else
                    If GetMessageBox = True Then : MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : End If
                End If
                ToolStrip2.Enabled = True : PnlLoading.Hide()
            End If
            Finally
                ClassCon.CloseReaders()
                axCZKEM4.EnableDevice(iMachineNumber4, 1)
            End Try
        End If
    End Sub

    Private Sub ClearCommandParameters()
        If My.Settings.plat_form = 0 Then
            ClassCon.mycommand.Parameters.Clear()
        Else
            ClassCon.ORAcommand.Parameters.Clear()
        End If
    End Sub

End Class
