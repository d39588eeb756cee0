' Handles the menu actions for the fourth time clock, which is driven through the zkemkeeper SDK
' control axCZKEM4. The actions read its punch log into lvLogs and the database, show its record
' count, clear its log and open the personnel dialog. Every action first checks bIsConnected4, and
' the ones that touch the device disable the terminal around the SDK calls. Row 3 of
' ListDevicesConnection describes the terminal: subitem 2 is written to lvLogs column 7 as the
' device name, subitem 6 holds its colour and subitem 7 its company code. My.Settings.plat_form
' selects the OleDb path (0), the Oracle path (1) or no database work (2).
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports zkemkeeper
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the punch log of terminal 4, either every record or a date range from
    ''' FrmReadLogDataDate, depending on the name of the menu item that raised the event. Depending
    ''' on loading_enroll_read, the records are either handed to BackgroundWorker4 or read, looked
    ''' up, listed and inserted here on the UI thread.
    ''' </summary>
    Private Sub LinkGeneralLogData4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The background path runs when the setting equals its type's default value and ends at
        ' the Exit Sub below, so everything after this If is the synchronous path.
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            If bIsConnected4 = False Then
                ' Messages in this method appear only when GetMessageBox is set; the other actions
                ' always show theirs.
                If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                Exit Sub
            End If

            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM4.ReadGeneralLogData(iMachineNumber4)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the dialog so that a True left over from an earlier run
                ' cannot let the read go ahead; only a dialog run that sets it continues.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' The range covers whole days: the start date is sent as year-MM-dd 00:00:00 and
                ' the end date as year-MM-dd 23:59:59, with month and day zero-padded, so month 3
                ' day 7 becomes -03-07.
                sReadLogData = axCZKEM4.ReadTimeGLogData(iMachineNumber4, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            ' Work stops here when ClassCon.BlCheck is set after Product_Activation, before the UI
            ' switches to loading mode.
            Product_Activation()
            If ClassCon.BlCheck Then Exit Sub
            ' Loading indicators and counters are reset before the worker starts, and the toolbar
            ' is disabled so no other action can start while it runs.
            Pic1Loading.Image = My.Resources.arrowright24 : Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24 : Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)" : LblWriteCount.Text = "0/0 ligne(s)"
            ' The device read above has already run on the UI thread; the worker is started with 0
            ' as its argument.
            BackgroundWorker4.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
            Exit Sub
        End If

        Me.Refresh()
        If bIsConnected4 = False Then
            If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If


        If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
            sReadLogData = axCZKEM4.ReadGeneralLogData(iMachineNumber4)
        ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
            blCheck = False
            FrmReadLogDataDate.ShowDialog()
            If blCheck = False Then Exit Sub
            sReadLogData = axCZKEM4.ReadTimeGLogData(iMachineNumber4, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
        End If
        Product_Activation()
        If ClassCon.BlCheck Then Exit Sub

        ' Output variables filled by each SSR_GetGeneralLogData call; iErrorCode is used only when
        ' the read fails.
        Dim sEnrollNumber As String = ""
        Dim LvListItems As New ListViewItem("Items", 0)
        Dim iYear, iMonth, iDay As Integer
        Dim iInOutMode As Integer
        Dim iHour, iMinute, iSecond As Integer
        Dim iVerify As Integer
        Dim iWorkCode As Integer
        Dim iErrorCode As Integer

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Rows this terminal produced earlier are dropped so a re-read does not duplicate them;
        ' ToArray takes a copy because removing items while enumerating the live collection would
        ' fail.
        If lvLogs.Items.Count <> 0 Then
            For Each Items As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                If Items.SubItems(7).Text = ListDevicesConnection.Items(3).SubItems(2).Text Then
                    Items.Remove()
                End If
            Next
        End If

        ' The terminal stays disabled while its log is drained; the Finally block enables it again
        ' even when a lookup or insert throws.
        axCZKEM4.EnableDevice(iMachineNumber4, False)
        Try

        ' sReadLogData holds the Boolean result of the read call; False leads to the error report
        ' in the Else branch.
        If sReadLogData Then
            Do While axCZKEM4.SSR_GetGeneralLogData(iMachineNumber4, sEnrollNumber, iVerify, iInOutMode, iYear, iMonth, iDay, iHour, iMinute, iSecond, iWorkCode)
                Dim name_pers, sex_pers, mat_pers, srv, COD_SOC As String
                ' These are reset for each record so an employee's details never carry over to a
                ' record whose lookup finds nothing.
                name_pers = Nothing
                sex_pers = Nothing
                mat_pers = Nothing
                srv = Nothing
                COD_SOC = Nothing

                If My.Settings.plat_form = 0 Then
                    With mycommand
                        .Connection = sqlcon
                        .Parameters.Clear()
                        If My.Settings.multi_cmp_mode = False Then
                            ' OleDb binds ? markers by position, so the company code must be added
                            ' before the enrollment id; the @ names are not matched.
                            .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(3).SubItems(7).Text)
                        Else
                            ' In multi-company mode the company is not filtered, and it is read
                            ' from the view's fifth column instead.
                            .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                        End If
                        .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                    End With
                    SQLread = mycommand.ExecuteReader
                    ' If several rows match, the values of the last one read are kept.
                    Do While SQLread.Read
                        name_pers = SQLread(0).ToString
                        sex_pers = SQLread(1).ToString
                        mat_pers = SQLread(2).ToString
                        srv = SQLread(3).ToString
                        If My.Settings.multi_cmp_mode = True Then
                            COD_SOC = SQLread(4).ToString
                        End If
                    Loop
                    SQLread.Close()
                    mycommand.Parameters.Clear()
                ElseIf My.Settings.plat_form = 1 Then
                    With ORAcommand
                        .Connection = sqlORA
                        .Parameters.Clear()
                        ' Surname and first name are joined with a space, and the service label
                        ' comes from a correlated subquery on SERVICE.
                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(3).SubItems(7).Text)
                        ' The matricule is the enrollment number left-padded with zeros to
                        ' matricule_length; for example, 123 with length 6 becomes 000123.
                        .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                    End With
                    SQLReadORA = ORAcommand.ExecuteReader
                    Do While SQLReadORA.Read
                        name_pers = SQLReadORA(0).ToString
                        sex_pers = SQLReadORA(1).ToString
                        srv = SQLReadORA(2).ToString
                    Loop
                    SQLReadORA.Close()
                    ORAcommand.Parameters.Clear()
                ElseIf My.Settings.plat_form = 2 Then
                End If

                ' Column 0 takes the terminal's company code, except in multi-company mode on a
                ' platform other than 1, where it takes the COD_SOC read from V_PERS, which is
                ' Nothing when no person matched.
                With lvLogs
                    ' Column layout read by index further down: 0 company code, 1 matricule, 2
                    ' enrollment id, 3 name, 4 service, 5 date, 6 time, 7 device name, 8 save
                    ' status. Column 1 is empty for platform 2.
                    If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then .Items.Add(ListDevicesConnection.Items(3).SubItems(7).Text) Else .Items.Add(COD_SOC)

                    With .Items(.Items.Count - 1).SubItems
                        If My.Settings.plat_form = 0 Then
                            .Add(mat_pers)
                        ElseIf My.Settings.plat_form = 1 Then
                            .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        ElseIf My.Settings.plat_form = 2 Then
                            .Add("")
                        End If

                        .Add(sEnrollNumber.ToString)
                        .Add(name_pers)
                        .Add(srv)
                        ' The date is stored as dd/MM/yyyy and the time as HH:mm, without seconds;
                        ' the inserts later send these texts as jour and heure.
                        .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                        .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                        .Add(ListDevicesConnection.Items(3).SubItems(2).Text)
                        ' Column 8 starts blank and is later coloured to show whether the row was
                        ' saved.
                        .Add("")

                        ' Image index 0 marks men, 1 marks women and 2 marks unknown or unmatched
                        ' employees; both the full French word and its initial are accepted.
                        If sex_pers = "Homme" Or sex_pers = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf sex_pers = "Femme" Or sex_pers = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                End With
            Loop

            If lvLogs.Items.Count <> 0 Then
                For Each Items As ListViewItem In lvLogs.Items
                    If Items.SubItems(7).Text = ListDevicesConnection.Items(3).SubItems(2).Text Then
                        ' Per-subitem colours only take effect once UseItemStyleForSubItems is
                        ' False.
                        Items.UseItemStyleForSubItems = False
                        ' The colour text holds three 3-digit components; for example, 255128000
                        ' gives red 255, green 128 and blue 0, and a shorter or non-numeric text
                        ' throws here.
                        Items.SubItems(7).BackColor = Drawing.Color.FromArgb(CType(ListDevicesConnection.Items(3).SubItems(6).Text.Substring(0, 3), Integer), CType(ListDevicesConnection.Items(3).SubItems(6).Text.Substring(3, 3), Integer), CType(ListDevicesConnection.Items(3).SubItems(6).Text.Substring(6, 3), Integer))
                    End If
                    ' Rows whose name lookup succeeded get a bold name; comparing with Nothing
                    ' also treats an empty name as missing.
                    If Not Items.SubItems(3).Text = Nothing Then Items.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                Next
            End If

            If lvLogs.Items.Count <> 0 Then
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            ' Only the newest row is highlighted, and every other row is set back to white.
            For Each Items As ListViewItem In lvLogs.Items
                Items.SubItems(3).BackColor = Color.White
            Next
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            End If


            If lvLogs.Items.Count <> 0 Then
                For Each Items As ListViewItem In lvLogs.Items
                    ' Columns 0, 2, 4 and 6 are shaded on every row, giving alternating shaded
                    ' columns.
                    Items.UseItemStyleForSubItems = False
                    Items.SubItems(0).BackColor = Color.Gainsboro
                    Items.SubItems(2).BackColor = Color.Gainsboro
                    Items.SubItems(4).BackColor = Color.Gainsboro
                    Items.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If


            ' Only the rows of this device in the list are saved.
            For Each items As ListViewItem In lvLogs.Items
                If items.SubItems(7).Text <> ListDevicesConnection.Items(3).SubItems(2).Text Then Continue For
                ' Each row is inserted inside its own Try, so one failed insert only colours that
                ' row Salmon and the remaining rows are still attempted.
                Try
                    If My.Settings.plat_form = 0 Then
                        Dim t As Date = CDate(items.SubItems(5).Text)
                        ' cod_jour is the year followed by the three-digit day of the year; for
                        ' example, day 45 gives the four-digit year followed by 045.
                        Dim nb As Integer = CType(CStr(t.Year) & t.DayOfYear.ToString.PadLeft(3, "0"), Integer)

                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' Every row is stored with the fixed mouchard value 'A', and the
                            ' parameters are again bound by position.
                            .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & "values(?,?,?,?,?,?,'A')"
                            .Parameters.AddWithValue("@cod_soc", items.SubItems(0).Text)
                            .Parameters.AddWithValue("@enroll_id", items.SubItems(2).Text)
                            .Parameters.AddWithValue("@jour", items.SubItems(5).Text)
                            .Parameters.AddWithValue("@heure", items.SubItems(6).Text)
                            .Parameters.AddWithValue("@num_point", items.SubItems(7).Text)
                            .Parameters.AddWithValue("@cod_jour", CStr(nb))
                            Try
                                .ExecuteNonQuery()
                            Finally
                                ' Parameters are cleared in Finally so that a failed insert does
                                ' not leave them on the shared command for the next row.
                                .Parameters.Clear()
                            End Try
                        End With
                    ElseIf My.Settings.plat_form = 1 Then
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' Oracle binds the named :markers, and REF and IND are inserted as the
                            ' literal '0'.
                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & "values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            .Parameters.AddWithValue("cod_soc", items.SubItems(0).Text)
                            .Parameters.AddWithValue("num_carte", items.SubItems(2).Text)
                            .Parameters.AddWithValue("jour", items.SubItems(5).Text)
                            .Parameters.AddWithValue("heure", items.SubItems(6).Text)
                            .Parameters.AddWithValue("num_point", items.SubItems(7).Text)
                            Try
                                .ExecuteNonQuery()
                            Finally
                                .Parameters.Clear()
                            End Try
                        End With
                    ElseIf My.Settings.plat_form = 2 Then
                    End If

                    items.SubItems(8).BackColor = Color.DarkSeaGreen
                Catch ex As Exception
                    items.SubItems(8).BackColor = Color.Salmon
                End Try


            Next

        Else
            Cursor = System.Windows.Forms.Cursors.Default
            ' A zero error code after a failed read is reported as an empty log rather than as a
            ' failure.
            axCZKEM4.GetLastError(iErrorCode)
            If iErrorCode <> 0 Then
                If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & iErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Else
                If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If

        End If
        Finally
        ' CloseReaders, re-enabling the terminal and restoring the cursor run on every exit from
        ' the Try, including an exception.
        CloseReaders()
        axCZKEM4.EnableDevice(iMachineNumber4, True)
        Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows how many punch records terminal 4 holds, as returned into idwRecordNumber by
    ''' GetDeviceStatus with status index 6.
    ''' </summary>
    Private Sub LinkRecordCount4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwRecordNumber As Integer
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If

        idwRecordNumber = 0

        ' The terminal is disabled only for the status query and enabled again after either
        ' outcome.
        axCZKEM4.EnableDevice(iMachineNumber4, False)
        If axCZKEM4.GetDeviceStatus(iMachineNumber4, 6, idwRecordNumber) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & idwRecordNumber.ToString, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)

        Else
            Dim idwErrorCode As Integer
            axCZKEM4.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)

        End If
        axCZKEM4.EnableDevice(iMachineNumber4, True)
    End Sub

    ''' <summary>
    ''' Deletes every punch stored on terminal 4, and only after the FrmConnection dialog sets
    ''' Checker and the user answers Yes.
    ''' </summary>
    Private Sub LinkClearGLog4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Not Checker Then Exit Sub
        If Not MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then Exit Sub
        ' This terminal's rows leave lvLogs and the real-time panel is reset before the device is
        ' cleared, whatever ClearGLog returns.
        If lvLogs.Items.Count <> 0 Then
            For Each Items As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                If Items.SubItems(7).Text = ListDevicesConnection.Items(3).SubItems(2).Text Then
                    Items.Remove()
                End If
            Next
        End If
        lbRTShow.Items.Clear()
        PnlRealTime.BackgroundImage = My.Resources.realtime128
        TxtLbl.Hide()
        PicPers.Image = Nothing

        axCZKEM4.EnableDevice(iMachineNumber4, False)

        If axCZKEM4.ClearGLog(iMachineNumber4) Then
            ' After a successful clear, the terminal's data is refreshed and the deletion is
            ' recorded through Write_Mch with the label SUPP PNT and the device name; a failed
            ' clear records nothing.
            axCZKEM4.RefreshData(iMachineNumber4)
            MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Write_Mch("SUPP PNT", ListDevicesConnection.Items(3).SubItems(2).Text)
        Else
            Dim idwErrorCode As Integer
            axCZKEM4.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        End If

        axCZKEM4.EnableDevice(iMachineNumber4, True)
    End Sub

    ''' <summary>
    ''' Opens FrmPersInfos for terminal 4, setting the shared CheckDevice to "4" before the modal
    ''' dialog is shown.
    ''' </summary>
    Private Sub LinkPersInfos4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "4"
        FrmPersInfos.ShowDialog()
    End Sub

End Class
