' Reads, counts and clears the attendance records of the device in row 12 of
' ListDevicesConnection, and opens the personnel dialog for it, all through axCZKEM13 and
' iMachineNumber13. Each handler checks bIsConnected13 first. The read path fills sReadLogData
' from the device, then walks the records one by one. For each record it looks up the person
' through the ClassCon command that My.Settings.plat_form selects, adds a row to lvLogs, colours
' the rows and inserts each row of this device into a table. Device calls are wrapped in
' EnableDevice(False) and EnableDevice(True), and dialog results come back through the shared
' flags blCheck and Checker.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Office.Interop

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches check the connection, start the read and run Product_Activation in the same
    ''' order. Only the processing after that differs.
    ''' </summary>
    Private Sub LinkGeneralLogData13_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With no loading_enroll_read setting, the records are processed by BackgroundWorker13.
        ' Otherwise they are processed here on the UI thread.
        If My.Settings.loading_enroll_read = vbNullString Then
            Refresh()
            If bIsConnected13 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If

            ' The sender's menu name picks the read: all records, or a date range chosen in
            ' FrmReadLogDataDate. If the name matches neither, sReadLogData keeps its earlier
            ' value.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM13.ReadGeneralLogData(iMachineNumber13)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the dialog opens, so it stays False unless
                ' FrmReadLogDataDate sets it. Cancelling the dialog therefore ends the handler.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Both bounds are built as yyyy-MM-dd text padded to two digits, for example month
                ' 3 gives "03". The start gets 00:00:00 and the end gets 23:59:59, so both chosen
                ' days are covered completely.
                sReadLogData = axCZKEM13.ReadTimeGLogData(iMachineNumber13, CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            Product_Activation()
            ' The device read above has already run at this point. A True ClassCon.BlCheck only
            ' stops the display and saving of the records.
            If ClassCon.BlCheck = True Then Exit Sub

            Pic1Loading.Image = My.Resources.arrowright24 : Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24 : Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"

            ' The worker is started with 0 as its argument. The toolbar is disabled and the
            ' loading panel is shown only after the worker has been queued.
            BackgroundWorker13.RunWorkerAsync(0)

            ToolStrip2.Enabled = False
            PnlLoading.Show()

        Else

            Refresh()

            If bIsConnected13 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If

            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM13.ReadGeneralLogData(iMachineNumber13)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                ' Same cancel rule as above: unless FrmReadLogDataDate set blCheck to True,
                ' nothing is read.
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM13.ReadTimeGLogData(iMachineNumber13, CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            Dim sdwEnrollNumber As String = ""
            Dim iVerifyMode As Integer
            Dim iInOutMode As Integer
            Dim iYear As Integer
            Dim iMonth As Integer
            Dim iDay As Integer
            Dim iHour As Integer
            Dim iMinute As Integer
            Dim iSecond As Integer
            Dim dwWorkCode As Integer
            Dim iErrorCode As Integer
            ' li is declared but never filled here. lvLogs columns are: 0 company, 1 matricule, 2
            ' enroll id, 3 name, 4 service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 device id (sub-item
            ' 2 of row 12) and 8 save status.
            Dim li As New ListViewItem("Items", 0)
            Dim matricule As String
            Dim NAME As String
            Dim sexe As String
            Dim SERVICE As String
            Dim MULTICMP_MCH_NAME As String
            Dim JOUR_CODE As Integer
            Dim itm As ListViewItem
            Me.Cursor = Cursors.WaitCursor

            If (lvLogs.Items.Count <> 0) Then
                ' Rows from an earlier read of this device are removed before reloading, while
                ' other devices' rows stay. The items are copied to an array first, so removing
                ' them does not disturb the enumeration.
                For Each lvlSelect As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If lvlSelect.SubItems.Item(7).Text = ListDevicesConnection.Items.Item(12).SubItems.Item(2).Text Then lvlSelect.Remove()
                Next
            End If

            ' The device stays disabled while records are pulled and saved. The Finally block
            ' enables it again even if an exception escapes.
            axCZKEM13.EnableDevice(iMachineNumber13, False)
            Try

            If sReadLogData Then
                ' Each call fills the ByRef variables with the next record and returns False when
                ' there are no more, which ends the loop.
                Do While axCZKEM13.SSR_GetGeneralLogData(iMachineNumber13, sdwEnrollNumber, iVerifyMode, iInOutMode, iYear, iMonth, iDay, iHour, iMinute, iSecond, dwWorkCode)
                    ' The lookup results are reset for each record, so a record with no matching
                    ' person gets empty cells instead of the previous person's data.
                    matricule = Nothing : sexe = Nothing : MULTICMP_MCH_NAME = Nothing
                    SERVICE = Nothing : NAME = Nothing
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            ' In single-company mode the lookup is filtered by the company code in
                            ' sub-item 7 of row 12. In multi-company mode only the enroll id is
                            ' used, and the company comes back as the fifth column.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items.Item(12).SubItems.Item(7).Text)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            End If
                            .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ' If several rows match, each one overwrites the variables, so the last
                        ' row read wins.
                        Do While ClassCon.SQLread.Read()
                            NAME = ClassCon.SQLread.Item(0).ToString
                            sexe = ClassCon.SQLread.Item(1).ToString
                            matricule = ClassCon.SQLread.Item(2).ToString
                            SERVICE = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then MULTICMP_MCH_NAME = ClassCon.SQLread.Item(4).ToString
                        Loop
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items.Item(12).SubItems.Item(7).Text)
                            ' The enroll id is left-padded with zeros to matricule_length, for
                            ' example "42" with length 6 becomes "000042". The same padded value
                            ' is shown in column 1.
                            .Parameters.AddWithValue("MAT_PERS", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        Do While ClassCon.SQLReadORA.Read()
                            NAME = ClassCon.SQLReadORA.Item(0).ToString
                            sexe = ClassCon.SQLReadORA.Item(1).ToString
                            SERVICE = ClassCon.SQLReadORA.Item(2).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If
                    With lvLogs
                        ' Column 0 holds the device row's company code, except in multi-company
                        ' mode on platform 0, where it holds the company returned by the lookup.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items.Item(12).SubItems.Item(7).Text)
                        Else
                            .Items.Add(MULTICMP_MCH_NAME)
                        End If
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(matricule)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If
                            .Add(sdwEnrollNumber.ToString)
                            .Add(NAME)
                            .Add(SERVICE)
                            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                            .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items.Item(12).SubItems.Item(2).Text)
                            .Add("")
                            ' The row's image index comes from the sex value: 0 for "Homme"/"M", 1
                            ' for "Femme"/"F", 2 for anything else, including no match.
                            If sexe = "Homme" Or sexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sexe = "Femme" Or sexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                Loop

                If (lvLogs.Items.Count <> 0) Then
                    For Each lvlSelect As ListViewItem In lvLogs.Items
                        If lvlSelect.SubItems.Item(7).Text = ListDevicesConnection.Items.Item(12).SubItems.Item(2).Text Then
                            lvlSelect.UseItemStyleForSubItems = False
                            ' Sub-item 6 of row 12 is read as a nine-digit RGB string, three
                            ' digits per channel. For example "255128000" gives FromArgb(255, 128,
                            ' 0). A shorter or non-numeric value throws here.
                            lvlSelect.SubItems.Item(7).BackColor = Color.FromArgb(CType(ListDevicesConnection.Items.Item(12).SubItems.Item(6).Text.Substring(0, 3), Integer), CType(ListDevicesConnection.Items.Item(12).SubItems.Item(6).Text.Substring(3, 3), Integer), CType(ListDevicesConnection.Items.Item(12).SubItems.Item(6).Text.Substring(6, 3), Integer))
                        End If
                        ' Names found by the lookup are set in bold. Rows with no match keep the
                        ' default font.
                        If Not lvlSelect.SubItems.Item(3).Text = vbNullString Then lvlSelect.SubItems.Item(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                ' The newest row is scrolled into view and its name cell is highlighted, and the
                ' other rows' highlight is reset to white.
                If (lvLogs.Items.Count <> 0) Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each lvlSelect As ListViewItem In lvLogs.Items
                    lvlSelect.SubItems.Item(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems.Item(3).BackColor = Color.SkyBlue
                End If

                ' UseItemStyleForSubItems must be False for the per-cell BackColor values to show.
                ' The even columns 0, 2, 4 and 6 get a grey background.
                If (lvLogs.Items.Count <> 0) Then
                    For Each lvlSelect As ListViewItem In lvLogs.Items
                        lvlSelect.UseItemStyleForSubItems = False
                        lvlSelect.SubItems.Item(0).BackColor = Color.Gainsboro
                        lvlSelect.SubItems.Item(2).BackColor = Color.Gainsboro
                        lvlSelect.SubItems.Item(4).BackColor = Color.Gainsboro
                        lvlSelect.SubItems.Item(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Only this device's rows are saved, and each insert has its own Try. One failed
                ' row is marked Salmon in column 8 while the others go on; a saved row turns
                ' DarkSeaGreen.
                For Each itm In lvLogs.Items
                    If itm.SubItems.Item(7).Text <> ListDevicesConnection.Items.Item(12).SubItems.Item(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            Dim TEMP_YEAR_DAY4 As Date
                            ' The dd/MM/yyyy text of column 5 is converted to Date by implicit
                            ' conversion, so the result depends on the current culture.
                            TEMP_YEAR_DAY4 = itm.SubItems.Item(5).Text
                            ' The day code is the year followed by the day of the year padded to
                            ' three digits. For example day 7 of 2024 gives "2024" & "007", which
                            ' is 2024007.
                            JOUR_CODE = (CStr(TEMP_YEAR_DAY4.Year) & TEMP_YEAR_DAY4.DayOfYear.ToString.PadLeft(3, "0"c))
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                ' Every row inserted by this path gets the fixed marker 'A' in
                                ' mouchard.
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@cod_soc", itm.SubItems.Item(0).Text)
                                .Parameters.AddWithValue("@enroll_id", itm.SubItems.Item(2).Text)
                                .Parameters.AddWithValue("@jour", itm.SubItems.Item(5).Text)
                                .Parameters.AddWithValue("@heure", itm.SubItems.Item(6).Text)
                                .Parameters.AddWithValue("@num_point", itm.SubItems.Item(7).Text)
                                .Parameters.AddWithValue("@cod_jour", CStr(JOUR_CODE))
                                .ExecuteNonQuery()
                            End With
                        ElseIf My.Settings.plat_form = 1 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' The Oracle insert uses named parameters and fixed '0' values for
                                ' REF and IND, and it has no day code.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("COD_SOC", itm.SubItems.Item(0).Text)
                                .Parameters.AddWithValue("NUM_CARTE", itm.SubItems.Item(2).Text)
                                .Parameters.AddWithValue("JOUR", itm.SubItems.Item(5).Text)
                                .Parameters.AddWithValue("HEURE", itm.SubItems.Item(6).Text)
                                .Parameters.AddWithValue("NUM_POINT", itm.SubItems.Item(7).Text)
                                .ExecuteNonQuery()
                            End With
                        ElseIf My.Settings.plat_form = 2 Then

                        End If
                        itm.SubItems.Item(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        itm.SubItems.Item(8).BackColor = Color.Salmon
                    End Try
                Next
                ' Parameters are cleared once after the loop, so the shared command holds no
                ' values from the last row.
                If My.Settings.plat_form = 0 Then
                    ClassCon.mycommand.Parameters.Clear()
                ElseIf My.Settings.plat_form = 1 Then
                    ClassCon.ORAcommand.Parameters.Clear()
                End If
            Else
                Me.Cursor = Cursors.Default
                ' A zero error code after a failed read means the device had no records, so a
                ' different message is shown.
                axCZKEM13.GetLastError(iErrorCode)
                If (iErrorCode <> 0) Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & iErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
            End If

            Finally
            ' The Finally block closes any readers still open on ClassCon, which matters when a
            ' lookup throws before its reader's Close.
            ClassCon.CloseReaders()
            axCZKEM13.EnableDevice(iMachineNumber13, True)
            Me.Cursor = Cursors.Default
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Shows the device's record count. Unlike the read handler, its error message is not governed
    ''' by GetMessageBox.
    ''' </summary>
    Private Sub LinkRecordCount13_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Refresh()
        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim dwRecordcount As Integer = 0
        Dim iErrorCode As Integer
        axCZKEM13.EnableDevice(iMachineNumber13, False)
        ' The device is disabled only for this status query. Status item 6 is passed, and the
        ' value written into dwRecordcount is shown as the number of records.
        If axCZKEM13.GetDeviceStatus(iMachineNumber13, 6, dwRecordcount) Then
            MsgBox("Le nombre de pointages dans la machine est " & dwRecordcount.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM13.GetLastError(iErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & iErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM13.EnableDevice(iMachineNumber13, True)

    End Sub
    ''' <summary>
    ''' Clears all records on the device after FrmConnection sets Checker and the user confirms.
    ''' </summary>
    Private Sub LinkClearGLog13_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Refresh()
        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' The dialog must leave the shared Checker flag True for the clearing to go ahead.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' This device's rows are removed from lvLogs and the real-time display is reset before
            ' ClearGLog runs, so they are gone from the screen even if the device call then fails.
            If (lvLogs.Items.Count <> 0) Then
                For Each lvlSelect As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If lvlSelect.SubItems.Item(7).Text = ListDevicesConnection.Items.Item(12).SubItems.Item(2).Text Then lvlSelect.Remove()
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide() : PicPers.Image = Nothing
            axCZKEM13.EnableDevice(iMachineNumber13, False)
            ' On success the device data is refreshed. The deletion is then recorded through
            ' Write_Mch with "SUPP PNT" and the device id from sub-item 2 of row 12.
            If axCZKEM13.ClearGLog(iMachineNumber13) = True Then
                axCZKEM13.RefreshData(iMachineNumber13)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items.Item(12).SubItems.Item(2).Text)
            Else
                Dim iErrorCode As Integer
                axCZKEM13.GetLastError(iErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & iErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM13.EnableDevice(iMachineNumber13, True)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens FrmPersInfos for this device. Unlike the other handlers, it does not call Refresh
    ''' first.
    ''' </summary>
    Private Sub LinkPersInfos13_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' The shared CheckDevice is set to "13" before the modal dialog opens, so the value is
        ' already in place when FrmPersInfos loads.
        CheckDevice = "13"
        FrmPersInfos.ShowDialog()
    End Sub

End Class
