' Event handlers for one time-clock terminal, the 18th connection: reading its attendance log,
' counting its records, clearing them and opening the personnel dialog. A log read either hands
' off to BackgroundWorker18 or runs inline. The inline path disables the device, pulls each record
' through the zkemkeeper control, looks up the person in SQL or Oracle depending on
' My.Settings.plat_form, adds a row to lvLogs, then inserts every row of this terminal into the
' attendance table. Handlers share form state: bIsConnected18, iMachineNumber18, axCZKEM18, the
' shared command and reader objects, and row 17 of ListDevicesConnection, which holds this
' terminal's label, company code and colour.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Data.SqlClient
Imports zkemkeeper
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Badge Information"
    ''' <summary>
    ''' Fills lvLogs with this terminal's attendance records and stores them, picking either the
    ''' whole log or a date range from the name of the menu item that raised the event.
    ''' </summary>
    Private Sub LinkGeneralLogData18_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As Integer
        Dim idwEnrollNumber As Integer, idwEMachineNumber As Integer, idwVerifyMode As Integer, idwInOutMode As Integer, idwYear As Integer, idwMonth As Integer, idwDay As Integer, idwHour As Integer, idwMinute As Integer
        ' With loading_enroll_read unset, the read is handed to BackgroundWorker18. Otherwise it
        ' runs inline on the UI thread below.
        If My.Settings.loading_enroll_read = Nothing Then
            ' Both branches repeat the same connection check, the same read choice and the same
            ' activation check, so a change to one must be copied to the other.
            Me.Refresh()
            If bIsConnected18 = False Then
                ' In this handler the warning is shown only when GetMessageBox is True, but the
                ' connection check always stops the read.
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                Exit Sub
            End If
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                ' sReadLogData is a form field holding the Boolean result of the read call. If the
                ' sender matches neither item name, it keeps the value from an earlier read.
                sReadLogData = axCZKEM18.ReadGeneralLogData(iMachineNumber18)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the dialog so that a dialog closed without confirming
                ' leaves it False and ends the read.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then
                    Exit Sub
                End If
                ' Builds "yyyy-MM-dd HH:mm:ss" bounds covering whole days, from 00:00:00 on the
                ' first chosen date to 23:59:59 on the second. Month 3 and day 7 are padded to
                ' "03" and "07".
                sReadLogData = axCZKEM18.ReadTimeGLogData(iMachineNumber18, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            ' Product_Activation runs after the device read but before anything is shown. When it
            ' sets ClassCon.BlCheck, the handler stops with no rows added.
            Call Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If
            '##############################################################################################
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            ' Argument 0 is passed to the worker. The toolbar is disabled and the loading panel
            ' shown while it runs.
            BackgroundWorker18.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Me.Refresh()
            If bIsConnected18 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                Exit Sub
            End If
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM18.ReadGeneralLogData(iMachineNumber18)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then
                    Exit Sub
                End If
                sReadLogData = axCZKEM18.ReadTimeGLogData(iMachineNumber18, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            Call Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If
            Dim sdwEnrollNumber As String = ""
            Dim lvi1 As New ListViewItem("Items", 0)
            Me.Cursor = Cursors.WaitCursor
            ' Comparing Count with Nothing tests for zero, so an empty list skips the cleanup.
            If lvLogs.Items.Count = Nothing Then
            Else
                Dim lvi As ListViewItem
                ' Removes this terminal's earlier rows, matched on column 7 against its label, so
                ' a re-read does not duplicate them. The loop walks an array copy so that removing
                ' items does not disturb it.
                For Each lvi In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If lvi.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then
                        lvi.Remove()
                    End If
                Next
            End If
            ' The device is disabled during the read, and the Finally block turns it back on
            ' whatever happens inside the Try.
            axCZKEM18.EnableDevice(iMachineNumber18, False)
            Try
            If sReadLogData Then
                ' Each call returns the next record held by the read above, filling the ByRef
                ' arguments. The loop ends when the call returns False.
                While axCZKEM18.SSR_GetGeneralLogData(iMachineNumber18, sdwEnrollNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwEMachineNumber, idwEnrollNumber)
                    Dim MchPers, SexPers, MatPers, TkMch, LibSrv As String
                    MchPers = Nothing
                    SexPers = Nothing
                    MatPers = Nothing
                    LibSrv = Nothing
                    TkMch = Nothing
                    If My.Settings.plat_form = 0 Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' When single-company mode is unset, the lookup is limited to this
                        ' terminal's company code. Otherwise any company matches, and COD_SOC is
                        ' read as a fifth column to become the row's first column.
                        If My.Settings.multi_cmp_mode = Nothing Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        End If
                        SQLread = mycommand.ExecuteReader

                        ' If several people match, the last row read wins. If none match, the
                        ' fields stay Nothing and the row is added with empty name, service and
                        ' sex.
                        While SQLread.Read
                            MchPers = SQLread(0).ToString
                            SexPers = SQLread(1).ToString
                            MatPers = SQLread(2).ToString
                            LibSrv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                TkMch = SQLread(4).ToString
                            End If
                        End While
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                        '*********************Oracle retrieving data**********************************************************************
                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                        ' Oracle matches on MAT_PERS, so the enroll number is left-padded with
                        ' zeros to matricule_length. For example "42" with length 6 becomes
                        ' "000042".
                        ORAcommand.Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            MchPers = SQLReadORA(0).ToString
                            SexPers = SQLReadORA(1).ToString
                            LibSrv = SQLReadORA(2).ToString
                        End While
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then


                    End If
                    With lvLogs
                        ' Column 0 holds the company code. It is the terminal's own code in
                        ' single-company mode or on Oracle, otherwise the COD_SOC returned by the
                        ' lookup.
                        If My.Settings.multi_cmp_mode = Nothing Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(17).SubItems(7).Text)
                        Else
                            .Items.Add(TkMch)
                        End If
                        ' Sub-items added here give the column layout used below: 1 matricule, 2
                        ' enroll number, 3 name, 4 service, 5 date dd/MM/yyyy, 6 time HH:mm, 7
                        ' terminal label, 8 an empty status cell.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(MatPers)
                            Else
                                If My.Settings.plat_form = 1 Then
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                ElseIf My.Settings.plat_form = 2 Then
                                    .Add("")
                                End If
                            End If
                            .Add(sdwEnrollNumber.ToString)

                            .Add(MchPers)
                            .Add(LibSrv)
                            .Add(idwDay.ToString("00") & "/" & idwMonth.ToString("00") & "/" & idwYear.ToString)
                            .Add(idwHour.ToString("00") & ":" & idwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(17).SubItems(2).Text)
                            .Add("")
                            ' The sex text picks the row icon: 0 for "Homme" or "M", 1 for "Femme"
                            ' or "F", 2 for anything else, including no match.
                            If SexPers = "Homme" Or SexPers = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf SexPers = "Femme" Or SexPers = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                End While
                If lvLogs.Items.Count = Nothing Then

                Else
                    Dim lvi3 As ListViewItem
                    For Each lvi3 In lvLogs.Items
                        If lvi3.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then
                            lvi3.UseItemStyleForSubItems = False
                            ' Column 6 of the terminal row holds nine digits read as three
                            ' three-digit colour parts. For example "255128000" gives red 255,
                            ' green 128, blue 0, which the implicit string-to-integer conversion
                            ' passes to FromArgb.
                            lvi3.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(17).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(17).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(17).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' A non-empty name marks a record whose person was found, and that name is
                        ' set in bold. An empty string compares equal to Nothing here.
                        If lvi3.SubItems(3).Text <> Nothing Then
                            lvi3.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' The newest row is scrolled into view and highlighted, and every other row
                ' loses its highlight.
                If lvLogs.Items.Count > 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each lvi4 As ListViewItem In lvLogs.Items
                    lvi4.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                ' Columns 0, 2, 4 and 6 of every row get a grey background.
                ' UseItemStyleForSubItems must be False, or per-cell colours are ignored.
                If lvLogs.Items.Count = Nothing Then

                Else
                    Dim lvi2 As ListViewItem
                    For Each lvi2 In lvLogs.Items
                        lvi2.UseItemStyleForSubItems = False
                        lvi2.SubItems(0).BackColor = Color.Gainsboro
                        lvi2.SubItems(2).BackColor = Color.Gainsboro
                        lvi2.SubItems(4).BackColor = Color.Gainsboro
                        lvi2.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                Dim lvi As ListViewItem
                For Each lvi In lvLogs.Items
                    ' Only rows of this terminal are inserted, so rows from other terminals
                    ' already in lvLogs are not written again.
                    If lvi.SubItems(7).Text <> ListDevicesConnection.Items(17).SubItems(2).Text Then
                        Continue For
                    End If
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' The dd/MM/yyyy text is parsed back with the current culture's date
                            ' order before building the day code.
                            Dim dtt As Date = CDate(lvi.SubItems(5).Text)
                            ' The day code is the year followed by the day of the year padded to
                            ' three digits, so the 5th day of a year gives that year followed by
                            ' "005".
                            Dim vcod_jour As Integer = CInt(dtt.Year & dtt.DayOfYear.ToString.PadLeft(3, "0"))
                            mycommand.Connection = sqlcon
                            mycommand.Parameters.Clear()
                            ' Each row is written with its own ExecuteNonQuery. The mouchard
                            ' column is always given the literal 'A'.
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            mycommand.Parameters.AddWithValue("@cod_soc", lvi.SubItems(0).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", lvi.SubItems(2).Text)
                            mycommand.Parameters.AddWithValue("@jour", lvi.SubItems(5).Text)
                            mycommand.Parameters.AddWithValue("@heure", lvi.SubItems(6).Text)
                            mycommand.Parameters.AddWithValue("@num_point", lvi.SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@cod_jour", vcod_jour.ToString)
                            mycommand.ExecuteNonQuery()
                            mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            ORAcommand.Parameters.AddWithValue("cod_soc", lvi.SubItems(0).Text)
                            ORAcommand.Parameters.AddWithValue("num_carte", lvi.SubItems(2).Text)
                            ORAcommand.Parameters.AddWithValue("jour", lvi.SubItems(5).Text)
                            ORAcommand.Parameters.AddWithValue("heure", lvi.SubItems(6).Text)
                            ORAcommand.Parameters.AddWithValue("num_point", lvi.SubItems(7).Text)
                            ORAcommand.ExecuteNonQuery()
                            ORAcommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 2 Then

                        End If
                        ' Column 8 shows the outcome per row: green after a successful insert,
                        ' salmon if any exception is thrown. The loop then goes on to the next
                        ' row.
                        lvi.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        lvi.SubItems(8).BackColor = Color.Salmon
                    End Try

                Next


            Else
                Me.Cursor = Cursors.Default
                ' A False read result is told apart by the last device error. A non-zero code is
                ' reported as a failure, while zero is reported as an empty log.
                axCZKEM18.GetLastError(result)
                If result <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & result, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                    End If
                End If
            End If
            Finally
            ' Runs after success, an empty log or an exception: open readers are closed, the
            ' device is re-enabled and the cursor restored.
            CloseReaders()
            axCZKEM18.EnableDevice(iMachineNumber18, True)

            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the number of attendance records reported by the device status call, keeping the
    ''' device disabled only for that call.
    ''' </summary>
    Private Sub LinkRecordCount18_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim result As Integer
        Dim dwRecordCount As Integer
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        dwRecordCount = 0
        axCZKEM18.EnableDevice(iMachineNumber18, False)
        ' GetDeviceStatus fills dwRecordCount by reference. On False, the last error code is
        ' fetched and shown in its place.
        If axCZKEM18.GetDeviceStatus(iMachineNumber18, 6, dwRecordCount) Then
            MsgBox("Le nombre de pointages dans la machine est " & dwRecordCount.ToString, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            axCZKEM18.GetLastError(result)
            MsgBox("L'opération a échoué,Code d'erreur = " & result, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        End If
        axCZKEM18.EnableDevice(iMachineNumber18, True)
    End Sub

    ''' <summary>
    ''' Erases every attendance record on the device after a password dialog and a yes/no
    ''' confirmation, and clears this terminal's rows and the real-time panel.
    ''' </summary>
    Private Sub LinkClearGLog18_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As Integer
        Me.Refresh()
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If

        ' FrmConnection must set Checker to True for the deletion to go ahead. Any other result
        ' leaves the handler without changing anything.
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        '##############################END GETING PASSWORD######################################
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' This terminal's rows are removed from lvLogs before the device is cleared, using the
            ' same array-copy loop as the read.
            If lvLogs.Items.Count = Nothing Then

            Else
                Dim lvi As ListViewItem
                For Each lvi In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If lvi.SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text Then
                        lvi.Remove()
                    End If
                Next
            End If
            ' The real-time display is reset to its idle image, with its list, label and photo
            ' cleared.
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            axCZKEM18.EnableDevice(iMachineNumber18, False)
            ' After a successful clear, RefreshData is called on the device and the action is
            ' logged through Write_Mch under "SUPP PNT" with the terminal label.
            If axCZKEM18.ClearGLog(iMachineNumber18) Then
                axCZKEM18.RefreshData(iMachineNumber18)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                Call Write_Mch("SUPP PNT", ListDevicesConnection.Items(17).SubItems(2).Text)
            Else
                axCZKEM18.GetLastError(result)
                MsgBox("L'opération a échoué,Code d'erreur = " & result, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
            axCZKEM18.EnableDevice(iMachineNumber18, True)
        Else
            Exit Sub
        End If
    End Sub
    Private Sub LinkPersInfos18_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        ' CheckDevice tells FrmPersInfos which terminal the dialog is working against. It must be
        ' set before ShowDialog.
        CheckDevice = "18"
        FrmPersInfos.ShowDialog()
    End Sub
#End Region
End Class
