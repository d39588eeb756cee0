' Runs the punch-log menu actions for the third connected time clock, which is driven through
' axCZKEM3 and described by row 2 of ListDevicesConnection. The main handler asks the clock to
' load either all of its punch records or only those in a chosen date range. It then either passes
' the work to BackgroundWorker3, or handles it inline: it drains each record, looks the person up
' in the database chosen by plat_form, adds a row to lvLogs and inserts that row into a punch
' table. The other handlers report the clock's record count, delete its records, or open
' FrmPersInfos for this terminal. Each handler checks bIsConnected3 first, and the clock is
' disabled with EnableDevice around every read or clear.
Imports zkemkeeper.CZKEMClass

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads punches from clock 3. When loading_enroll_read equals Nothing (its type's default),
    ''' the rows are handled by BackgroundWorker3. Otherwise they are read, shown and stored inline
    ''' on the UI thread in the Else branch.
    ''' </summary>
    Private Sub LinkGeneralLogData3_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        If My.MySettings.Default.loading_enroll_read = Nothing Then

            Refresh()
            If bIsConnected3 = False Then

                ' GetMessageBox only decides whether the warning is shown. The handler exits
                ' either way.
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                Exit Sub

            End If

            ' DirectCast needs sender to be a ToolStripMenuItem, so any other sender throws. The
            ' item name picks a full read or a date-range read.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM3.ReadGeneralLogData(iMachineNumber3)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is cleared before the modal dialog opens, so it is True afterwards only
                ' if FrmReadLogDataDate set it. Leaving it False cancels the load.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' The range is built as yyyy-MM-dd strings, with 00:00:00 on the first date and
                ' 23:59:59 on the second, so both end days are fully included. For example, day 5
                ' of month 2 becomes "-02-05".
                sReadLogData = axCZKEM3.ReadTimeGLogData(iMachineNumber3,
                                                         CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00",
                                                            CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            Else
            End If

            ' This runs after the clock has already been asked to load. If ClassCon.BlCheck comes
            ' back True, the handler stops before anything is shown.
            ClassCon.Product_Activation()
            If ClassCon.BlCheck Then Exit Sub

            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            ' The progress icons and counters are reset before the worker starts with argument 0.
            ' The toolbar stays disabled and the loading panel stays visible while the worker
            ' runs.
            BackgroundWorker3.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()

        Else

            ' These variables receive the ByRef outputs of SSR_GetGeneralLogData for each record
            ' in turn.
            Dim sMachinePersNumber, sMachineCardNumber, sMachineBalayNumber As String
            Dim idwTMachineNumber, idwDResultCode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkCode As Integer


            Refresh()
            If bIsConnected3 = False Then

                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                Exit Sub

            End If

            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM3.ReadGeneralLogData(iMachineNumber3)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM3.ReadTimeGLogData(iMachineNumber3,
                                                         CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00",
                                                            CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            Else
            End If

            ClassCon.Product_Activation()
            If ClassCon.BlCheck Then Exit Sub

            sMachinePersNumber = ""

            Dim lvi As New ListViewItem("Items", 0)

            Cursor = Cursors.WaitCursor

            ' Rows this clock added earlier are removed so a reread does not duplicate them. Rows
            ' from other clocks stay. ToArray takes a snapshot because removing items while
            ' enumerating the live collection would throw.
            If lvLogs.Items.Count <> 0 Then
                For Each Item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If Item.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
                        Item.Remove()
                    End If
                Next
            End If

            ' The clock is disabled before the Try block, and the Finally block always enables it
            ' again, even if a lookup or list update throws.
            axCZKEM3.EnableDevice(iMachineNumber3, False)
            Try

            ' sReadLogData holds the Boolean result of the read call above. When it is False, the
            ' Else branch asks the clock why.
            If sReadLogData Then
                ' Each call returns the next record through the ByRef arguments, and returns False
                ' when no records remain, which ends the loop.
                Do While (axCZKEM3.SSR_GetGeneralLogData(iMachineNumber3, sMachinePersNumber, idwDResultCode, idwTMachineNumber, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkCode))

                    ' These are reset for every record, so a person with no database match gets
                    ' Nothing rather than the previous record's name, gender or service.
                    Dim sTitle, sGender, sMatricule, sService, sMachinePersNumberConverted As String
                    sTitle = Nothing
                    sGender = Nothing
                    sMatricule = Nothing
                    sService = Nothing
                    sMachinePersNumberConverted = Nothing

                    ' With plat_form 0, the '?' placeholders bind by position, so the order of the
                    ' AddWithValue calls must match the order in the query text.
                    If My.MySettings.Default.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            If My.MySettings.Default.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sMachinePersNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sMachinePersNumber.ToString)
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ' If several rows match, the values of the last row win. If none match,
                        ' every field stays Nothing.
                        While ClassCon.SQLread.Read
                            sTitle = ClassCon.SQLread(0).ToString
                            sGender = ClassCon.SQLread(1).ToString
                            sMatricule = ClassCon.SQLread(2).ToString
                            sService = ClassCon.SQLread(3).ToString
                            If My.MySettings.Default.multi_cmp_mode = True Then sMachinePersNumberConverted = ClassCon.SQLread(4).ToString
                        End While
                        ' The reader is closed before the next record's lookup, because the shared
                        ' mycommand and connection are reused for every record.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.MySettings.Default.plat_form = 1 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' The Oracle query joins surname and first name with a space and gets
                            ' the service through a scalar subquery. It matches on mat_pers, not
                            ' on enroll id. No matricule column is read here.
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                            ' The enroll number is left-padded with zeros to matricule_length. For
                            ' example, a length of 6 turns "42" into "000042".
                            .Parameters.AddWithValue("mat_pers", sMachinePersNumber.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read
                            sTitle = ClassCon.SQLReadORA(0).ToString
                            sGender = ClassCon.SQLReadORA(1).ToString
                            sService = ClassCon.SQLReadORA(2).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    ElseIf My.MySettings.Default.plat_form = 2 Then

                    End If

                    With lvLogs
                        ' In single-company mode or with plat_form 1 the company comes from the
                        ' clock. Otherwise it comes from the matched V_PERS row and stays
                        ' Nothing when no row matched.
                        If My.MySettings.Default.multi_cmp_mode = False Or My.MySettings.Default.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(2).SubItems(7).Text)
                        Else
                            .Items.Add(sMachinePersNumberConverted)
                        End If
                        ' Column layout: 0 company (the item text), 1 matricule, 2 enroll id, 3
                        ' name, 4 service, 5 date, 6 time, 7 clock identifier, 8 an empty status
                        ' cell. Later code reads these columns by index.
                        With .Items.Item(.Items.Count - 1).SubItems
                            If My.MySettings.Default.plat_form = 0 Then
                                .Add(sMatricule)
                            ElseIf My.MySettings.Default.plat_form = 1 Then
                                .Add(sMachinePersNumber.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))
                            ElseIf My.MySettings.Default.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(sMachinePersNumber.ToString)

                            .Add(sTitle)
                            .Add(sService)
                            ' The date is written as dd/MM/yyyy. For example, day 5 and month 2
                            ' give "05/02/" followed by the full year.
                            .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                            .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(2).SubItems(2).Text)
                            .Add("")

                            ' Only the exact values Homme/M and Femme/F pick icons 0 and 1. Any
                            ' other value, including Nothing when no person matched, gets icon 2.
                            If sGender = "Homme" Or sGender = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sGender = "Femme" Or sGender = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With

                    End With

                Loop

                If lvLogs.Items.Count <> 0 Then
                    For Each Item As ListViewItem In lvLogs.Items
                        If Item.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
                            Item.UseItemStyleForSubItems = False
                            ' Column 6 of the device row must hold at least nine digits. They are
                            ' cut into three-character groups for red, green and blue, so
                            ' "255128000" gives 255, 128 and 0. Each group must be in the range
                            ' 0–255.
                            Item.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(2).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(2).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' VB compares Nothing as an empty string, so names are bolded only when a
                        ' name was found.
                        If Item.SubItems(3).Text <> Nothing Then Item.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If

                ' Scrolls to the last row and marks its name cell sky blue. The other rows' cells are
                ' set back to white, so only the newest row stands out.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each Item As ListViewItem In lvLogs.Items
                    Item.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                If lvLogs.Items.Count <> 0 Then
                    For Each Item As ListViewItem In lvLogs.Items
                        ' UseItemStyleForSubItems must be False for the per-cell colours to show.
                        ' Columns 0, 2, 4 and 6 are shaded on every row, which bands the columns.
                        Item.UseItemStyleForSubItems = False
                        Item.SubItems(0).BackColor = Color.Gainsboro
                        Item.SubItems(2).BackColor = Color.Gainsboro
                        Item.SubItems(4).BackColor = Color.Gainsboro
                        Item.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Every row of this clock in the list is written, one insert each. A failed insert
                ' colours that row's column 8 salmon and the loop goes on to the next row.
                For Each Item As ListViewItem In lvLogs.Items
                    ' Rows from other clocks are skipped, so only this clock's freshly loaded rows
                    ' are inserted.
                    If Item.SubItems(7).Text <> ListDevicesConnection.Items(2).SubItems(2).Text Then Continue For
                    Try

                        If My.MySettings.Default.plat_form = 0 Then
                            Dim dateJour As DateTime
                            Dim JourNbr As Integer

                            ' The dd/MM/yyyy text is converted to DateTime by implicit conversion,
                            ' which uses the current culture.
                            dateJour = Item.SubItems(5).Text
                            ' The year and the day-of-year padded to three digits are joined into
                            ' one integer. Day 36 becomes the year followed by 036, a seven-digit
                            ' number.
                            JourNbr = dateJour.Year & dateJour.DayOfYear.ToString.PadLeft(3, "0")
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("@cod_soc", Item.SubItems(0).Text)
                                .Parameters.AddWithValue("@enroll_id", Item.SubItems(2).Text)
                                .Parameters.AddWithValue("@jour", Item.SubItems(5).Text)
                                .Parameters.AddWithValue("@heure", Item.SubItems(6).Text)
                                .Parameters.AddWithValue("@num_point", Item.SubItems(7).Text)
                                .Parameters.AddWithValue("@cod_jour", CStr(JourNbr))
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.MySettings.Default.plat_form = 1 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' The punch is keyed by the enroll id in column 2, and REF and IND
                                ' are always inserted as '0'.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                .Parameters.AddWithValue("cod_soc", Item.SubItems(0).Text)
                                .Parameters.AddWithValue("num_carte", Item.SubItems(2).Text)
                                .Parameters.AddWithValue("jour", Item.SubItems(5).Text)
                                .Parameters.AddWithValue("heure", Item.SubItems(6).Text)
                                .Parameters.AddWithValue("num_point", Item.SubItems(7).Text)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.MySettings.Default.plat_form = 2 Then


                        End If

                        ' This is reached only when the insert for this row did not throw.
                        Item.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        ' After a failed insert, the shared command's parameters are cleared so
                        ' the command is left empty for the next row.
                        Item.SubItems(8).BackColor = Color.Salmon
                        If My.MySettings.Default.plat_form = 0 Then
                            ClassCon.mycommand.Parameters.Clear()
                        ElseIf My.MySettings.Default.plat_form = 1 Then
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    End Try
                Next
            Else
                ' The read failed or returned nothing. A GetLastError code of 0 is reported as "no
                ' data" rather than as an error.
                Cursor = Cursors.Default
                Dim idwErrorCode As Integer
                axCZKEM3.GetLastError(idwErrorCode)
                If (idwErrorCode <> 0) Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If

            Finally
            ' This runs on success, on an empty read and on an exception alike, so the clock and
            ' the cursor are always restored.
            axCZKEM3.EnableDevice(iMachineNumber3, True)

            Cursor = Cursors.Default
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shows the value that GetDeviceStatus returns for status 6 on clock 3 as the machine's punch
    ''' count. The clock is disabled during the query.
    ''' </summary>
    Private Sub LinkRecordCount3_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim idwErrorCode As Integer

        Refresh()
        If bIsConnected3 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim iValue As Integer = 0

        axCZKEM3.EnableDevice(iMachineNumber3, False)
        If axCZKEM3.GetDeviceStatus(iMachineNumber3, 6, iValue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            ' A False return has no value to show, so the clock's last error code is reported
            ' instead.
            axCZKEM3.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        ' This is not in a Finally block, so it runs only if GetDeviceStatus and the message boxes
        ' above do not throw.
        axCZKEM3.EnableDevice(iMachineNumber3, True)
    End Sub

    ''' <summary>
    ''' Deletes every punch stored on clock 3. It first needs FrmConnection to leave Checker True,
    ''' then needs the user to confirm.
    ''' </summary>
    Private Sub LinkClearGLog3_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Refresh()
        If bIsConnected3 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' The modal FrmConnection must set Checker. If Checker is False when the dialog closes,
        ' nothing is deleted.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub

        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then

            ' This clock's rows are removed from lvLogs before the device call, so the list loses
            ' them even if ClearGLog later fails.
            If lvLogs.Items.Count <> 0 Then
                For Each Item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If Item.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
                        Item.Remove()
                    End If
                Next
            End If

            ' The real-time panel is reset to its empty state: the list is cleared, the default
            ' background is restored, and the label and photo are hidden.
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing

            Dim idwErrorCode As Integer

            axCZKEM3.EnableDevice(iMachineNumber3, False)
            ' RefreshData runs only after a successful ClearGLog. The action is then passed to
            ' Write_Mch with the code "SUPP PNT" and the clock identifier.
            If axCZKEM3.ClearGLog(iMachineNumber3) Then
                axCZKEM3.RefreshData(iMachineNumber3)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(2).SubItems(2).Text)
            Else
                axCZKEM3.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM3.EnableDevice(iMachineNumber3, True)

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one does not call Refresh() before checking the connection.
    ''' </summary>
    Private Sub LinkPersInfos3_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        If bIsConnected3 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' The shared CheckDevice is set to "3" before the modal FrmPersInfos opens, so the value
        ' is already in place while that form runs.
        CheckDevice = "3"
        FrmPersInfos.ShowDialog()

    End Sub


End Class
