' Event handlers for the device entry held in ListDevicesConnection.Items(9), driven through
' axCZKEM10 and iMachineNumber10. They read attendance punches into lvLogs and save them to the
' configured database, show the punch count, clear the punches on the terminal, and open the
' person form. Every handler first checks bIsConnected10. The SDK calls are wrapped between
' EnableDevice(False) and EnableDevice(True). The rows in lvLogs are shared with other devices and
' are matched to this one by the device name in column 7. The database work uses mycommand on
' platform 0 and ORAcommand on platform 1.
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads punches from the terminal, either all of them or within a chosen date range, according
    ''' to the menu item that raised the event. When loading_enroll_read equals Nothing, it only
    ''' prepares the loading panel and starts BackgroundWorker10. Otherwise it fills lvLogs,
    ''' enriches the rows from the database and inserts them, all on the UI thread.
    ''' </summary>
    Private Sub LinkGeneralLogData10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()

            If bIsConnected10 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If

            ' The sender must be a ToolStripMenuItem, or the cast throws. If its name matches
            ' neither item, sReadLogData keeps whatever value it held before.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM10.ReadGeneralLogData(iMachineNumber10)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the dialog opens, so only a dialog that sets it True
                ' lets the read go ahead; cancelling leaves it False and exits.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Builds the range as "yyyy-MM-dd 00:00:00" to "yyyy-MM-dd 23:59:59", so both end
                ' days are included whole. Month 3 and day 7 are padded to "03" and "07".
                sReadLogData = axCZKEM10.ReadTimeGLogData(iMachineNumber10, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & (CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00")) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " " & "00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & (CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00")) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " " & "23:59:59")
            End If

            ' The activation check runs after the SDK read call. A failed check (ClassCon.BlCheck
            ' True) stops before anything is shown or processed.
            Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            ' Argument 0 is passed to the worker. Calling RunWorkerAsync while the worker is still
            ' busy throws InvalidOperationException.
            BackgroundWorker10.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Me.Refresh()

            If bIsConnected10 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If

            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM10.ReadGeneralLogData(iMachineNumber10)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM10.ReadTimeGLogData(iMachineNumber10, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & (CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00")) & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " " & "00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & (CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00")) & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " " & "23:59:59")
            End If

            Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub


            Dim sdwEnrollNumber As String = ""
            Dim Tp As New ListViewItem("Items", 0)

            Me.Cursor = Cursors.WaitCursor

            Dim idwYear As Integer
            Dim idwMonth As Integer
            Dim idwDay As Integer
            Dim idwHour As Integer
            Dim idwMinute As Integer
            Dim idwSecond As Integer
            Dim idwTryFlag As Integer
            Dim idwInOutMode As Integer
            Dim idwWorkcode As Integer
            Dim idwErrorCode As Integer

            ' Drops this device's earlier rows before reloading, leaving other devices' rows in
            ' place. ToArray takes a snapshot so removing items does not disturb the enumeration.
            If lvLogs.Items.Count <> 0 Then
                For Each it As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If it.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then it.Remove()
                Next
            End If
            ' The terminal is disabled for the whole read and insert. The Finally block re-enables
            ' it even if an exception escapes.
            axCZKEM10.EnableDevice(iMachineNumber10, False)
            Try
            If sReadLogData Then
                ' Pulls buffered records one at a time until the SDK returns False.
                Do While axCZKEM10.SSR_GetGeneralLogData(iMachineNumber10, sdwEnrollNumber, idwTryFlag, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode) = True

                    Dim u_name As String = Nothing
                    Dim u_sexe As String = Nothing
                    Dim u_mat As String = Nothing
                    Dim u_sector As String = Nothing
                    Dim u_cmp As String = Nothing

                    ' Looks up the person for the enroll id. If no row matches, the name, sex,
                    ' matricule, service and company stay Nothing and the row is still added with
                    ' blanks.
                    If My.Settings.plat_form = 0 Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' In single-company mode the query is filtered by this device's company
                        ' code from column 7 of its entry. In multi-company mode the company comes
                        ' back from the view as a fifth column. The parameters are added in the
                        ' same order as the ? placeholders.
                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                        End If
                        mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)

                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the last one read wins.
                        Do While SQLread.Read = True
                            u_name = SQLread(0).ToString
                            u_sexe = SQLread(1).ToString
                            u_mat = SQLread(2).ToString
                            u_sector = SQLread(3).ToString

                            If My.Settings.multi_cmp_mode = True Then u_cmp = SQLread(4).ToString
                        Loop
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ' The Oracle query joins the last and first names with a space and fetches
                        ' the service label through a correlated subquery. It matches on the
                        ' padded matricule rather than on enroll_id.
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                        ' The enroll id is left-padded with zeros to matricule_length; for
                        ' example, 42 with a length of 5 becomes "00042".
                        ORAcommand.Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read = True
                            u_name = SQLReadORA(0).ToString
                            u_sexe = SQLReadORA(1).ToString
                            u_sector = SQLReadORA(2).ToString
                        Loop
                        SQLReadORA.Close()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    ' Row columns: 0 company, 1 matricule (empty on platform 2), 2 enroll id,
                    ' 3 name, 4 service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 device name, 8
                    ' save status. The inserts below read these indexes.
                    If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                        ' Column 0 holds the company. It comes from the device entry unless
                        ' multi-company mode is on with platform 0, in which case it is the
                        ' company read from the view.
                        lvLogs.Items.Add(ListDevicesConnection.Items(9).SubItems(7).Text)
                    Else
                        lvLogs.Items.Add(u_cmp)
                    End If
                    With lvLogs.Items(lvLogs.Items.Count - 1).SubItems
                        If My.Settings.plat_form = 0 Then
                            .Add(u_mat)
                        ElseIf My.Settings.plat_form = 1 Then
                            .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        ElseIf My.Settings.plat_form = 2 Then
                            .Add("")
                        End If
                        .Add(sdwEnrollNumber.ToString)
                        .Add(u_name)
                        .Add(u_sector)
                        .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                        .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                        .Add(ListDevicesConnection.Items(9).SubItems(2).Text)
                        .Add("")
                        ' Image 0 is used for "Homme"/"M", image 1 for "Femme"/"F", and image 2
                        ' for any other value, including a person who was not found.
                        If u_sexe = "Homme" Or u_sexe = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf u_sexe = "Femme" Or u_sexe = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                Loop

                ' This pass walks every row in lvLogs, not just the rows from this device.
                If lvLogs.Items.Count <> 0 Then
                    For Each it As ListViewItem In lvLogs.Items
                        If it.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                            it.UseItemStyleForSubItems = False
                            ' The device colour is a nine-character string of three digits per
                            ' channel. For example, "255128000" gives 255, 128 and 0. A shorter
                            ' string makes Substring throw.
                            it.SubItems(7).BackColor = System.Drawing.Color.FromArgb(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(9).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(9).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' In VB, an empty string equals Nothing, so only rows with a found name
                        ' get the bold font.
                        If it.SubItems(3).Text <> Nothing Then it.SubItems(3).Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                ' Scrolls to the newest punch and marks it sky blue. The other rows are
                ' reset to white so only the latest one stays highlighted.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each it As ListViewItem In lvLogs.Items
                    it.SubItems.Item(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems.Item(3).BackColor = Color.SkyBlue
                End If

                ' Shades columns 0, 2, 4 and 6 of every row. This overrides the white set on
                ' column 4 just above, while column 3 keeps its white or sky-blue highlight.
                If lvLogs.Items.Count <> 0 Then
                    For Each it As ListViewItem In lvLogs.Items
                        it.UseItemStyleForSubItems = False
                        it.SubItems(0).BackColor = Color.Gainsboro
                        it.SubItems(2).BackColor = Color.Gainsboro
                        it.SubItems(4).BackColor = Color.Gainsboro
                        it.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' Only this device's rows in the list are written. A failed insert colours
                ' that row's column 8 salmon and moves on to the next row. A saved row turns
                ' dark sea green.
                For Each it As ListViewItem In lvLogs.Items
                    ' Rows from other devices are skipped, so they are not inserted again by this
                    ' device's load.
                    If it.SubItems(7).Text <> ListDevicesConnection.Items(9).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' The dd/MM/yyyy text is converted back to a Date using the current
                            ' culture. cod_jour is the four-digit year followed by the day of year
                            ' padded to three digits, so day 45 is appended as "045".
                            Dim d As Date = it.SubItems(5).Text
                            Dim vcod_jour As Integer = d.Year & d.DayOfYear.ToString.PadLeft(3, "0")

                            mycommand.Connection = sqlcon
                            mycommand.Parameters.Clear()
                            ' The mouchard column is always written as the literal 'A'. The day
                            ' and time go in as the display text from columns 5 and 6.
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            mycommand.Parameters.AddWithValue("@cod_soc", it.SubItems(0).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", it.SubItems(2).Text)
                            mycommand.Parameters.AddWithValue("@jour", it.SubItems(5).Text)
                            mycommand.Parameters.AddWithValue("@heure", it.SubItems(6).Text)
                            mycommand.Parameters.AddWithValue("@num_point", it.SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                            mycommand.ExecuteNonQuery()
                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ' Platform 1 writes the enroll id into NUM_CARTE, with REF and IND
                            ' fixed at '0'. Platform 2 writes nothing, yet its rows are still
                            ' coloured as saved.
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            ORAcommand.Parameters.AddWithValue("cod_soc", it.SubItems(0).Text)
                            ORAcommand.Parameters.AddWithValue("num_carte", it.SubItems(2).Text)
                            ORAcommand.Parameters.AddWithValue("jour", it.SubItems(5).Text)
                            ORAcommand.Parameters.AddWithValue("heure", it.SubItems(6).Text)
                            ORAcommand.Parameters.AddWithValue("num_point", it.SubItems(7).Text)
                            ORAcommand.ExecuteNonQuery()

                        ElseIf My.Settings.plat_form = 2 Then
                        End If
                        ' The green mark is reached only if ExecuteNonQuery did not throw. Any
                        ' exception is caught per row, so one failure does not stop the rest.
                        it.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        it.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next
            Else
                ' Reached when the initial read returned False. A non-zero code from GetLastError
                ' means the read failed; zero means the terminal holds no punches.
                Me.Cursor = Cursors.Default
                axCZKEM10.GetLastError(idwErrorCode)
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
            ' Runs on every exit from the Try, including an exception in the middle of a read, and
            ' closes the readers before the device is re-enabled.
            CloseReaders()
            axCZKEM10.EnableDevice(iMachineNumber10, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the value that GetDeviceStatus returns for status code 6 as the number of punches on
    ''' the terminal. The terminal is disabled only for the duration of the query. Unlike the read
    ''' handler, its messages ignore GetMessageBox.
    ''' </summary>
    Private Sub LinkRecordCount10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Refresh()

        Dim idwErrorCode As Integer

        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim iGLogCount As Integer = 0
        axCZKEM10.EnableDevice(iMachineNumber10, False)
        If axCZKEM10.GetDeviceStatus(iMachineNumber10, 6, iGLogCount) = True Then
            MsgBox("Le nombre de pointages dans la machine est " + iGLogCount.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM10.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM10.EnableDevice(iMachineNumber10, True)

    End Sub

    ''' <summary>
    ''' Deletes all punches stored on the terminal. It first requires FrmConnection to leave Checker
    ''' True and then a Yes confirmation. The local rows and real-time display are cleared before
    ''' ClearGLog is called, so they are gone even if the terminal call fails.
    ''' </summary>
    Private Sub LinkClearGLog10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim idwErrorCode As Integer

        Me.Refresh()

        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If

        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            If lvLogs.Items.Count <> 0 Then
                ' Removes only this device's rows, using a snapshot so the collection can be
                ' changed during the loop.
                For Each it As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If it.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then it.Remove()
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            axCZKEM10.EnableDevice(iMachineNumber10, False)
            ' After a successful clear, RefreshData is called on the terminal. Write_Mch then
            ' records "SUPP PNT" against this device's name.
            If axCZKEM10.ClearGLog(iMachineNumber10) Then
                axCZKEM10.RefreshData(iMachineNumber10)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(9).SubItems(2).Text)
            Else
                axCZKEM10.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " + idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM10.EnableDevice(iMachineNumber10, True)
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' CheckDevice is set to "10" before FrmPersInfos opens, so the form can tell which connected
    ''' terminal it is working with.
    ''' </summary>
    Private Sub LinkPersInfos10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "10"
        FrmPersInfos.ShowDialog()
    End Sub

End Class
