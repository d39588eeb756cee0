' Handles the log and device actions for the attendance terminal driven through axCZKEM8, whose
' settings sit in row 7 of ListDevicesConnection (SubItems 2 is the terminal value, 6 the colour
' digits and 7 the company code). The log reader takes one of two paths, chosen by
' My.Settings.loading_enroll_read. It either starts BackgroundWorker8 behind the loading panel, or
' it does the work inline. Inline, it drops this terminal's rows from lvLogs, fetches each
' buffered record, looks the person up in the database chosen by My.Settings.plat_form, adds and
' styles a row, and inserts the rows into the pointage table. The other handlers report the record
' count, clear the device log and open the personnel dialog, and every handler first requires
' bIsConnected8.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Real-Time Duplicate"
    ''' <summary>
    ''' The two outer branches share the connection check, read selection and activation check. When
    ''' loading_enroll_read compares equal to Nothing, the rest is handed to BackgroundWorker8;
    ''' otherwise it runs inline on the UI thread. The sender is cast to ToolStripMenuItem, so the
    ''' handler expects to be wired to the menu items named in the checks.
    ''' </summary>
    Private Sub LinkGeneralLogData8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            If bIsConnected8 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                Exit Sub
            Else
                If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                    sReadLogData = axCZKEM8.ReadGeneralLogData(iMachineNumber8)
                ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                    ' blCheck is reset so that only the date dialog can turn it on. If the dialog
                    ' leaves it unset or False, the read is skipped.
                    blCheck = Nothing
                    FrmReadLogDataDate.ShowDialog()

                    If Not blCheck Then
                        Exit Sub
                    End If

                    ' Both picked days are widened to whole days, from 00:00:00 on the first to
                    ' 23:59:59 on the second. They are written as year-month-day with month and
                    ' day padded to two digits, so month 3 and day 5 become 03 and 05.
                    sReadLogData = axCZKEM8.ReadTimeGLogData(iMachineNumber8, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " " & "00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " " & "23:59:59")
                End If

                '''''''''''DEMO CODE
                Call Product_Activation()
                ' When ClassCon.BlCheck is True after Product_Activation, the handler leaves
                ' before any loading image is changed or the worker is started.
                If ClassCon.BlCheck = True Then
                    Exit Sub
                End If
                '''''''''''DEMO CODE

                '''''''''''Loading Code''''''''
                Pic1Loading.Image = My.Resources.arrowright24
                Pic2Loading.Image = Nothing
                Pic1A.Image = My.Resources.waitgif24
                Pic2B.Image = Nothing
                LblReadCount.Text = "0 ligne(s)"
                LblWriteCount.Text = "0/0 ligne(s)"
                ' The loading panel is reset to its first stage with zero counts, and the worker
                ' receives 0 as its argument. ToolStrip2 is disabled while the panel is shown.
                BackgroundWorker8.RunWorkerAsync(0)
                ToolStrip2.Enabled = False
                PnlLoading.Show()
            End If
        Else
            Me.Refresh()
            If bIsConnected8 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                Exit Sub
            Else
                If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                    sReadLogData = axCZKEM8.ReadGeneralLogData(iMachineNumber8)
                ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                    blCheck = Nothing
                    FrmReadLogDataDate.ShowDialog()

                    If Not blCheck Then
                        Exit Sub
                    End If

                    sReadLogData = axCZKEM8.ReadTimeGLogData(iMachineNumber8, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " " & "00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " " & "23:59:59")
                End If

                '''''''''''DEMO CODE
                Call Product_Activation()
                If ClassCon.BlCheck = True Then
                    Exit Sub
                End If
                '''''''''''DEMO CODE

                Dim idwErrorCode As Integer
                Dim idwEnrollNumber As String
                Dim idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute As Integer
                Dim idwSecond, idwWorkcode As Integer
                Dim Item11 As System.Windows.Forms.ListViewItem
                Dim Item111 As System.Windows.Forms.ListViewItem
                idwEnrollNumber = ""
                Item11 = New System.Windows.Forms.ListViewItem("Items", 0)
                Me.Cursor = Cursors.WaitCursor
                If lvLogs.Items.Count <> 0 Then
                    ' Rows are removed from an array copy because removing from lvLogs.Items while
                    ' enumerating it directly would break the enumeration. Only rows whose
                    ' terminal column matches this device are dropped, so rows from other
                    ' terminals stay.
                    For Each Item111 In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If Item111.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then Item111.Remove()
                    Next
                End If
                ' The device stays disabled for the whole fetch and save. The Finally block closes
                ' the readers and re-enables it even if a query or list update throws.
                axCZKEM8.EnableDevice(iMachineNumber8, False)
                Try
                ' sReadLogData holds the result of the read call above. When it is False, the Else
                ' branch shows either the device error code or a no-data message.
                If sReadLogData Then
                    ' Each call moves to the next buffered record and fills the ByRef variables;
                    ' the loop ends when the call returns False.
                    While axCZKEM8.SSR_GetGeneralLogData(iMachineNumber8, idwEnrollNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode)
                        ' The person fields are reset for each record, so a record with no
                        ' database match leaves name, gender, service and company as Nothing
                        ' rather than keeping the previous person's values.
                        Dim sName, sGender, sMatricule, sService, idwCompany As String
                        sName = Nothing
                        sGender = Nothing
                        sMatricule = Nothing
                        sService = Nothing
                        idwCompany = Nothing
                        If My.Settings.plat_form = 0 Then

                            mycommand.Connection = sqlcon
                            mycommand.Parameters.Clear()
                            ' In single company mode the lookup is limited to this terminal's
                            ' company code. In multi company mode a person with that enroll id in
                            ' any company matches, and the company comes back as the fifth column.
                            If My.Settings.multi_cmp_mode = False Then
                                ' The ? markers are positional, so the parameters must be added in
                                ' the order the markers appear; their names are not used for
                                ' matching.
                                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(7).SubItems(7).Text)
                                mycommand.Parameters.AddWithValue("@enroll_id", idwEnrollNumber.ToString)
                            Else
                                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                mycommand.Parameters.AddWithValue("@enroll_id", idwEnrollNumber.ToString)
                            End If

                            SQLread = mycommand.ExecuteReader
                            ' If several rows match, each one overwrites the fields, so the last
                            ' row read wins.
                            While SQLread.Read
                                sName = SQLread.Item(0).ToString
                                sGender = SQLread.Item(1).ToString
                                sMatricule = SQLread.Item(2).ToString
                                sService = SQLread.Item(3).ToString
                                If My.Settings.multi_cmp_mode = True Then
                                    idwCompany = SQLread.Item(4).ToString
                                End If
                            End While
                            SQLread.Close()
                            mycommand.Parameters.Clear()

                        ElseIf My.Settings.plat_form = 1 Then

                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ' The Oracle query joins last and first name with a space and gets the
                            ' service label through a subquery on the same company and service
                            ' codes.
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(7).SubItems(7).Text)
                            ' The enroll number is left padded with zeros to matricule_length, so
                            ' enroll 123 with a length of 6 is looked up as 000123.
                            ORAcommand.Parameters.AddWithValue("mat_pers", idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                sName = SQLReadORA.Item(0).ToString
                                sGender = SQLReadORA.Item(1).ToString
                                sService = SQLReadORA.Item(2).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()

                        ElseIf My.Settings.plat_form = 2 Then
                        End If

                        With lvLogs

                            ' The company cell comes from the device row unless multi company mode
                            ' is on and plat_form is not 1. In that case the looked-up company is
                            ' used, which stays Nothing when no row matched or nothing was
                            ' queried.
                            If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                                .Items.Add(ListDevicesConnection.Items(7).SubItems(7).Text)
                            Else
                                .Items.Add(idwCompany)
                            End If

                            ' The columns are 0 company, 1 matricule (empty with plat_form 2), 2
                            ' enroll number, 3 name, 4 service, 5 date, 6 time, 7 terminal, 8 save
                            ' status; the save loop below reads them by these indexes.
                            With .Items(.Items.Count - 1).SubItems

                                If My.Settings.plat_form = 0 Then
                                    .Add(sMatricule)
                                ElseIf My.Settings.plat_form = 1 Then
                                    .Add(idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add("")
                                End If
                                .Add(idwEnrollNumber.ToString)
                                .Add(sName)
                                .Add(sService)
                                ' The date is written day/month/year and the time as hours:minutes
                                ' without seconds. Two records in the same minute therefore show
                                ' identical date and time cells.
                                .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                                .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                                .Add(ListDevicesConnection.Items(7).SubItems(2).Text)
                                .Add("")
                                ' Image 0 is used for male, 1 for female, and 2 for any other
                                ' value, including a record with no match.
                                If sGender = "Homme" Or sGender = "M" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                                ElseIf sGender = "Femme" Or sGender = "F" Then
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                                Else
                                    lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                                End If
                            End With
                        End With
                    End While
                    If lvLogs.Items.Count <> 0 Then
                        Dim ItemR As System.Windows.Forms.ListViewItem
                        For Each ItemR In lvLogs.Items
                            If ItemR.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then
                                ' Colours and fonts set on subitems only show when
                                ' UseItemStyleForSubItems is False.
                                ItemR.UseItemStyleForSubItems = False
                                ' Column 6 of the device row is read as nine digits split into
                                ' threes for red, green and blue, so 255128000 colours the
                                ' terminal cell 255, 128, 0.
                                ItemR.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(7).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(7).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(7).SubItems(6).Text.Substring(6, 3))
                            End If
                            ' Only rows whose person was found get a bold name, because an
                            ' unmatched record leaves the name cell empty.
                            If ItemR.SubItems(3).Text <> Nothing Then
                                ItemR.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                            End If
                        Next
                    End If
                    If lvLogs.Items.Count <> 0 Then
                    ' Every name cell is first reset to white, then only the newest row's name
                    ' cell is marked sky blue, and that row is scrolled into view.
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each ItemW As System.Windows.Forms.ListViewItem In lvLogs.Items
                        ItemW.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                    End If

                    If lvLogs.Items.Count <> 0 Then
                        Dim ItemR As System.Windows.Forms.ListViewItem
                        For Each ItemR In lvLogs.Items
                            ItemR.UseItemStyleForSubItems = False
                            ' Columns 0, 2, 4 and 6 are shaded on every row so the grey columns
                            ' alternate with the others.
                            ItemR.SubItems(0).BackColor = Color.Gainsboro
                            ItemR.SubItems(2).BackColor = Color.Gainsboro
                            ItemR.SubItems(4).BackColor = Color.Gainsboro
                            ItemR.SubItems(6).BackColor = Color.Gainsboro
                        Next
                    End If
                    ' Only the rows of this terminal in the list are saved.
                    Dim oneDate As Date
                    Dim oneYearDay As Integer
                    For Each Item3 As System.Windows.Forms.ListViewItem In lvLogs.Items
                        If Item3.SubItems(7).Text <> ListDevicesConnection.Items(7).SubItems(2).Text Then Continue For
                        Try
                            If My.Settings.plat_form = 0 Then
                                oneDate = CDate(Item3.SubItems(5).Text)
                                ' cod_jour is the year digits followed by the day of year padded
                                ' to three digits. Day 45, for example, ends in 045, so the number
                                ' grows from one day to the next.
                                oneYearDay = CInt(oneDate.Year & (oneDate.DayOfYear).ToString.PadLeft(3, "0"))

                                mycommand.Connection = sqlcon
                                mycommand.Parameters.Clear()
                                ' As in the lookup, the values must be added in the column order
                                ' of the insert, because the markers are positional.
                                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                mycommand.Parameters.AddWithValue("@cod_soc", Item3.SubItems(0).Text)
                                mycommand.Parameters.AddWithValue("@enroll_id", Item3.SubItems(2).Text)
                                mycommand.Parameters.AddWithValue("@jour", Item3.SubItems(5).Text)
                                mycommand.Parameters.AddWithValue("@heure", Item3.SubItems(6).Text)
                                mycommand.Parameters.AddWithValue("@num_point", Item3.SubItems(7).Text)
                                mycommand.Parameters.AddWithValue("@cod_jour", oneYearDay.ToString)
                                mycommand.ExecuteNonQuery()
                                mycommand.Parameters.Clear()

                            ElseIf My.Settings.plat_form = 1 Then

                                ORAcommand.Connection = sqlORA
                                ORAcommand.Parameters.Clear()
                                ' The Oracle insert binds by name with the colon prefix, fills REF
                                ' and IND with '0', and sends no day code.
                                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                ORAcommand.Parameters.AddWithValue("cod_soc", Item3.SubItems(0).Text)
                                ORAcommand.Parameters.AddWithValue("num_carte", Item3.SubItems(2).Text)
                                ORAcommand.Parameters.AddWithValue("jour", Item3.SubItems(5).Text)
                                ORAcommand.Parameters.AddWithValue("heure", Item3.SubItems(6).Text)
                                ORAcommand.Parameters.AddWithValue("num_point", Item3.SubItems(7).Text)
                                ORAcommand.ExecuteNonQuery()
                                ORAcommand.Parameters.Clear()

                            ElseIf My.Settings.plat_form = 2 Then
                            End If
                            ' The save status cell turns dark sea green when the insert succeeds
                            ' and salmon when it throws. The exception is caught per row, so one
                            ' failed insert does not stop the remaining rows.
                            Item3.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            Item3.SubItems(8).BackColor = Color.Salmon
                        End Try
                    Next
                Else
                    Me.Cursor = Cursors.Default
                    ' GetLastError separates a real failure, whose nonzero code is shown, from an
                    ' empty device log, which reports code 0.
                    axCZKEM8.GetLastError(idwErrorCode)
                    If idwErrorCode <> 0 Then
                        If GetMessageBox = True Then
                            MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                        End If
                    Else
                        If GetMessageBox = True Then
                            MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                        End If
                    End If
                End If
                Finally
                CloseReaders()
                axCZKEM8.EnableDevice(iMachineNumber8, True)
                Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reports status 6 of GetDeviceStatus as the number of records on the device, with the device
    ''' disabled around the query. On failure it shows the last error code. Unlike the log reader,
    ''' these messages are shown whatever GetMessageBox is.
    ''' </summary>
    Private Sub LinkRecordCount8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        Dim idwErrorCode As Integer
        Dim iValue As Integer
        axCZKEM8.EnableDevice(iMachineNumber8, False) 'disable the device
        If axCZKEM8.GetDeviceStatus(iMachineNumber8, 6, iValue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " + iValue.ToString, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            axCZKEM8.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        End If
        axCZKEM8.EnableDevice(iMachineNumber8, True) 'enable the device

    End Sub

    Private Sub LinkClearGLog8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        ' The clear only goes on if Checker is True after FrmConnection closes; otherwise the
        ' handler ends before the confirmation prompt.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Dim idwErrorCode As Integer
            ' This terminal's list rows and the real-time panel are cleared as soon as the user
            ' confirms, before the device call and whatever its result.
            If lvLogs.Items.Count <> 0 Then
                For Each Item1 As System.Windows.Forms.ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If Item1.SubItems(7).Text = ListDevicesConnection.Items(7).SubItems(2).Text Then Item1.Remove()
                Next
            End If
            'Reset the Recent Cell Labels
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing

            axCZKEM8.EnableDevice(iMachineNumber8, False) 'disable the device
            ' Only after ClearGLog succeeds are RefreshData and Write_Mch called, the latter with
            ' "SUPP PNT" and this terminal's value. On failure the last error code is shown
            ' instead.
            If axCZKEM8.ClearGLog(iMachineNumber8) = True Then
                axCZKEM8.RefreshData(iMachineNumber8) 'the data in the device should be refreshed
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                '## For Pointage
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(7).SubItems(2).Text)
            Else
                axCZKEM8.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
            axCZKEM8.EnableDevice(iMachineNumber8, True) 'enable the device
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' CheckDevice is set to "8" before FrmPersInfos opens modally, so the value is already in
    ''' place for the whole dialog. Nothing opens when the device is not connected.
    ''' </summary>
    Private Sub LinkPersInfos8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            CheckDevice = "8"
            FrmPersInfos.ShowDialog()
        End If
    End Sub

#End Region


End Class
