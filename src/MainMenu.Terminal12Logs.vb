' Handles menu actions for the attendance terminal held in axCZKEM12, identified by
' iMachineNumber12: reading its punch log, showing its record count, clearing its log and opening
' the staff info form. Every action first checks bIsConnected12 and stops with a message when it
' is False. They all use row 11 of ListDevicesConnection: sub-item 2 is the terminal name matched
' against column 7 of lvLogs, sub-item 7 is the company code and sub-item 6 is a colour. The log
' read loads records into the device buffer, checks activation, then pulls each record, looks up
' the staff member through OleDb or Oracle, adds a row to lvLogs and writes the rows back to the
' database. The device is disabled while it is read or queried and enabled again afterwards.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub LinkGeneralLogData12_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        ' There are two paths. When loading_enroll_read is Nothing, the log is loaded into the
        ' device buffer and the rest of the work is handed to BackgroundWorker12. Otherwise the
        ' whole read, lookup and save runs here on the UI thread.
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()

            If bIsConnected12 = False Then
                If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If

            ' sender must be a ToolStripMenuItem. Its Name chooses between reading the whole log
            ' and reading a date range.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM12.ReadGeneralLogData(iMachineNumber12)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is cleared before the modal dialog opens. The read goes on only if the
                ' flag is True once the dialog has closed.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' The range runs from 00:00:00 on the first date to 23:59:59 on the second, so
                ' both end days are included whole. Month and day are zero padded, so month 3 and
                ' day 5 give "-03-05".
                sReadLogData = axCZKEM12.ReadTimeGLogData(iMachineNumber12, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ' Activation is checked only after the device has been asked to load its records. A
            ' True ClassCon.BlCheck stops the handler before any row is shown.
            Product_Activation() 'Vérifier l'activation de produit
            If ClassCon.BlCheck = True Then Exit Sub

            'Formater le label
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"

            ' The counters are reset to zero before the worker starts, and the toolstrip stays
            ' disabled while it runs. The worker is passed the argument 0.
            BackgroundWorker12.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Me.Refresh()

            If bIsConnected12 = False Then
                If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If


            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM12.ReadGeneralLogData(iMachineNumber12)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub

                sReadLogData = axCZKEM12.ReadTimeGLogData(iMachineNumber12, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ' The activation check has the same place and effect as on the background path.
            Product_Activation() 'Vérifier l'activation de produit
            If ClassCon.BlCheck = True Then Exit Sub

            Dim sdwEnrollNumber As String = ""
            Dim Item As New ListViewItem("Items", 0)

            Dim idwErrorCode, verify_mode, in_out_mode As Integer
            Dim year, month, day, hour, minute, second, work_code As Integer

            Me.Cursor = Cursors.WaitCursor

            ' Rows already listed for this terminal are removed so that a reload does not stack
            ' copies; rows from other terminals stay. The loop walks an array snapshot because
            ' removing items from the live collection while enumerating it would throw.
            If lvLogs.Items.Count <> 0 Then
                For Each item1 As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item1.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                        item1.Remove()
                    End If
                Next
            End If

            ' The terminal is disabled for the whole read. The Finally block below enables it
            ' again even if an exception escapes.
            axCZKEM12.EnableDevice(iMachineNumber12, False)
            Try

            If (sReadLogData) Then
                ' Each call returns the next buffered record, and returns False after the last one.
                Do While axCZKEM12.SSR_GetGeneralLogData(iMachineNumber12, sdwEnrollNumber, verify_mode, in_out_mode, year, month, day, hour, minute, second, work_code)
                    Dim staff_name As String = Nothing
                    Dim sexe As String = Nothing
                    Dim staff_id As String = Nothing
                    Dim lib_srv As String = Nothing
                    Dim device_name As String = Nothing

                    ' plat_form 0 uses OleDb, whose ? placeholders are bound by position. The
                    ' order of AddWithValue calls must therefore match the order of the ? marks,
                    ' and the parameter names have no effect.
                    If My.Settings.plat_form = 0 Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' In single-company mode the lookup is filtered by the company code from
                        ' row 11. In multi-company mode COD_SOC is read as a fifth column and
                        ' later fills the first list column.
                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(11).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        End If
                        SQLread = mycommand.ExecuteReader
                        ' If several staff rows match, the last one wins. If none match, the
                        ' fields stay Nothing, so the row shows a blank name and gets image index
                        ' 2.
                        Do While SQLread.Read = True
                            staff_name = SQLread(0).ToString
                            sexe = SQLread(1).ToString
                            staff_id = SQLread(2).ToString
                            lib_srv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then device_name = SQLread(4).ToString
                        Loop
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' The Oracle path binds named :parameters and always filters by the row 11
                        ' company code. The enroll number is left padded with zeros to
                        ' matricule_length, so "42" with a length of 6 becomes "000042".
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(11).SubItems(7).Text)
                        ORAcommand.Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read = True
                            staff_name = SQLReadORA(0).ToString
                            sexe = SQLReadORA(1).ToString
                            lib_srv = SQLReadORA(2).ToString
                        Loop
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If
                    ' Columns: 0 company, 1 staff ID, 2 enroll number, 3 name, 4 service label
                    ' (held in lib_srv), 5 date dd/MM/yyyy, 6 time HH:mm, 7 terminal name, 8 save
                    ' status. The insert and colouring code below reads these positions.
                    With lvLogs
                        ' The company column takes the row 11 code unless multi-company mode is on
                        ' with OleDb. In that case it takes the COD_SOC returned by the lookup.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(11).SubItems(7).Text)
                        Else
                            .Items.Add(device_name)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(staff_id)
                            ElseIf My.Settings.plat_form = 1 Then
                                ' Oracle does not return a staff ID, so column 1 shows the padded
                                ' enroll number used in the lookup.
                                .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If
                            .Add(sdwEnrollNumber.ToString)
                            .Add(staff_name)
                            .Add(lib_srv)
                            ' Day 5 of month 3 is shown as "05/03/" followed by the year. The time
                            ' keeps hours and minutes only and drops the seconds.
                            .Add(day.ToString("00") & "/" & month.ToString("00") & "/" & year.ToString)
                            .Add(hour.ToString("00") & ":" & minute.ToString("00"))
                            .Add(ListDevicesConnection.Items(11).SubItems(2).Text)
                            .Add("")
                            ' The sex value picks the row icon: "Homme" or "M" gives 0, "Femme" or
                            ' "F" gives 1, and anything else, including no match, gives 2.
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

                ' The terminal colour is read as three 3-digit groups, so "255128000" becomes RGB
                ' 255, 128, 0. UseItemStyleForSubItems must be False, or sub-item colours and
                ' fonts are not drawn.
                If lvLogs.Items.Count <> 0 Then
                    For Each item1 As ListViewItem In lvLogs.Items
                        If item1.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(11).SubItems(6).Text.Substring(6, 3)))
                        End If
                        ' Names that were found in the database are shown in bold.
                        If Not item1.SubItems(3).Text = Nothing Then
                            item1.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' The newest row is scrolled into view and its name cell turned sky blue, and the
                ' other rows are reset to white.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each item1 As ListViewItem In lvLogs.Items
                    item1.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 of every row, from any terminal, are shaded grey.
                If lvLogs.Items.Count <> 0 Then
                    For Each item1 As ListViewItem In lvLogs.Items
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(0).BackColor = Color.Gainsboro
                        item1.SubItems(2).BackColor = Color.Gainsboro
                        item1.SubItems(4).BackColor = Color.Gainsboro
                        item1.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                For Each item1 As ListViewItem In lvLogs.Items
                    ' Only rows from this terminal are written; rows from other terminals are
                    ' skipped.
                    If item1.SubItems(7).Text <> ListDevicesConnection.Items(11).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' CDate reads the dd/MM/yyyy text according to the current culture.
                            ' cod_jour is the year followed by the day of the year padded to three
                            ' digits, so day 45 gives the year digits then 045, taken as one
                            ' integer.
                            Dim d = (CDate(item1.SubItems(5).Text))
                            Dim jour As Integer = CInt(d.Year & d.DayOfYear.ToString.PadLeft(3, "0"c))
                            mycommand.Connection = sqlcon
                            mycommand.Parameters.Clear()
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            mycommand.Parameters.AddWithValue("@cod_soc", item1.SubItems(0).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", item1.SubItems(2).Text)
                            mycommand.Parameters.AddWithValue("@jour", item1.SubItems(5).Text)
                            mycommand.Parameters.AddWithValue("@heure", item1.SubItems(6).Text)
                            mycommand.Parameters.AddWithValue("@num_point", item1.SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@cod_jour", CStr(jour))
                            ' The Finally clears the parameters even when the insert throws, so
                            ' the next row starts with an empty list. The exception still reaches
                            ' the Catch below.
                            Try
                                mycommand.ExecuteNonQuery()
                            Finally
                                mycommand.Parameters.Clear()
                            End Try
                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            ORAcommand.Parameters.AddWithValue("cod_soc", item1.SubItems(0).Text)
                            ORAcommand.Parameters.AddWithValue("num_carte", item1.SubItems(2).Text)
                            ORAcommand.Parameters.AddWithValue("jour", item1.SubItems(5).Text)
                            ORAcommand.Parameters.AddWithValue("heure", item1.SubItems(6).Text)
                            ORAcommand.Parameters.AddWithValue("num_point", item1.SubItems(7).Text)
                            Try
                                ORAcommand.ExecuteNonQuery()
                            Finally
                                ORAcommand.Parameters.Clear()
                            End Try
                        ElseIf My.Settings.plat_form = 2 Then

                        End If
                        ' Column 8 turns green when no exception was raised for the row. It turns
                        ' salmon on any exception, and the loop then moves on to the next row.
                        item1.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        item1.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next
            Else
                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' The read returned False. An error code of 0 is reported as an empty device, and
                ' any other code is shown to the user.
                axCZKEM12.GetLastError(idwErrorCode)
                If (Not idwErrorCode = 0) Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If
            Finally
            ' This runs on both the success and the failure path and after exceptions, so the
            ' device is enabled again and the cursor restored.
            CloseReaders()
            axCZKEM12.EnableDevice(iMachineNumber12, True)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        End If
    End Sub

    Private Sub LinkRecordCount12_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim idwErrorCode As Integer
        Dim iValue As Integer
        Me.Refresh()

        If bIsConnected12 = False Then
            ' Unlike the log read, this message and the ones below are shown without checking
            ' GetMessageBox.
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        iValue = 0

        axCZKEM12.EnableDevice(iMachineNumber12, False) 'disable the device
        ' When GetDeviceStatus succeeds with status 6, iValue holds the number shown as the punch
        ' count. On failure the device error code is fetched and shown.
        If (axCZKEM12.GetDeviceStatus(iMachineNumber12, 6, iValue)) Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM12.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        axCZKEM12.EnableDevice(iMachineNumber12, True) 'enable the device
    End Sub


    Private Sub LinkClearGLog12_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim idwErrorCode As Integer
        Me.Refresh()
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' The modal FrmConnection has to leave Checker True, or nothing is cleared.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub

        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' The listed rows for this terminal are removed once the user confirms, before it is
            ' known whether ClearGLog succeeds. The real-time panel is reset to its empty state at
            ' the same time.
            If lvLogs.Items.Count <> 0 Then
                For Each item1 As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item1.SubItems(7).Text = ListDevicesConnection.Items(11).SubItems(2).Text Then
                        item1.Remove()
                    End If
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            axCZKEM12.EnableDevice(iMachineNumber12, False)
            ' RefreshData follows a successful clear. Write_Mch is called with the "SUPP PNT" tag
            ' and the terminal name only on that success path.
            If (axCZKEM12.ClearGLog(iMachineNumber12)) Then
                axCZKEM12.RefreshData(iMachineNumber12)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(11).SubItems(2).Text)
            Else
                axCZKEM12.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM12.EnableDevice(iMachineNumber12, True)

        Else
            Exit Sub
        End If
    End Sub

    Private Sub LinkPersInfos12_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' CheckDevice holds "12" while the modal staff info form is open.
        CheckDevice = "12"
        FrmPersInfos.ShowDialog()
    End Sub

End Class
