' Handles the attendance-log actions for one terminal, driven through the zkemkeeper object
' axCZKEM17 and the device entry at index 16 of ListDevicesConnection. Reading logs either hands
' off to BackgroundWorker17 or, on the UI thread, pulls each record from the device, looks the
' person up in the OleDb or Oracle database chosen by plat_form, appends a row to lvLogs and then
' inserts this terminal's rows into the attendance table. The other handlers report the device's
' record count, wipe its log after FrmConnection sets Checker and the user confirms, and open the
' personnel form. Each device action first checks bIsConnected17 and brackets device calls with
' EnableDevice False then True.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Drawing.Imaging
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Class ZK_06 "
#End Region
#Region " Class Temp_ZK_06 "
#End Region
#Region " Class ZK_06 Controls "
    ''' <summary>
    ''' Reached from menu items: the sender's Name picks a full read (CMSGeneralLogData) or a
    ''' date-range read (CMSGeneralLogDataDate), and both branches load the device buffer before
    ''' anything else happens.
    ''' </summary>
    Private Sub LinkGeneralLogData17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When loading_enroll_read is unset, the read runs on BackgroundWorker17. Otherwise
        ' records are read, looked up and saved on the UI thread below.
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            If bIsConnected17 = False Then
                ' Messages are shown only when GetMessageBox is true, so with it off a
                ' disconnected terminal makes the click do nothing.
                If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            If CType(sender, System.Windows.Forms.ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM17.ReadGeneralLogData(iMachineNumber17)
            ElseIf CType(sender, System.Windows.Forms.ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is cleared before the dialog and the read goes ahead only if
                ' FrmReadLogDataDate sets it back to true.
                blCheck = False : FrmReadLogDataDate.ShowDialog() : If blCheck = False Then Exit Sub
                ' The range is built as yyyy-MM-dd text, from 00:00:00 on the first chosen date to
                ' 23:59:59 on the second, so both end days are fully included.
                sReadLogData = axCZKEM17.ReadTimeGLogData(iMachineNumber17, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            ' The activation check runs after the device read call but before any UI change,
            ' worker start or database write.
            Call Product_Activation() : If ClassCon.BlCheck = True Then Exit Sub
            Me.Pic1Loading.Image = My.Resources.arrowright24 : Me.Pic2Loading.Image = Nothing : Me.Pic1A.Image = My.Resources.waitgif24 : Me.Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)" : Me.LblWriteCount.Text = "0/0 ligne(s)"
            ' Counters and loading icons are reset before the worker starts, and ToolStrip2 is
            ' disabled so another action cannot begin while it runs.
            BackgroundWorker17.RunWorkerAsync(0) : ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Me.Refresh()
            If bIsConnected17 = False Then
                If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            If CType(sender, System.Windows.Forms.ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM17.ReadGeneralLogData(iMachineNumber17)
            ElseIf CType(sender, System.Windows.Forms.ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False : FrmReadLogDataDate.ShowDialog() : If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM17.ReadTimeGLogData(iMachineNumber17, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            Call Product_Activation() : If ClassCon.BlCheck = True Then Exit Sub
            Dim sEnrollNumber As String = "", sName, sMat_pers, sSex, sService, sSqlSoc As String
            Dim iVerifyMode, iCount, vcod_jour, iReserved, iYear, iMonth, iDay, iHour, iMinute, iSecond, Result As Integer
            Dim CheckDate As Date
            Dim lviItem As New ListViewItem("Items", 0)
            Me.Cursor = Cursors.WaitCursor
            If Not Me.lvLogs.Items.Count = 0 Then
                For Each objItem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    ' Rows already listed for this terminal (column 7 holds its identifier) are
                    ' dropped before re-reading; iterating a ToArray copy lets rows be removed
                    ' inside the loop.
                    If objItem.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then objItem.Remove()
                Next
            End If
            ' The device stays disabled for the whole read and save; the Finally block re-enables
            ' it even if an exception escapes.
            axCZKEM17.EnableDevice(iMachineNumber17, False)
            Try
            If sReadLogData Then
                ' Each call fills the ByRef outputs with the next record and returns false once no
                ' records remain, ending the loop.
                While axCZKEM17.SSR_GetGeneralLogData(iMachineNumber17, sEnrollNumber, iVerifyMode, iReserved, iYear, iMonth, iDay, iHour, iMinute, iSecond, iCount)
                    ' Lookup results are reset for every record, so an enroll id with no match
                    ' gets blank fields instead of the previous person's.
                    sName = Nothing : sSex = Nothing : sMat_pers = Nothing : sService = Nothing : sSqlSoc = Nothing
                    ' plat_form 0 uses OleDb with positional ? placeholders, so parameters must be
                    ' added in the same order as they appear in the SQL.
                    If My.Settings.plat_form = 0 Then
                        With mycommand : .Connection = sqlcon : .Parameters.Clear()
                            ' In single-company mode the lookup is filtered by the terminal's
                            ' company code; in multi-company mode any company matches and COD_SOC
                            ' is read back as column 4.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(16).SubItems(7).Text)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            End If
                            .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                        End With
                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the fields of the last one read are kept.
                        While SQLread.Read
                            sName = SQLread(0).ToString : sSex = SQLread(1).ToString
                            sMat_pers = SQLread(2).ToString : sService = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then sSqlSoc = SQLread(4).ToString
                        End While : SQLread.Close() : mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        With ORAcommand : .Connection = sqlORA : .Parameters.Clear()
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(16).SubItems(7).Text)
                            ' The Oracle matricule is the enroll number left-padded with zeros to
                            ' matricule_length, e.g. "42" with length 6 becomes "000042".
                            .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            sName = SQLReadORA(0).ToString : sSex = SQLReadORA(1).ToString
                            sService = SQLReadORA(2).ToString
                        End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If
                    With lvLogs
                        ' The company column comes from the terminal entry except in multi-company
                        ' mode on plat_form 0, where it is the COD_SOC read from the lookup, which
                        ' stays Nothing when no person matched.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(16).SubItems(7).Text)
                        Else
                            .Items.Add(sSqlSoc)
                        End If
                        ' Column layout relied on by the save loop below: 0 company, 1 matricule,
                        ' 2 enroll id, 3 name, 4 service, 5 date dd/MM/yyyy, 6 time HH:mm, 7
                        ' terminal identifier, 8 save status.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(sMat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If
                            .Add(sEnrollNumber.ToString) : .Add(sName) : .Add(sService)
                            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString) : .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(16).SubItems(2).Text) : .Add("")
                            ' Image 0 is used for "Homme" or "M", 1 for "Femme" or "F", and 2 for
                            ' anything else, including an unmatched person.
                            If sSex = "Homme" Or sSex = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sSex = "Femme" Or sSex = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                End While
                If Not lvLogs.Items.Count = 0 Then
                    For Each objItem As ListViewItem In lvLogs.Items
                        If objItem.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                            objItem.UseItemStyleForSubItems = False
                            ' The terminal colour is stored as nine digits, three per channel,
                            ' e.g. "255128000" gives red 255, green 128, blue 0.
                            objItem.SubItems(7).BackColor = System.Drawing.Color.FromArgb(ListDevicesConnection.Items(16).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' Only rows whose person was found get a bold name, making unmatched
                        ' enroll ids stand out.
                        If Not objItem.SubItems(3).Text = Nothing Then objItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                If Not lvLogs.Items.Count = 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' Only the newest row is highlighted; every other row goes back to white.
                For Each objItem As ListViewItem In lvLogs.Items
                    objItem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                If Not lvLogs.Items.Count = 0 Then
                    For Each objItem As ListViewItem In lvLogs.Items
                        ' UseItemStyleForSubItems must be false for the per-column back colours to
                        ' show instead of the row's style.
                        objItem.UseItemStyleForSubItems = False : objItem.SubItems(0).BackColor = Color.Gainsboro
                        objItem.SubItems(2).BackColor = Color.Gainsboro : objItem.SubItems(4).BackColor = Color.Gainsboro
                        objItem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' Every listed row of this terminal is inserted and each insert has its own Try,
                ' so one failure does not stop the rest. Column 8 turns green on success and
                ' salmon on failure.
                For Each lvlItem As ListViewItem In lvLogs.Items
                    ' Rows from other terminals stay in the list but are never re-inserted here.
                    If Not lvlItem.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then
                            ' cod_jour is the year followed by the day of the year padded to three
                            ' digits, so day 7 gives the four year digits then 007.
                            CheckDate = CDate(lvlItem.SubItems(5).Text) : vcod_jour = CInt(CheckDate.Year & CheckDate.DayOfYear.ToString.PadLeft(3, "0"))
                            With mycommand : .Connection = sqlcon : .Parameters.Clear()
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                                    "values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("@cod_soc", lvlItem.SubItems(0).Text) : .Parameters.AddWithValue("@enroll_id", lvlItem.SubItems(2).Text)
                                .Parameters.AddWithValue("@jour", lvlItem.SubItems(5).Text) : .Parameters.AddWithValue("@heure", lvlItem.SubItems(6).Text)
                                .Parameters.AddWithValue("@num_point", lvlItem.SubItems(7).Text) : .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                                .ExecuteNonQuery() : .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 1 Then
                            With ORAcommand : .Connection = sqlORA : .Parameters.Clear()
                                ' On Oracle the card number is the unpadded enroll id from column
                                ' 2, and REF and IND are always inserted as '0'.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                                    "values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                .Parameters.AddWithValue("cod_soc", lvlItem.SubItems(0).Text) : .Parameters.AddWithValue("num_carte", lvlItem.SubItems(2).Text)
                                .Parameters.AddWithValue("jour", lvlItem.SubItems(5).Text) : .Parameters.AddWithValue("heure", lvlItem.SubItems(6).Text)
                                .Parameters.AddWithValue("num_point", lvlItem.SubItems(7).Text)
                                .ExecuteNonQuery() : .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 2 Then
                        End If
                        ' Reached only when no exception was raised for this row.
                        lvlItem.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception : lvlItem.SubItems(8).BackColor = Color.Salmon : End Try
                Next
            Else
                ' A false read result is told apart by the last error: a non-zero code is a read
                ' failure, zero means the device holds no records.
                Me.Cursor = Cursors.Default : axCZKEM17.GetLastError(Result)
                If Not Result = 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & Result, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If
            Finally
                ' Runs on every exit from the Try so open readers are closed and the device is
                ' never left disabled.
                CloseReaders()
                axCZKEM17.EnableDevice(iMachineNumber17, True)
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    Private Sub LinkRecordCount17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        ' Unlike the read handler, this message is shown regardless of GetMessageBox.
        If bIsConnected17 = False Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
        Dim nEnrollNumber, Result As Integer : nEnrollNumber = Nothing
        axCZKEM17.EnableDevice(iMachineNumber17, False)
        ' The count shown is the value that status query 6 returns through nEnrollNumber; on
        ' failure the last error code is reported instead.
        If axCZKEM17.GetDeviceStatus(iMachineNumber17, 6, nEnrollNumber) Then
            MsgBox("Le nombre de pointages dans la machine est " & nEnrollNumber.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM17.GetLastError(Result) : MsgBox("L'opération a échoué,Code d'erreur = " & Result, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        ' No Try surrounds the status call, so an exception would skip this re-enable.
        axCZKEM17.EnableDevice(iMachineNumber17, True)
    End Sub
    Private Sub LinkClearGLog17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Result As Integer
        Me.Refresh()
        If bIsConnected17 = False Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
        ' The clear goes ahead only if FrmConnection leaves Checker true, and then only after the
        ' Yes/No confirmation.
        FrmConnection.ShowDialog() : If Checker = False Then Exit Sub
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            If Not Me.lvLogs.Items.Count = 0 Then
                For Each objItem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    ' This terminal's rows are removed from lvLogs first, and the real-time panel
                    ' is reset so no stale punch stays on screen.
                    If objItem.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then objItem.Remove()
                Next
            End If
            lbRTShow.Items.Clear() : PnlRealTime.BackgroundImage = My.Resources.realtime128 : TxtLbl.Hide() : PicPers.Image = Nothing
            axCZKEM17.EnableDevice(iMachineNumber17, False)
            If axCZKEM17.ClearGLog(iMachineNumber17) Then
                axCZKEM17.RefreshData(iMachineNumber17)  'the data in the device should be refreshed
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                ' The deletion is recorded through Write_Mch under the terminal identifier, but
                ' only when ClearGLog succeeded.
                Call Write_Mch("SUPP PNT", ListDevicesConnection.Items(16).SubItems(2).Text)
            Else
                axCZKEM17.GetLastError(Result) : MsgBox("L'opération a échoué,Code d'erreur = " & Result, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM17.EnableDevice(iMachineNumber17, True)
        Else
            Exit Sub
        End If
    End Sub
    Private Sub LinkPersInfos17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected17 = False Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
        ' CheckDevice is set to "17" before FrmPersInfos opens modally, so the value must be set
        ' before the dialog is shown.
        CheckDevice = "17" : FrmPersInfos.ShowDialog()
    End Sub
#End Region

End Class
