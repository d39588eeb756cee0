Imports System.IO
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports System.ComponentModel
Imports System.Security.Permissions
Imports StaffManager.ClassCon
Imports System.Math
Imports Microsoft.Office.Interop
Imports CloudToolkitN6

Partial Public Class MainMenu
    Inherits Form

    Private Sub BackgroundWorker19_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker19.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker19_DoWork), sender, e) : Exit Sub
        Dim backGrounder As New System.ComponentModel.BackgroundWorker
        BackgroundProcessLogicMethod(backGrounder)

        Dim idwErrorCode As Integer
        Dim dwWorkCode As Integer = 0
        Dim CountWrite As Integer

        Dim CountRead As Integer = 0

        If ListDevicesConnection.Items(18).SubItems(3).Text = "TFT" Or ListDevicesConnection.Items(18).SubItems(3).Text = "IFace" Then

            Dim TMachineNumber, dwYear, dwMonth, dwDay, dwHour, dwMinute As Integer
            Dim sEnrollNumber As String = ""
            Dim dwVerifyMode, dwInOutMode, dwSecond As Integer

            Dim TItem As New ListViewItem("Items", 0)

            If lvLogs.Items.Count <> 0 Then
                For Each litem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If litem.SubItems.Item(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                        litem.Remove()
                    End If
                Next
            End If
            axCZKEM19.EnableDevice(iMachineNumber19, False)
            Try
            If sReadLogData Then
                While axCZKEM19.SSR_GetGeneralLogData(iMachineNumber19, sEnrollNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond, dwWorkCode)

                    Dim P_NOM As String = Nothing, P_PRN As String = Nothing, COD_SEXE As String = Nothing
                    Dim MAT_PERS As String = Nothing, TITRE As String = Nothing
                    Dim COD_REG As String = Nothing
                    Dim COD_SOC As String = Nothing

                    If My.Settings.plat_form = 0 Then
                        '' ACCESS

                        mycommand.Connection = sqlcon

                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & ListDevicesConnection.Items(18).SubItems(7).Text & "' and enroll_id ='" & sEnrollNumber.ToString & "'"
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & sEnrollNumber.ToString & "'"
                        End If

                        SQLread = mycommand.ExecuteReader

                        While SQLread.Read
                            P_NOM = SQLread.Item(0).ToString
                            COD_SEXE = SQLread.Item(1).ToString
                            MAT_PERS = SQLread.Item(2).ToString
                            TITRE = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then COD_SOC = SQLread.Item(4).ToString
                        End While

                        SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then
                        '' Oracle
                        If My.Settings.corresp_mat_pers = False Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & ListDevicesConnection.Items(18).SubItems(7).Text & "' and MAT_PERS ='" & sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "'"
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                P_NOM = SQLReadORA.Item(0).ToString
                                COD_SEXE = SQLReadORA.Item(1).ToString
                                TITRE = SQLReadORA.Item(2).ToString
                            End While
                            SQLReadORA.Close()
                        Else
                            ORAcommand.Connection = sqlORA
                            If My.Settings.disabled_pers = False Then
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                            Else
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                COD_SOC = SQLReadORA.Item(0).ToString
                                MAT_PERS = SQLReadORA.Item(1).ToString
                            End While
                            SQLReadORA.Close()

                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & COD_SOC & "' and MAT_PERS ='" & MAT_PERS & "'"
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                P_NOM = SQLReadORA.Item(0).ToString
                                COD_SEXE = SQLReadORA.Item(1).ToString
                                TITRE = SQLReadORA.Item(2).ToString
                            End While
                            SQLReadORA.Close()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        '' Microsoft SQL Server
                        ORAcommand.Connection = sqlORA

                        ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=" & sEnrollNumber & ""

                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            COD_SOC = SQLReadORA.Item(0).ToString
                            MAT_PERS = SQLReadORA.Item(1).ToString
                        End While
                        SQLReadORA.Close()

                        ORAcommand.Connection = sqlORA
                        ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & COD_SOC & "' and MAT_PERS ='" & MAT_PERS & "'"
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            P_NOM = SQLReadORA.Item(0).ToString
                            COD_REG = SQLReadORA.Item(1).ToString
                            COD_SEXE = SQLReadORA.Item(2).ToString
                            TITRE = SQLReadORA.Item(3).ToString
                        End While
                        SQLReadORA.Close()
                    End If


                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(18).SubItems(7).Text)
                            Else
                                .Items.Add(COD_SOC)
                            End If
                        Else
                            .Items.Add(COD_SOC)
                        End If
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(MAT_PERS)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(MAT_PERS)
                                End If

                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(MAT_PERS)
                            End If
                            .Add(sEnrollNumber.ToString)
                            .Add(P_NOM)
                            CountRead += 1
                            LblReadCount.Text = CountRead & " ligne(s)"
                            LblWriteCount.Text = "0/" & CountRead & " ligne(s)"
                            .Add(TITRE)
                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(18).SubItems(2).Text)
                            .Add(If(COD_REG, ""))
                            If COD_SEXE = "Homme" Or COD_SEXE = "M" Then lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0 Else If COD_SEXE = "Femme" Or COD_SEXE = "F" Then lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1 Else lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End With
                    End With
                End While

                If lvLogs.Items.Count <> 0 Then
                    For Each litem As ListViewItem In lvLogs.Items
                        If litem.SubItems.Item(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                            With litem
                                .UseItemStyleForSubItems = False
                                .SubItems.Item(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(18).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(18).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(18).SubItems(6).Text.Substring(6, 3))
                            End With
                        End If
                        If litem.SubItems.Item(3).Text <> Nothing Then
                            litem.SubItems.Item(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each litem As ListViewItem In lvLogs.Items
                    litem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                If lvLogs.Items.Count <> 0 Then
                    For Each litem As ListViewItem In lvLogs.Items
                        With litem
                            .UseItemStyleForSubItems = False
                            .SubItems.Item(0).BackColor = Color.Gainsboro
                            .SubItems.Item(2).BackColor = Color.Gainsboro
                            .SubItems.Item(4).BackColor = Color.Gainsboro
                            .SubItems.Item(6).BackColor = Color.Gainsboro
                        End With
                    Next
                End If

                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                For Each lit As ListViewItem In lvLogs.Items
                    If lit.SubItems.Item(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim dts As Date = lit.SubItems.Item(5).Text
                                Dim CodeJour As Integer = dts.Year & dts.DayOfYear.ToString.PadLeft(3, "0")
                                mycommand.Connection = sqlcon
                                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & Replace(lit.SubItems.Item(0).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(2).Text, "'", "''") & "','" & lit.SubItems.Item(5).Text & "','" & lit.SubItems.Item(6).Text & "','" & Replace(lit.SubItems.Item(7).Text, "'", "''") & "','" & CodeJour & "','A')"
                                mycommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 1 Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values('" & Replace(lit.SubItems.Item(0).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(2).Text, "'", "''") & "','" & lit.SubItems.Item(5).Text & "','" & lit.SubItems.Item(6).Text & "','" & Replace(lit.SubItems.Item(7).Text, "'", "''") & "','0','0')"
                                ORAcommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 2 Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values('" & Replace(lit.SubItems.Item(0).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(1).Text, "'", "''") & "','" & lit.SubItems.Item(6).Text.Substring(0, 2) & "','" & lit.SubItems.Item(6).Text.Substring(3, 2) & "','" & lit.SubItems.Item(5).Text.Substring(0, 2) & "','" & lit.SubItems.Item(5).Text.Substring(3, 2) & "','" & lit.SubItems.Item(5).Text.Substring(8, 2) & "','" & Replace(lit.SubItems.Item(2).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(7).Text, "'", "''") & "','','" & Replace(lit.SubItems.Item(8).Text, "'", "''") & "','I','','M')"
                                ORAcommand.ExecuteNonQuery()
                            End If
                            lit.SubItems.Item(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim objWriter As New StreamWriter(ClassCon.myExportFile, True)
                                objWriter.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                objWriter.Close()
                            End If
                            lit.SubItems.Item(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                axCZKEM19.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ClassCon.CloseReaders()
                axCZKEM19.EnableDevice(iMachineNumber19, True)
            End Try
        Else
            Dim TMachineNumber, dwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute As Integer

            Dim TItem As New ListViewItem("Items", 0)

            If lvLogs.Items.Count <> 0 Then
                For Each litem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If litem.SubItems.Item(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                        litem.Remove()
                    End If
                Next
            End If

            axCZKEM19.EnableDevice(iMachineNumber19, False)
            Try
            If sReadLogData Then
                While axCZKEM19.GetGeneralLogData(iMachineNumber19, TMachineNumber, dwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute)
                    Dim P_NOM As String = Nothing, P_PRN As String = Nothing, COD_SEXE As String = Nothing
                    Dim MAT_PERS As String = Nothing, TITRE As String = Nothing
                    Dim COD_REG As String = Nothing
                    Dim COD_SOC As String = Nothing
                    If My.Settings.plat_form = 0 Then
                        '' ACCESS
                        mycommand.Connection = sqlcon

                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & ListDevicesConnection.Items(18).SubItems(7).Text & "' and enroll_id ='" & dwEnrollNumber.ToString & "'"
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & dwEnrollNumber.ToString & "'"
                        End If

                        SQLread = mycommand.ExecuteReader

                        While SQLread.Read
                            P_NOM = SQLread.Item(0).ToString
                            COD_SEXE = SQLread.Item(1).ToString
                            MAT_PERS = SQLread.Item(2).ToString
                            TITRE = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then COD_SOC = SQLread.Item(4).ToString
                        End While

                        SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then
                        '' Oracle
                        If My.Settings.corresp_mat_pers = False Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & ListDevicesConnection.Items(18).SubItems(7).Text & "' and MAT_PERS ='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "'"
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                P_NOM = SQLReadORA.Item(0).ToString
                                COD_SEXE = SQLReadORA.Item(1).ToString
                                TITRE = SQLReadORA.Item(2).ToString
                            End While
                            SQLReadORA.Close()
                        Else
                            ORAcommand.Connection = sqlORA
                            If My.Settings.disabled_pers = False Then
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                            Else
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                COD_SOC = SQLReadORA.Item(0).ToString
                                MAT_PERS = SQLReadORA.Item(1).ToString
                            End While
                            SQLReadORA.Close()

                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & COD_SOC & "' and MAT_PERS ='" & MAT_PERS & "'"
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                P_NOM = SQLReadORA.Item(0).ToString
                                COD_SEXE = SQLReadORA.Item(1).ToString
                                TITRE = SQLReadORA.Item(2).ToString
                            End While
                            SQLReadORA.Close()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        '' Microsoft SQL Server
                        ORAcommand.Connection = sqlORA


                        ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"

                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            COD_SOC = SQLReadORA.Item(0).ToString
                            MAT_PERS = SQLReadORA.Item(1).ToString
                        End While
                        SQLReadORA.Close()

                        ORAcommand.Connection = sqlORA
                        ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & COD_SOC & "' and MAT_PERS ='" & MAT_PERS & "'"
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            P_NOM = SQLReadORA.Item(0).ToString
                            COD_REG = SQLReadORA.Item(1).ToString
                            COD_SEXE = SQLReadORA.Item(2).ToString
                            TITRE = SQLReadORA.Item(3).ToString
                        End While
                        SQLReadORA.Close()
                    End If

                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(18).SubItems(7).Text)
                            Else
                                .Items.Add(COD_SOC)
                            End If
                        Else
                            .Items.Add(COD_SOC)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(MAT_PERS)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(MAT_PERS)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(MAT_PERS)
                            End If
                            .Add(dwEnrollNumber.ToString)
                            .Add(P_NOM)
                            CountRead += 1
                            LblReadCount.Text = CountRead & " ligne(s)"
                            LblWriteCount.Text = "0/" & CountRead & " ligne(s)"
                            .Add(TITRE)
                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(18).SubItems(2).Text)
                            .Add(If(COD_REG, ""))
                            If COD_SEXE = "Homme" Or COD_SEXE = "M" Then lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0 Else If COD_SEXE = "Femme" Or COD_SEXE = "F" Then lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1 Else lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End With
                    End With
                End While

                If lvLogs.Items.Count <> 0 Then
                    For Each litem As ListViewItem In lvLogs.Items
                        If litem.SubItems.Item(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                            With litem
                                .UseItemStyleForSubItems = False
                                .SubItems.Item(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(18).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(18).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(18).SubItems(6).Text.Substring(6, 3))
                            End With
                        End If
                        If litem.SubItems.Item(3).Text <> Nothing Then
                            litem.SubItems.Item(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each litem As ListViewItem In lvLogs.Items
                    litem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                If lvLogs.Items.Count <> 0 Then
                    For Each litem As ListViewItem In lvLogs.Items
                        With litem
                            .UseItemStyleForSubItems = False
                            .SubItems.Item(0).BackColor = Color.Gainsboro
                            .SubItems.Item(2).BackColor = Color.Gainsboro
                            .SubItems.Item(4).BackColor = Color.Gainsboro
                            .SubItems.Item(6).BackColor = Color.Gainsboro
                        End With
                    Next
                End If

                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                For Each lit As ListViewItem In lvLogs.Items
                    If lit.SubItems.Item(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & CountRead & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim dts As Date = lit.SubItems.Item(5).Text
                                Dim CodeJour As Integer = dts.Year & dts.DayOfYear.ToString.PadLeft(3, "0")
                                mycommand.Connection = sqlcon
                                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & Replace(lit.SubItems.Item(0).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(2).Text, "'", "''") & "','" & lit.SubItems.Item(5).Text & "','" & lit.SubItems.Item(6).Text & "','" & Replace(lit.SubItems.Item(7).Text, "'", "''") & "','" & CodeJour & "','A')"
                                mycommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 1 Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values('" & Replace(lit.SubItems.Item(0).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(2).Text, "'", "''") & "','" & lit.SubItems.Item(5).Text & "','" & lit.SubItems.Item(6).Text & "','" & Replace(lit.SubItems.Item(7).Text, "'", "''") & "','0','0')"
                                ORAcommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 2 Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values('" & Replace(lit.SubItems.Item(0).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(1).Text, "'", "''") & "','" & lit.SubItems.Item(6).Text.Substring(0, 2) & "','" & lit.SubItems.Item(6).Text.Substring(3, 2) & "','" & lit.SubItems.Item(5).Text.Substring(0, 2) & "','" & lit.SubItems.Item(5).Text.Substring(3, 2) & "','" & lit.SubItems.Item(5).Text.Substring(8, 2) & "','" & Replace(lit.SubItems.Item(2).Text, "'", "''") & "','" & Replace(lit.SubItems.Item(7).Text, "'", "''") & "','','" & Replace(lit.SubItems.Item(8).Text, "'", "''") & "','I','','M')"
                                ORAcommand.ExecuteNonQuery()
                            End If

                            lit.SubItems.Item(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim objWriter As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                objWriter.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                objWriter.Close()
                            End If
                            lit.SubItems.Item(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                axCZKEM19.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ClassCon.CloseReaders()
                axCZKEM19.EnableDevice(iMachineNumber19, True)
            End Try
        End If
    End Sub

End Class
