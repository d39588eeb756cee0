' Handles the menu actions for the device held in axCZKEM14 under machine number iMachineNumber14,
' whose settings sit in row 13 of ListDevicesConnection (sub-item 2 is its label, 6 a colour code,
' 7 the company code). The log handler loads the device's records, either all of them or a chosen
' date range. It then either hands the work to BackgroundWorker14 or, on the UI thread, looks up
' each enroll number in the OLE DB or Oracle database picked by plat_form, fills lvLogs and
' inserts each row. The other handlers show a record count, erase the device log after
' FrmConnection and a confirmation, and open FrmPersInfos for this device. Device reads and erases
' are bracketed by EnableDevice False then True.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Data.OracleClient
Imports System.Security.Cryptography

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region


    ''' <summary>
    ''' Loads this device's log and puts it into lvLogs and the database. Both branches share the
    ''' same connection check, read selection and activation check, and differ only in where the
    ''' rest of the work runs. The shared fields sReadLogData, blCheck and the command and reader
    ''' objects are reused across calls.
    ''' </summary>
    Private Sub LinkGeneralLogData14_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        ' When loading_enroll_read is Nothing, the read is handed to BackgroundWorker14. Otherwise
        ' the whole read, lookup and insert run here on the UI thread.
        If My.Settings.loading_enroll_read = Nothing Then
            Refresh()
            ' MsgBox calls in this handler appear only when GetMessageBox is True, so with it
            ' False a disconnected device makes the click do nothing.
            If bIsConnected14 = False Then
                If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            ' The sender's Name picks the read. Any other name leaves sReadLogData as it was from
            ' an earlier call, and a sender that is not a ToolStripMenuItem makes DirectCast
            ' throw.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM14.ReadGeneralLogData(iMachineNumber14)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                ' FrmReadLogDataDate must set blCheck to True for the read to go on; otherwise the
                ' handler returns with nothing read.
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Both dates become yyyy-MM-dd HH:mm:ss text, the first from 00:00:00 and the last
                ' to 23:59:59, so both end days are covered whole; month 3 is written "03" by the
                ' "00" format.
                sReadLogData = axCZKEM14.ReadTimeGLogData(iMachineNumber14, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", _
                                                          CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            ' Product_Activation runs after the device read, and ClassCon.BlCheck True stops the
            ' handler before anything is shown or stored.
            Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            ' The loading panel and counters are reset before the worker starts, and ToolStrip2 is
            ' disabled so no second run can be started while BackgroundWorker14 is busy, which
            ' would make RunWorkerAsync throw.
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 " & "ligne(s)"
            LblWriteCount.Text = "0/0 " & "ligne(s)"
            BackgroundWorker14.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Refresh()
            If bIsConnected14 = False Then
                If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM14.ReadGeneralLogData(iMachineNumber14)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM14.ReadTimeGLogData(iMachineNumber14, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", _
                                                          CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            ' Out variables that SSR_GetGeneralLogData overwrites for each record.
            Dim sdwEnrollNumber As String = ""
            Dim Year As Integer
            Dim Month As Integer
            Dim Day As Integer
            Dim Hour As Integer
            Dim Minute As Integer
            Dim Second As Integer
            Dim sdwVerifyMode As Integer
            Dim sdwInOutMode As Integer
            Dim Workcode As Integer
            Dim Idwerrorcode As Integer
            Dim j_day As Integer
            Dim Item As New ListViewItem("Items", 0)
            Me.Cursor = Cursors.WaitCursor
            ' Rows already listed for this device (sub-item 7 equal to its label) are removed so a
            ' second read does not duplicate them; rows of other devices stay. Looping over a
            ' ToArray copy lets Remove run without changing the collection being enumerated.
            If lvLogs.Items.Count <> 0 Then
                For Each lv As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If lv.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then lv.Remove()
                Next
            End If
            ' The device stays disabled for the whole read; the Finally block re-enables it even
            ' when a lookup or insert throws.
            axCZKEM14.EnableDevice(iMachineNumber14, False)
            Try
            If sReadLogData Then
                ' Each call returns one record in the out variables, and the loop ends when it
                ' returns False.
                Do While axCZKEM14.SSR_GetGeneralLogData(iMachineNumber14, sdwEnrollNumber, sdwVerifyMode, sdwInOutMode, Year, Month, Day, Hour, Minute, Second, Workcode)
                    ' Reset for every record so one with no database match does not inherit the
                    ' previous employee's values.
                    Dim nom_pers As String = Nothing
                    Dim sexe As String = Nothing
                    Dim mat As String = Nothing
                    Dim srv As String = Nothing
                    Dim soc As String = Nothing
                    If My.Settings.plat_form = 0 Then
                        ' OLE DB "?" parameters are positional, so the AddWithValue order must
                        ' match the placeholders.
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' In single-company mode the match is limited to this device's company
                        ' code; in multi-company mode only the enroll id is matched and the
                        ' company is read back as a fifth column.
                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where " & _
                                        "COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(13).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        End If
                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the last one read wins; with none, the values
                        ' stay Nothing.
                        Do While SQLread.Read()
                            nom_pers = SQLread(0).ToString
                            sexe = SQLread(1).ToString
                            mat = SQLread(2).ToString
                            srv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                soc = SQLread(4).ToString
                            End If
                        Loop
                        SQLread.Close()
                        mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ' The name is the surname and first name joined by a space, and the
                        ' service comes from a subquery on SERVICE by company and service code.
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and " & _
                                            "PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc " & _
                                            "and MAT_PERS =:mat_pers"
                        ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(13).SubItems(7).Text)
                        ' The enroll number is left-padded with zeros to matricule_length, so "42"
                        ' with a length of 6 becomes "000042"; a longer number is kept unchanged.
                        ORAcommand.Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))

                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read()
                            nom_pers = SQLReadORA(0).ToString
                            sexe = SQLReadORA(1).ToString
                            srv = SQLReadORA(2).ToString
                        Loop
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 2 Then


                    End If

                    With lvLogs

                        ' In multi-company mode (but for plat_form 1) the company comes from the
                        ' lookup and is Nothing when no employee matched.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(13).SubItems(7).Text)
                        Else
                            .Items.Add(soc)
                        End If

                        ' Sub-items are, in order: 0 company, 1 matricule, 2 enroll number, 3
                        ' name, 4 service, 5 date, 6 time, 7 device label, 8 insert status. The
                        ' styling and insert code below read them by these indexes.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(mat)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(sdwEnrollNumber.ToString)
                            .Add(nom_pers)
                            .Add(srv)
                            ' Day 5 and month 3 give "05/03/" followed by the four-digit year, and
                            ' the time keeps hours and minutes only, so seconds are dropped.
                            .Add(Day.ToString("00") & "/" & Month.ToString("00") & "/" & Year.ToString)
                            .Add(Hour.ToString("00") & ":" & Minute.ToString("00"))
                            .Add(ListDevicesConnection.Items(13).SubItems(2).Text)
                            .Add("")


                            ' Any other sexe value, or no match, gets image 2.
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
                    For Each lv As ListViewItem In lvLogs.Items
                        If lv.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then
                            ' The device colour is three three-digit groups in sub-item 6, so
                            ' "255128000" gives red 255, green 128, blue 0; a shorter string makes
                            ' Substring throw. UseItemStyleForSubItems must be False for a
                            ' sub-item colour to show.
                            lv.UseItemStyleForSubItems = False : lv.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(6, 3)))
                        End If
                        ' Names are shown in bold; rows with no name keep the normal font.
                        If lv.SubItems(3).Text <> Nothing Then lv.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                ' The last row added is scrolled into view and highlighted. The highlight is
                ' cleared from the other rows.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each lv As ListViewItem In lvLogs.Items
                    lv.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                ' Sub-items 0, 2, 4 and 6 are shaded grey on every row, giving alternate grey and
                ' white columns.
                If lvLogs.Items.Count <> 0 Then
                    For Each Line As ListViewItem In lvLogs.Items
                        With Line
                            .UseItemStyleForSubItems = False
                            .SubItems(0).BackColor = Color.Gainsboro
                            .SubItems(2).BackColor = Color.Gainsboro
                            .SubItems(4).BackColor = Color.Gainsboro
                            .SubItems(6).BackColor = Color.Gainsboro
                        End With
                    Next
                End If

                ' Every row of this device in the list is inserted; rows from other devices that
                ' were kept above are skipped.
                For Each ItemLines As ListViewItem In lvLogs.Items
                    ' Only rows whose sub-item 7 matches this device's label are inserted.
                    If ItemLines.SubItems(7).Text <> ListDevicesConnection.Items(13).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' The date text is read back with CDate under the current culture. The
                            ' day code joins the year with the day of year padded to three digits,
                            ' so the 36th day of the year gives the year followed by "036".
                            Dim YearLog As Date = CDate(ItemLines.SubItems(5).Text)
                            j_day = CInt(YearLog.Year & YearLog.DayOfYear.ToString.PadLeft(3, "0"c))

                            mycommand.Connection = sqlcon
                            mycommand.Parameters.Clear()
                            ' OLE DB placeholders are positional, so the seven values must stay in
                            ' this order; the last column is fixed to 'A'.
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            mycommand.Parameters.AddWithValue("@cod_soc", ItemLines.SubItems(0).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", ItemLines.SubItems(2).Text)
                            mycommand.Parameters.AddWithValue("@jour", ItemLines.SubItems(5).Text)
                            mycommand.Parameters.AddWithValue("@heure", ItemLines.SubItems(6).Text)
                            mycommand.Parameters.AddWithValue("@num_point", ItemLines.SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@cod_jour", CStr(j_day))
                            mycommand.ExecuteNonQuery()
                            mycommand.Parameters.Clear()

                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ' REF and IND are always written as '0'.
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            ORAcommand.Parameters.AddWithValue("cod_soc", ItemLines.SubItems(0).Text)
                            ORAcommand.Parameters.AddWithValue("num_carte", ItemLines.SubItems(2).Text)
                            ORAcommand.Parameters.AddWithValue("jour", ItemLines.SubItems(5).Text)
                            ORAcommand.Parameters.AddWithValue("heure", ItemLines.SubItems(6).Text)
                            ORAcommand.Parameters.AddWithValue("num_point", ItemLines.SubItems(7).Text)
                            ORAcommand.ExecuteNonQuery()
                            ORAcommand.Parameters.Clear()

                        ElseIf My.Settings.plat_form = 2 Then
                            ''Here you can add the connection declaration and the SQL command for INSERT in case of your 
                        End If

                        ' Sub-item 8 turns green on success and salmon on any exception, and the
                        ' loop goes on, so one failed insert does not stop the rest.
                        ItemLines.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        ItemLines.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next
            Else
                Me.Cursor = Cursors.Default
                ' After a failed read, an error code of 0 is reported as an empty device and any
                ' other code as a read failure.
                axCZKEM14.GetLastError(Idwerrorcode)
                If Idwerrorcode <> 0 Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & Idwerrorcode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If
            Finally
            ' CloseReaders runs even when a query throws, so a reader left open by an exception is
            ' closed before the next read on the shared command.
            CloseReaders()
            axCZKEM14.EnableDevice(iMachineNumber14, True)
            Me.Cursor = Cursors.Default
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Shows one device count in a message box; unlike the log handler, its messages do not depend
    ''' on GetMessageBox.
    ''' </summary>
    Private Sub LinkRecordCount14_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Refresh()
        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim lpdwRecordCount As Integer = 0
        Dim Idwerrorcode As Integer

        axCZKEM14.EnableDevice(iMachineNumber14, False)
        ' GetDeviceStatus with status item 6 fills lpdwRecordCount only when it returns True, and
        ' that value is shown as is.
        If axCZKEM14.GetDeviceStatus(iMachineNumber14, 6, lpdwRecordCount) Then
            MsgBox("Le nombre de pointages dans la machine est " & lpdwRecordCount.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            ' On failure the SDK error code is fetched and shown, and the device is still
            ' re-enabled afterwards.
            axCZKEM14.GetLastError(Idwerrorcode)
            MsgBox("L'opération a échoué,Code d'erreur = " & Idwerrorcode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM14.EnableDevice(iMachineNumber14, True)


    End Sub

    ''' <summary>
    ''' Erases the device log only after the connection check, FrmConnection setting Checker to
    ''' True, and a Yes to the confirmation.
    ''' </summary>
    Private Sub LinkClearGLog14_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Refresh()
        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then Exit Sub
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + _
                      MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Dim Idwerrorcode As Integer
                ' This device's rows are dropped from lvLogs and the real-time panel is reset
                ' before the erase, so the screen no longer shows records the device is about to
                ' lose, even if the erase then fails.
                If lvLogs.Items.Count <> 0 Then
                    For Each lv As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                        If lv.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then lv.Remove()
                    Next
                End If
                lbRTShow.Items.Clear()
                PnlRealTime.BackgroundImage = My.Resources.realtime128
                TxtLbl.Hide()
                PicPers.Image = Nothing

                axCZKEM14.EnableDevice(iMachineNumber14, False)
                ' RefreshData follows a successful ClearGLog, and Write_Mch records the erase with
                ' the device label; on failure nothing is recorded.
                If axCZKEM14.ClearGLog(iMachineNumber14) Then
                    axCZKEM14.RefreshData(iMachineNumber14)
                    MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, _
                           My.Application.Info.Title)
                    Write_Mch("SUPP PNT", ListDevicesConnection.Items(13).SubItems(2).Text)
                Else
                    axCZKEM14.GetLastError(Idwerrorcode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & Idwerrorcode, _
                           MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                axCZKEM14.EnableDevice(iMachineNumber14, True)
            Else
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only checks the connection and sets the shared CheckDevice to "14" before the modal
    ''' FrmPersInfos opens; no device call is made here.
    ''' </summary>
    Private Sub LinkPersInfos14_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        Else
            CheckDevice = "14"
            FrmPersInfos.ShowDialog()
        End If

    End Sub

End Class
