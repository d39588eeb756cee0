' Event handlers for terminal 15, one of several ZKTeco devices, kept in partial class MainMenu.
' They read its attendance log (all of it or a date range), look up each badge in the configured
' database and show the records in lvLogs. They then insert each record into that database, and
' they also report the record count, clear the log and open the personnel form. All of them share
' the device fields axCZKEM15, iMachineNumber15 and bIsConnected15, plus row 14 of
' ListDevicesConnection: column 2 holds the device id, column 6 its colour and column 7 its
' company code. Every device operation checks the connection first, disables the terminal, works,
' then re-enables it.
Imports System.Runtime.InteropServices

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " ZKTeco "

    ' Lire Pointages ZK ************************************************************************************************************************
    Private Sub LinkGeneralLogData15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When loading_enroll_read is Nothing, the work is handed to BackgroundWorker15 and this
        ' method returns early. Otherwise the read, the lookup and the save all run here on the UI
        ' thread.
        If My.Settings.loading_enroll_read = Nothing Then
            ' Repaints the form before the blocking device calls and any message box.
            Refresh()
            ' With GetMessageBox False the method returns silently when the terminal is not
            ' connected.
            If bIsConnected15 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                Return
            End If

            ' The menu item's name picks either a full read or a date-range read; any other name
            ' leaves sReadLogData at the value of the previous read.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM15.ReadGeneralLogData(iMachineNumber15)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the modal dialog, so the read goes ahead only if blCheck
                ' is True once the dialog has closed.
                blCheck = False : FrmReadLogDataDate.ShowDialog() : If Not (blCheck) Then Exit Sub
                ' Each bound is rebuilt as text with zero-padded month and day (month 3, day 5
                ' become "03" and "05"). The start gets 00:00:00 and the end gets 23:59:59, so
                ' both end days are covered whole.
                sReadLogData = axCZKEM15.ReadTimeGLogData(iMachineNumber15, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ' Runs after the device read; when Product_Activation leaves BlCheck True, nothing is
            ' shown or saved.
            ClassCon.Product_Activation() : If ClassCon.BlCheck Then Return

            ' Resets the loading panel's icons and counters to their starting state before the
            ' worker starts.
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"

            ' Passes 0 as the worker argument, then disables ToolStrip2 and shows the loading
            ' panel; nothing in this method enables them again.
            BackgroundWorker15.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
            Exit Sub
        Else
            Refresh()
            If bIsConnected15 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                End If
                Return
            End If

            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM15.ReadGeneralLogData(iMachineNumber15)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False : FrmReadLogDataDate.ShowDialog() : If Not (blCheck) Then Exit Sub
                sReadLogData = axCZKEM15.ReadTimeGLogData(iMachineNumber15, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ClassCon.Product_Activation() : If ClassCon.BlCheck Then Return

            ' These variables are ByRef outputs that SSR_GetGeneralLogData overwrites with each
            ' record it returns.
            Dim idwEnrollNumber15 As String = ""
            Dim idwVerifyMode15 As Integer
            Dim idwInOutMode15 As Integer
            Dim idwYear15 As Integer
            Dim idwMonth15 As Integer
            Dim idwDay15 As Integer
            Dim idwHour15 As Integer
            Dim idwMinute15 As Integer
            Dim idwSecond15 As Integer
            Dim bErr15 As Integer
            Dim dwWorkCode15 As Integer
            Dim ListItm As New ListViewItem("Items", 0)
            Dim sName As String
            Dim sMatricule As String
            Dim sSexe As String
            Dim sService As String
            Dim sCmp As String
            ' Holds the day code written to cod_jour on platform 0.
            Dim sDT As Integer

            Cursor = Cursors.WaitCursor
            ' Drops rows already listed for this device, found by column 7 matching the device id.
            ' Iterating a copied array lets rows be removed safely mid-loop, and rows from other
            ' devices stay.
            If (lvLogs.Items.Count <> 0) Then
                For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                        item.Remove()
                    End If
                Next
            End If
            ' The terminal stays disabled while records are read and saved; the Finally block
            ' below re-enables it even if an exception escapes.
            axCZKEM15.EnableDevice(iMachineNumber15, False)
            Try

            ' True means the device buffered its log; the While then takes one record per call
            ' until the call returns False.
            If sReadLogData Then
                While axCZKEM15.SSR_GetGeneralLogData(iMachineNumber15, idwEnrollNumber15, idwVerifyMode15, idwInOutMode15, idwYear15, idwMonth15, idwDay15, idwHour15, idwMinute15, idwSecond15, dwWorkCode15)
                    ' Cleared for every record, so a badge with no database match shows blanks
                    ' instead of the previous person's data.
                    sName = Nothing : sSexe = Nothing : sMatricule = Nothing : sService = Nothing : sCmp = Nothing

                    If (My.Settings.plat_form = 0) Then
                        ' Placeholders are positional ? marks, so the AddWithValue calls follow
                        ' the order of the ? marks in the SQL.
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            ' Single-company mode filters on the device's company code.
                            ' Multi-company mode searches by badge alone and also reads COD_SOC as
                            ' the fifth column.
                            If Not (My.Settings.multi_cmp_mode) Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(14).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", idwEnrollNumber15.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", idwEnrollNumber15.ToString)
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                        ' If several rows match, the last one read wins; with none, the fields
                        ' stay Nothing.
                        While (ClassCon.SQLread.Read())
                            sName = ClassCon.SQLread(0).ToString
                            sSexe = ClassCon.SQLread(1).ToString
                            sMatricule = ClassCon.SQLread(2).ToString
                            sService = ClassCon.SQLread(3).ToString
                            If My.Settings.multi_cmp_mode Then sCmp = ClassCon.SQLread(4).ToString
                        End While
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf (My.Settings.plat_form = 1) Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' Platform 1 joins surname and first name and reads no matricule
                            ' column; the service comes from a correlated subquery.
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                            .Parameters.AddWithValue("pCodSoc", ListDevicesConnection.Items(14).SubItems(7).Text)
                            ' The badge is left-padded with zeros to matricule_length before the
                            ' lookup, so badge 42 with length 6 becomes "000042".
                            .Parameters.AddWithValue("pMatPers", idwEnrollNumber15.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader()
                        While (ClassCon.SQLReadORA.Read())
                            sName = ClassCon.SQLReadORA(0).ToString
                            sSexe = ClassCon.SQLReadORA(1).ToString
                            sService = ClassCon.SQLReadORA(2).ToString
                        End While
                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()
                    ElseIf (My.Settings.plat_form = 2) Then
                        'Acces DB Platform .............!
                    End If

                    ' Columns are: 0 company, 1 matricule (empty on platform 2), 2 badge, 3 name,
                    ' 4 service, 5 date dd/MM/yyyy, 6 time HH:mm, 7 device id, 8 save status.
                    With lvLogs
                        ' The company cell uses the device's code, except in multi-company mode on
                        ' platform 0, where it uses sCmp from the lookup (Nothing if no match).
                        If Not (My.Settings.multi_cmp_mode) Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(14).SubItems(7).Text)
                        Else
                            .Items.Add(sCmp)
                        End If
                        With .Items(.Items.Count - 1).SubItems
                            If (My.Settings.plat_form = 0) Then
                                .Add(sMatricule)
                            ElseIf (My.Settings.plat_form = 1) Then
                                .Add(idwEnrollNumber15.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            ElseIf (My.Settings.plat_form = 2) Then
                                'Acces DB Platform .............!
                                .Add("")
                            End If
                            ' The raw badge goes in column 2; this column is what the inserts
                            ' below write as enroll_id or NUM_CARTE.
                            .Add(idwEnrollNumber15.ToString)
                            .Add(sName)
                            .Add(sService)
                            ' Day 5, month 3 becomes "05/03/" plus the year; the time keeps only
                            ' hours and minutes, so 8:07:59 shows as "08:07".
                            .Add(idwDay15.ToString("00") & "/" & idwMonth15.ToString("00") & "/" & idwYear15.ToString)
                            .Add(idwHour15.ToString("00") & ":" & idwMinute15.ToString("00"))
                            .Add(ListDevicesConnection.Items(14).SubItems(2).Text)
                            ' Save-status cell starts empty and is coloured by the insert loop
                            ' below.
                            .Add("")

                            ' Icon 0 is for "Homme"/"M", 1 for "Femme"/"F"; any other value,
                            ' including no match, gets icon 2.
                            If sSexe = "Homme" Or sSexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sSexe = "Femme" Or sSexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                End While

                If (lvLogs.Items.Count <> 0) Then
                    ' Runs over every row. This device's id cell is tinted from the nine-digit
                    ' colour text split into three 3-digit parts, so "000128255" gives R 0, G 128,
                    ' B 255. Any row with a name gets a bold name cell.
                    For Each item As ListViewItem In lvLogs.Items
                        If item.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                            ' Sub-item colours only show when UseItemStyleForSubItems is False.
                            item.UseItemStyleForSubItems = False : item.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(14).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(14).SubItems(6).Text.Substring(6, 3))
                        End If
                        If Not (item.SubItems(3).Text = Nothing) Then
                            item.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If (lvLogs.Items.Count <> 0) Then
                ' Scrolls to the newest row before the name highlight is reset.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' The highlight moves to the last row, and the other rows are set back to white.
                For Each item As ListViewItem In lvLogs.Items
                    item.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Shades columns 0, 2, 4 and 6 of every row in grey to band the columns.
                If (lvLogs.Items.Count <> 0) Then
                    For Each myLvitem As ListViewItem In lvLogs.Items
                        myLvitem.UseItemStyleForSubItems = False
                        myLvitem.SubItems(0).BackColor = Color.Gainsboro
                        myLvitem.SubItems(2).BackColor = Color.Gainsboro
                        myLvitem.SubItems(4).BackColor = Color.Gainsboro
                        myLvitem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Only the rows of this device in the list are written here.
                For Each Item As ListViewItem In lvLogs.Items
                    ' Rows from other devices stay in the list but are skipped here.
                    If Item.SubItems(7).Text <> ListDevicesConnection.Items(14).SubItems(2).Text Then Continue For
                    Try
                        If (My.Settings.plat_form = 0) Then
                            ' CDate reads the dd/MM/yyyy text using the current culture.
                            Dim DayDateTime As DateTime = CDate(Item.SubItems(5).Text)
                            ' The year's digits are joined to the day of the year padded to three
                            ' digits, so day 36 ends in "036", and the joined text is converted to
                            ' Integer.
                            sDT = (DayDateTime.Year & (DayDateTime.DayOfYear).ToString.PadLeft(3, "0"c))
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                ' mouchard is always written as 'A' for these inserts.
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("@cod_soc", Item.SubItems(0).Text)
                                .Parameters.AddWithValue("@enroll_id", Item.SubItems(2).Text)
                                .Parameters.AddWithValue("@jour", Item.SubItems(5).Text)
                                .Parameters.AddWithValue("@heure", Item.SubItems(6).Text)
                                .Parameters.AddWithValue("@num_point", Item.SubItems(7).Text)
                                .Parameters.AddWithValue("@cod_jour", sDT.ToString)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf (My.Settings.plat_form = 1) Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' REF and IND are always written as '0'.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:pCodSoc,:pNumCarte,:pJour,:pHeure,:pNumPoint,'0','0')"
                                .Parameters.AddWithValue("pCodSoc", Item.SubItems(0).Text)
                                .Parameters.AddWithValue("pNumCarte", Item.SubItems(2).Text)
                                .Parameters.AddWithValue("pJour", Item.SubItems(5).Text)
                                .Parameters.AddWithValue("pHeure", Item.SubItems(6).Text)
                                .Parameters.AddWithValue("pNumPoint", Item.SubItems(7).Text)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf (My.Settings.plat_form = 2) Then
                            'Acces DB Platform .............!
                        End If
                        ' Reached only when the platform branch did not throw; the status cell
                        ' turns green.
                        Item.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        ' A failed insert marks only this row salmon, and the loop carries on with
                        ' the next row.
                        Item.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next
            Else
                ' Read failed: a non-zero GetLastError code is reported, while zero means the
                ' device simply holds no records.
                Cursor = Cursors.Default
                axCZKEM15.GetLastError(bErr15)
                If bErr15 <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & bErr15, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                    End If
                End If
            End If
            Finally
            ' Always runs: closes any open readers, re-enables the terminal and restores the
            ' cursor.
            ClassCon.CloseReaders()
            axCZKEM15.EnableDevice(iMachineNumber15, True) : Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ' Nombre de pointages dans la machine
    Private Sub LinkRecordCount15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike the read handler, this one shows its messages whatever GetMessageBox is set to.
        Refresh()

        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If

        Dim idwVerifyMode15 As Integer = 0
        axCZKEM15.EnableDevice(iMachineNumber15, False)
        ' The status value returned through idwVerifyMode15 is the figure the message reports as
        ' the record count.
        If axCZKEM15.GetDeviceStatus(iMachineNumber15, 6, idwVerifyMode15) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & idwVerifyMode15.ToString, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            Dim iErrorCode As Integer
            ' GetLastError supplies the device's error code for the failure message.
            axCZKEM15.GetLastError(iErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & iErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        End If
        axCZKEM15.EnableDevice(iMachineNumber15, True)
    End Sub

    ' Effacer tout les Pointage
    Private Sub LinkClearGLog15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If

        ' Only continues if Checker is True after the FrmConnection dialog closes.
        FrmConnection.ShowDialog() : If Checker = False Then Return

        ' Answering No leaves both the list and the device untouched.
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' This device's rows are removed from lvLogs before the device log is cleared.
            If (lvLogs.Items.Count <> 0) Then
                For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item.SubItems(7).Text = ListDevicesConnection.Items(14).SubItems(2).Text Then
                        item.Remove()
                    End If
                Next
            End If

            ' Resets the real-time panel: empties its list, restores the default image and hides
            ' the person label and photo.
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            axCZKEM15.EnableDevice(iMachineNumber15, False)

            ' On success the device data is refreshed, the user is told, and Write_Mch records
            ' "SUPP PNT" with the device id.
            If axCZKEM15.ClearGLog(iMachineNumber15) = True Then
                axCZKEM15.RefreshData(iMachineNumber15)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(14).SubItems(2).Text)
            Else
                Dim iErrorCode As Integer
                axCZKEM15.GetLastError(iErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & iErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
            ' Re-enabled whether the clear succeeded or failed.
            axCZKEM15.EnableDevice(iMachineNumber15, True)
            Exit Sub
        End If
    End Sub

    ' Infos Personnels dans la machine
    Private Sub LinkPersInfos15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If

        ' CheckDevice holds "15" while the modal FrmPersInfos dialog runs.
        CheckDevice = "15"
        FrmPersInfos.ShowDialog()
    End Sub

#End Region

End Class
