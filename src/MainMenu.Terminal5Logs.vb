' Handles attendance-log commands for the fifth terminal: reading its punches, counting them,
' clearing them, and opening the personnel dialog. On a synchronous read, records come from the
' device through axCZKEM5. Each enroll number is looked up in the database chosen by
' My.Settings.plat_form, and each record becomes a row in lvLogs. The rows that belong to this
' terminal are then inserted into a punch table, and each row's last cell is coloured by the
' outcome. Each handler checks bIsConnected5 first. The terminal's name, company code and colour
' all come from row 4 of ListDevicesConnection.
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Link Read From Device"
    ''' <summary>
    ''' The sender must be a ToolStripMenuItem, and its Name chooses between reading the whole log
    ''' and reading a date range. When loading_enroll_read is Nothing, the device read starts here
    ''' and processing passes to BackgroundWorker5. Otherwise the records are fetched, enriched and
    ''' inserted on the UI thread.
    ''' </summary>
    Private Sub LinkGeneralLogData5_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()

            If bIsConnected5 = False Then
                If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            ' CType throws if the sender is not a ToolStripMenuItem. A menu item with any other
            ' name leaves sReadLogData as it was before.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM5.ReadGeneralLogData(iMachineNumber5)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the dialog opens, so the read continues only if it is
                ' True once the dialog closes.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Both dates are expanded to whole days, from 00:00:00 on the first to 23:59:59 on
                ' the second. Month and day are zero-padded, so month 7 becomes "07". When both
                ' dates are equal, the range covers that one full day.
                sReadLogData = axCZKEM5.ReadTimeGLogData(iMachineNumber5, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ' The activation check runs after the device read call. When ClassCon.BlCheck comes
            ' back True, the handler stops before any processing starts.
            ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If

            ' The loading indicators and counters are reset to their starting state before the
            ' worker runs.
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"

            ' RunWorkerAsync throws if BackgroundWorker5 is already busy. Disabling ToolStrip2
            ' keeps other commands from being launched while the worker runs.
            BackgroundWorker5.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()

        Else

            Me.Refresh()

            If bIsConnected5 = False Then
                If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM5.ReadGeneralLogData(iMachineNumber5)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM5.ReadTimeGLogData(iMachineNumber5, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If


            ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If

            Dim sdwEnrollNumber As String = ""
            Dim item3 As New ListViewItem("Items", 0)


            Me.Cursor = Cursors.WaitCursor

            ' Rows from this terminal are removed first, matched by the device name in column 7,
            ' so a re-read does not duplicate them. Rows from other terminals stay. Iterating over
            ' a ToArray copy lets rows be removed during the loop.
            If lvLogs.Items.Count <> 0 Then
                For Each x As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If x.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                        x.Remove()
                    End If
                Next
            End If

            Dim idwErrorCode As Integer
            Dim idwYear As Integer
            Dim idwMonth As Integer
            Dim idwDay As Integer
            Dim idwHour As Integer
            Dim idwMinute As Integer

            Dim idwSecond As Integer
            Dim idwWorkCode As Integer
            Dim dwEnrollNumber As Integer

            Dim vcod_jour As Integer

            Dim dwVerifyMode As Integer

            ' The device is disabled while its records are read. The Finally block re-enables it
            ' even when a database call throws.
            axCZKEM5.EnableDevice(iMachineNumber5, False)
            Try

            ' sReadLogData holds the result of the earlier read call. A false result sends control
            ' to the branch that reports an error or an empty device.
            If CBool(sReadLogData) Then

                ' Each True return fills the ByRef variables with one record, and the loop ends on
                ' the first False. Only the enroll string and the date and time parts are used
                ' below.
                Do While axCZKEM5.SSR_GetGeneralLogData(iMachineNumber5, sdwEnrollNumber, dwVerifyMode, idwWorkCode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, dwEnrollNumber)

                    ' These are reset for each record, so an enroll number with no matching person
                    ' gets empty name and service cells rather than the previous record's values.
                    Dim nom As String = Nothing
                    Dim sexe As String = Nothing
                    Dim mat As String = Nothing
                    Dim srv As String = Nothing
                    Dim cod_soc As String = Nothing

                    ' plat_form 0 uses positional "?" parameters on sqlcon, 1 uses named Oracle
                    ' parameters on sqlORA, and 2 performs no lookup.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            ' Single-company mode filters by the terminal's company code.
                            ' Multi-company mode matches on enroll_id alone and also reads
                            ' COD_SOC, so the row shows the person's own company.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("?", ListDevicesConnection.Items(4).SubItems(7).Text)
                                .Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ' If several rows match, the last one read supplies the values. If none
                        ' match, the variables stay Nothing.
                        While ClassCon.SQLread.Read
                            nom = ClassCon.SQLread.Item(0).ToString
                            sexe = ClassCon.SQLread.Item(1).ToString
                            mat = ClassCon.SQLread.Item(2).ToString
                            srv = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                cod_soc = ClassCon.SQLread.Item(4).ToString
                            End If

                        End While
                        ' The shared reader and command are reused for every record, so the reader
                        ' must be closed before the next loop iteration runs ExecuteReader again.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' Surname and first name are joined, and the service label comes from
                            ' a subquery. No matricule is selected, because the padded enroll
                            ' number itself serves as MAT_PERS.
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                            ' The enroll number is left-padded with zeros to matricule_length.
                            ' With a length of 6, "42" becomes "000042".
                            .Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read
                            nom = ClassCon.SQLReadORA.Item(0).ToString
                            sexe = ClassCon.SQLReadORA.Item(1).ToString
                            srv = ClassCon.SQLReadORA.Item(2).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    With Me.lvLogs
                        ' Column 0 gets the terminal's company code in single-company mode and
                        ' always on Oracle. In multi-company SQL mode it gets the looked-up
                        ' cod_soc, which is Nothing when no person matched.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(4).SubItems(7).Text)
                        Else
                            .Items.Add(cod_soc)
                        End If

                        ' Column order is 0 company, 1 matricule, 2 enroll, 3 name, 4 service, 5
                        ' date, 6 time, 7 device name and 8 status. The colouring and insert steps
                        ' below index by these positions.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(mat)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(sdwEnrollNumber.ToString)
                            .Add(nom)
                            .Add(srv)
                            ' Day 5, month 3 and hour 8, minute 7 produce "05/03/" followed by the
                            ' full year, and "08:07".
                            .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                            .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(4).SubItems(2).Text)
                            .Add("")

                            ' Both the word forms and the letter forms of the sex value are
                            ' accepted. Anything else, including no match, gets image 2.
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

                If lvLogs.Items.Count <> 0 Then
                    For Each x As ListViewItem In lvLogs.Items
                        If x.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                            x.UseItemStyleForSubItems = False
                            ' The device colour is a nine-digit string with three digits each for
                            ' red, green and blue, so "255128000" gives 255, 128, 0. The string
                            ' needs at least nine characters for the Substring calls.
                            x.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(4).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(4).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(4).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' Comparing with Nothing treats an empty string as equal, so only
                        ' non-empty names are made bold.
                        If x.SubItems(3).Text <> Nothing Then
                            x.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                ' Only the newest row's name is highlighted. The others are set back to white.
                For Each x As ListViewItem In lvLogs.Items
                    x.SubItems(3).BackColor = Color.White
                Next

                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 are shaded on every row, including rows kept from other
                ' terminals.
                If lvLogs.Items.Count <> 0 Then
                    For Each x As ListViewItem In lvLogs.Items
                        x.UseItemStyleForSubItems = False
                        x.SubItems(0).BackColor = Color.Gainsboro
                        x.SubItems(2).BackColor = Color.Gainsboro
                        x.SubItems(4).BackColor = Color.Gainsboro
                        x.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Every row of this device in the list is inserted; rows kept from other devices
                ' are skipped. A failing insert marks only its own row, and the loop continues.
                For Each x As ListViewItem In lvLogs.Items
                    If x.SubItems(7).Text <> ListDevicesConnection.Items(4).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' The dd/MM/yyyy text is parsed back into a Date. vcod_jour is the
                            ' year followed by the day of the year padded to three digits, so day
                            ' 64 of year 2024 gives 2024064.
                            Dim mydate As Date = x.SubItems(5).Text
                            vcod_jour = CInt(mydate.Year & mydate.DayOfYear.ToString.PadLeft(3, "0"))

                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("?", x.SubItems(0).Text)
                                .Parameters.AddWithValue("?", x.SubItems(2).Text)
                                .Parameters.AddWithValue("?", x.SubItems(5).Text)
                                .Parameters.AddWithValue("?", x.SubItems(6).Text)
                                .Parameters.AddWithValue("?", x.SubItems(7).Text)
                                .Parameters.AddWithValue("?", vcod_jour.ToString)
                                ' The "?" placeholders are unnamed, so the order of the
                                ' AddWithValue calls must match the column list in the INSERT.
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 1 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' REF and IND are always written as '0'. The day and time are sent
                                ' as the list's own text.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                .Parameters.AddWithValue("cod_soc", x.SubItems(0).Text)
                                .Parameters.AddWithValue("num_carte", x.SubItems(2).Text)
                                .Parameters.AddWithValue("jour", x.SubItems(5).Text)
                                .Parameters.AddWithValue("heure", x.SubItems(6).Text)
                                .Parameters.AddWithValue("num_point", x.SubItems(7).Text)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 2 Then

                        End If

                        ' plat_form 2 performs no insert and still reaches this line, so its rows
                        ' are also marked green.
                        x.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        x.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next

            Else
                Me.Cursor = Cursors.Default
                ' A nonzero error code is reported as a failed read. Zero is treated as a device
                ' with no records.
                axCZKEM5.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If
            Finally
            ' Runs on success, on the error branch and when the lookup loop throws. Exceptions are
            ' not caught here and still reach the caller.
            ClassCon.CloseReaders()
            axCZKEM5.EnableDevice(iMachineNumber5, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
#End Region

#Region "Link Record Count"
    ''' <summary>
    ''' Disables the device, reads status index 6, and shows either the value or the last error code
    ''' before re-enabling the device.
    ''' </summary>
    Private Sub LinkRecordCount5_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim idwErrorCode As Integer
        Dim iValue As Integer = 0

        axCZKEM5.EnableDevice(iMachineNumber5, False)

        ' The message presents the value returned for status index 6 as the number of punches
        ' stored on the device.
        If axCZKEM5.GetDeviceStatus(iMachineNumber5, 6, iValue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM5.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        axCZKEM5.EnableDevice(iMachineNumber5, True)

    End Sub
#End Region

#Region "Link Delete Attandance Logs"
    ''' <summary>
    ''' Requires the FrmConnection check and a Yes confirmation before clearing the device's
    ''' attendance log. It also empties this terminal's rows in lvLogs and resets the real-time
    ''' panel.
    ''' </summary>
    Private Sub LinkClearGLog5_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()

        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' The handler continues only when Checker is True after the dialog closes.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub

        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' List rows are removed before the device is cleared, so they disappear from the list
            ' even if ClearGLog then fails.
            If lvLogs.Items.Count <> 0 Then
                For Each x As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If x.SubItems(7).Text = ListDevicesConnection.Items(4).SubItems(2).Text Then
                        x.Remove()
                    End If
                Next
            End If

            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing

            Dim idwErrorCode As Integer

            axCZKEM5.EnableDevice(iMachineNumber5, False)

            If axCZKEM5.ClearGLog(iMachineNumber5) = True Then
                ' RefreshData runs after a successful clear. Only that success is recorded by
                ' Write_Mch, with the device name.
                axCZKEM5.RefreshData(iMachineNumber5)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(4).SubItems(2).Text)
            Else
                axCZKEM5.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If

            axCZKEM5.EnableDevice(iMachineNumber5, True)
        Else
            Exit Sub
        End If

    End Sub
#End Region

#Region "Link Pers Infos"
    ''' <summary>
    ''' CheckDevice is set to "5" before the modal FrmPersInfos opens, marking this terminal as the
    ''' selected one.
    ''' </summary>
    Private Sub LinkPersInfos5_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        CheckDevice = "5"

        FrmPersInfos.ShowDialog()
    End Sub
#End Region

End Class
