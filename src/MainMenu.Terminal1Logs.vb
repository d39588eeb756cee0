' Handlers for the main form that drive an attendance terminal through the axCZKEM1 control:
' downloading its attendance log, showing its record count, clearing the log, and opening a
' personnel dialog. A download first reads the device buffer, either all records or a date range.
' Each record is then matched to a person in an Access or Oracle database, chosen by
' My.Settings.plat_form. The record is added as a row to lvLogs, styled, and inserted into the
' attendance table, and the last cell is coloured with the outcome. The current device is the
' first row of ListDevicesConnection, and its subitem 2 is the value stored in lvLogs column 7.
Imports System.Drawing
Imports System.Drawing.Color
Imports zkemkeeper
Imports CloudToolkit.DBControl
Imports System.Net.Sockets
Imports System
Imports Microsoft.Reporting.WinForms
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Display/"
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal; for example O'Neil
    ''' becomes O''Neil. Nothing is returned unchanged, and string concatenation then treats it as
    ''' empty.
    ''' </summary>
    Private Shared Function QuoteSql(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Both branches check the connection and run the chosen buffer read first. When
    ''' loading_enroll_read is Nothing, the rest is handed to BackgroundWorker1. Otherwise lookup,
    ''' listing and insertion all run here on the UI thread.
    ''' </summary>
    Private Sub LinkGeneralLogData_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            If bIsConnected = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If
            ' The sender must be a ToolStripMenuItem, or DirectCast throws. If its name matches
            ' neither item, sReadLogData keeps whatever value it held before.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM1.ReadGeneralLogData(iMachineNumber)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then 'Tous les pointages par période (Date)
                ' blCheck is reset so that the read only goes ahead if it became True while the
                ' date dialog was open.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' The range runs from 00:00:00 on the first chosen day to 23:59:59 on the second,
                ' so both days are fully included. Month and day are zero-padded, so month 3
                ' becomes "03".
                sReadLogData = axCZKEM1.ReadTimeGLogData(iMachineNumber, CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ' Product_Activation sets ClassCon.BlCheck, and a True value stops the handler before
            ' any display or database work.
            ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If

            ' Resets the progress panel icons and counters before the worker starts. ToolStrip2
            ' stays disabled while the panel is shown.
            Me.Pic1Loading.Image = My.Resources.arrowright24
            Me.Pic2Loading.Image = Nothing
            Me.Pic1A.Image = My.Resources.waitgif24
            Me.Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            Me.BackgroundWorker1.RunWorkerAsync(0)

            Me.ToolStrip2.Enabled = 0
            Me.PnlLoading.Show()
        Else
            Me.Refresh()
            If bIsConnected = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM1.ReadGeneralLogData(iMachineNumber)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM1.ReadTimeGLogData(iMachineNumber, CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If

            ' Output variables that SSR_GetGeneralLogData fills for each record it returns.
            Dim idwErrorCode As Integer
            Dim dwEnrollNumber As String = ""
            Dim dwVerifyMode As Integer
            Dim dwInOutMode As Integer
            Dim dwYear As Integer
            Dim dwMonth As Integer
            Dim dwDay As Integer
            Dim dwHour As Integer
            Dim dwMinute As Integer
            Dim dwTime_second As Integer
            Dim dwWorkCode As Integer
            Me.Cursor = Cursors.WaitCursor
            ' Removes this device's earlier rows so a re-read does not list them twice. ToArray
            ' takes a snapshot first, because removing items from the live collection while
            ' enumerating it would throw.
            If lvLogs.Items.Count <> 0 Then
                For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item.SubItems(7).Text = ListDevicesConnection.Items.Item(0).SubItems(2).Text Then
                        item.Remove()
                    End If
                Next
            End If

            Dim GLTime As Date
            ' The terminal is disabled during the download. The Finally block re-enables it and
            ' restores the cursor even when a step throws.
            axCZKEM1.EnableDevice(iMachineNumber, False)
            Try
            ' sReadLogData holds the result of the buffer read. False leads to the error branch at
            ' the end.
            If sReadLogData Then
                ' Each call yields the next buffered record until it returns False.
                While axCZKEM1.SSR_GetGeneralLogData(iMachineNumber, dwEnrollNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwTime_second, dwWorkCode)
                    ' These values are reset for every record, so an enroll id with no database
                    ' match gets empty name, gender and department cells.
                    Dim sCardNumber As String = Nothing
                    Dim sName As String = Nothing
                    Dim sGender As String = Nothing
                    Dim sDepartement As String = Nothing
                    Dim sCodeSoc As String = Nothing
                    If My.Settings.plat_form = 0 Then 'Access
                        ClassCon.mycommand.Connection = ClassCon.sqlcon

                        ' In single-company mode the lookup is filtered by the device's company
                        ' code (device row subitem 7). In multi-company mode it matches on
                        ' enroll_id alone and also reads COD_SOC. If several rows match, the loop
                        ' keeps the last one.
                        If My.Settings.multi_cmp_mode = False Then ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & QuoteSql(ListDevicesConnection.Items.Item(0).SubItems(7).Text) & "' and enroll_id ='" & QuoteSql(dwEnrollNumber.ToString) & "'" Else ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & QuoteSql(dwEnrollNumber.ToString) & "'"
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        While ClassCon.SQLread.Read = True

                            sName = ClassCon.SQLread.Item(0).ToString
                            sGender = ClassCon.SQLread.Item(1).ToString
                            sCardNumber = ClassCon.SQLread.Item(2).ToString
                            sDepartement = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then sCodeSoc = ClassCon.SQLread.Item(4).ToString
                        End While
                        ClassCon.SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then 'Oracle
                        If My.Settings.corresp_mat_pers = False Then
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ' Without correspondence, the enroll number left-padded with zeros to
                            ' matricule_length is used as MAT_PERS; for example enroll 42 with
                            ' length 5 gives "00042".
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & QuoteSql(ListDevicesConnection.Items.Item(0).SubItems(7).Text) & "' and MAT_PERS ='" & QuoteSql(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "'"
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                sName = ClassCon.SQLReadORA.Item(0).ToString
                                sGender = ClassCon.SQLReadORA.Item(1).ToString
                                sDepartement = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                        Else
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ' With correspondence, the lookup has two steps: the padded number is
                            ' looked up as NUM_CARTE in point_personnel to get COD_SOC and
                            ' MAT_PERS, then PERSONNEL supplies the name. When disabled_pers is
                            ' True, only persons whose ACTIVE flag is 'O' are matched.
                            If My.Settings.disabled_pers = False Then 'Personnel (désactivés) dans la machine de pointage
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & QuoteSql(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "' And rownum=1"
                            Else
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & QuoteSql(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                sCodeSoc = ClassCon.SQLReadORA.Item(0).ToString
                                sCardNumber = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()

                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ' If the first step found no row, sCodeSoc and sCardNumber are still
                            ' Nothing, and this query compares against empty literals.
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & QuoteSql(sCodeSoc) & "' and MAT_PERS ='" & QuoteSql(sCardNumber) & "'"
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                sName = ClassCon.SQLReadORA.Item(0).ToString
                                sGender = ClassCon.SQLReadORA.Item(1).ToString
                                sDepartement = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    ' Row layout: 0 company, 1 matricule, 2 enroll id, 3 name, 4 department, 5
                    ' date, 6 time, 7 device id, 8 insert status. The styling and insert code
                    ' below read these cells by index.
                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            ' Column 0 is the company code. It comes from the device unless
                            ' correspondence (not on plat_form 0, which maps no cards) or
                            ' multi-company mode takes it from the lookup.
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then lvLogs.Items.Add(ListDevicesConnection.Items.Item(0).SubItems(7).Text) Else lvLogs.Items.Add(sCodeSoc)
                        Else
                            lvLogs.Items.Add(sCodeSoc)
                        End If

                        ' Subitems are appended in column order after the item text (column 0).
                        ' Changing the order shifts every index used later.
                        With .Items.Item(.Items.Count - 1).SubItems

                            If My.Settings.plat_form = 0 Then
                                .Add(sCardNumber)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then .Add(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) Else .Add(sCardNumber)
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(dwEnrollNumber.ToString)
                            .Add(sName)
                            .Add(sDepartement)
                            ' The date is written as dd/MM/yyyy, so day 7 of month 9 gives
                            ' "07/09/" followed by the year. The time is HH:mm without seconds.
                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items.Item(0).SubItems(2).Text)
                            .Add("")

                            ' Image 0 is used for "Homme" or "M", image 1 for "Femme" or "F", and
                            ' image 2 for anything else, including no match.
                            If sGender = "Homme" Or sGender = "M" Then
                                lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sGender = "Femme" Or sGender = "F" Then
                                lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                End While

                If lvLogs.Items.Count <> 0 Then
                    For Each item As ListViewItem In lvLogs.Items
                        If item.SubItems(7).Text = ListDevicesConnection.Items.Item(0).SubItems(2).Text Then
                            item.UseItemStyleForSubItems = False
                            ' Device row subitem 6 holds the colour as nine digits, three each for
                            ' red, green and blue; for example "255128000" gives 255, 128 and 0.
                            ' Each substring is converted to an Integer implicitly.
                            item.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items.Item(0).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items.Item(0).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items.Item(0).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' The name cell is bold only when the lookup found a name.
                        If item.SubItems(3).Text <> Nothing Then
                            item.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()
                ' Only the newest row keeps the sky-blue name cell. Every other row is set back
                ' to white.
                For Each item As ListViewItem In lvLogs.Items
                    item.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 are shaded grey on every row, whichever device it came
                ' from.
                If lvLogs.Items.Count <> 0 Then
                    For Each item As ListViewItem In lvLogs.Items
                        item.UseItemStyleForSubItems = False
                        item.SubItems(0).BackColor = Color.Gainsboro
                        item.SubItems(2).BackColor = Color.Gainsboro
                        item.SubItems(4).BackColor = Color.Gainsboro
                        item.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If


                ' Every listed row of this device is inserted. Rows kept from other devices are
                ' skipped.
                For Each chkDataEntry As ListViewItem In lvLogs.Items
                    If chkDataEntry.SubItems(7).Text <> ListDevicesConnection.Items.Item(0).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' The dd/MM/yyyy text from column 5 is parsed back with CDate, which
                            ' uses the current culture's date order.
                            GLTime = CDate(chkDataEntry.SubItems(5).Text)
                            ' cod_jour is the year followed by the day of the year, padded to
                            ' three digits; for example day 45 of 2024 gives "2024045", which is
                            ' stored as 2024045.
                            Dim vcod_jour As Integer = GLTime.Year & GLTime.DayOfYear.ToString.PadLeft(3, "0")

                            ClassCon.mycommand.Connection = ClassCon.sqlcon
                            ' mouchard is always written as 'A' for rows inserted by this path.
                            ClassCon.mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & QuoteSql(chkDataEntry.SubItems.Item(0).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(2).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(5).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(6).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(7).Text) & "','" & vcod_jour & "','" & "A" & "')"
                            ClassCon.mycommand.ExecuteNonQuery()

                        ElseIf My.Settings.plat_form = 1 Then

                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ' On Oracle, the column 2 enroll id is stored as NUM_CARTE, and REF
                            ' and IND are fixed at '0'.
                            ClassCon.ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values('" & QuoteSql(chkDataEntry.SubItems.Item(0).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(2).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(5).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(6).Text) & "','" & QuoteSql(chkDataEntry.SubItems.Item(7).Text) & "','0','0')"
                            ClassCon.ORAcommand.ExecuteNonQuery()

                        ElseIf My.Settings.plat_form = 2 Then
                        End If
                        ' The status cell turns green after a successful insert and salmon when it
                        ' throws. One failed row does not stop the rest.
                        chkDataEntry.SubItems.Item(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        chkDataEntry.SubItems.Item(8).BackColor = Color.Salmon
                    End Try
                Next
            Else
                Me.Cursor = Cursors.Default
                ' After a failed read, error code 0 is reported as an empty device buffer, and any
                ' other code as a read failure.
                axCZKEM1.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
            End If
            Finally
            axCZKEM1.EnableDevice(iMachineNumber, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Queries device status 6 while the terminal is disabled and reports that value as the number
    ''' of attendance records. This handler does not check GetMessageBox, so it always shows its
    ''' message.
    ''' </summary>
    Private Sub LinkRecordCount_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim idwErrorCode As Integer
        Dim iValue As Integer = 0
        axCZKEM1.EnableDevice(iMachineNumber, False)
        If axCZKEM1.GetDeviceStatus(iMachineNumber, 6, iValue) Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM1.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM1.EnableDevice(iMachineNumber, True)
    End Sub
    ''' <summary>
    ''' Before anything is deleted, the FrmConnection dialog must leave Checker True and the user
    ''' must then answer Yes. On Yes, the device's rows are removed from lvLogs and the real-time
    ''' display is cleared even if the device clear then fails.
    ''' </summary>
    Private Sub LinkClearGLog_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub

        Dim idwErrorCode As Integer
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            If lvLogs.Items.Count <> 0 Then
                ' Iterates over a snapshot so rows can be removed during the loop.
                For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item.SubItems(7).Text = ListDevicesConnection.Items.Item(0).SubItems(2).Text Then
                        item.Remove()
                    End If
                Next
            End If

            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing

            axCZKEM1.EnableDevice(iMachineNumber, False)
            If axCZKEM1.ClearGLog(iMachineNumber) Then
                ' RefreshData runs only after ClearGLog succeeds.
                axCZKEM1.RefreshData(iMachineNumber)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                ' Write_Mch records the "SUPP PNT" action against the device id from
                ' ListDevicesConnection subitem 2.
                Write_Mch("SUPP PNT", ListDevicesConnection.Items.Item(0).SubItems(2).Text)
            Else
                axCZKEM1.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM1.EnableDevice(iMachineNumber, True)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens FrmPersInfos modally once a device is connected. CheckDevice is set to "1" just before
    ''' the dialog opens.
    ''' </summary>
    Private Sub LinkPersInfos_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "1"
        FrmPersInfos.ShowDialog()
    End Sub
#End Region


End Class
