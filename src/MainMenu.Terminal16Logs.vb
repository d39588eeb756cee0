' Reads punch records from clock 16 into the lvLogs list, fills in each person's details from the
' personnel database, and saves the rows to the attendance table. It also counts and clears the
' clock's records and opens the personnel dialog for it. The database is OleDb when
' My.Settings.plat_form is 0 and Oracle when it is 1; for 2 nothing is looked up or saved. Every
' handler first checks bIsConnected16. Row 15 of ListDevicesConnection supplies this clock's
' values: SubItems(2) identifies the clock, (6) holds its colour and (7) its company code. A
' ReadGeneralLogData or ReadTimeGLogData call loads the records and sets sReadLogData, and only
' then can SSR_GetGeneralLogData fetch them one at a time.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports CloudToolkitN6
Imports System.ComponentModel

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Both branches first load the clock's records: all of them, or those between two dates picked
    ''' in FrmReadLogDataDate. The first branch then hands the work to BackgroundWorker16, while the
    ''' second fetches, enriches, shows and saves each record itself.
    ''' </summary>
    Private Sub LinkGeneralLogData16_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        ' These receive the ByRef outputs of SSR_GetGeneralLogData for the current record, and of
        ' GetLastError when a read fails.
        Dim dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond, dwWorkCode, dwErrorCode As Integer
        ' When this setting is Nothing, the read is handed to BackgroundWorker16 behind the
        ' loading panel. Otherwise the whole read and save run inline on the UI thread.
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            If bIsConnected16 = False Then
                ' GetMessageBox decides whether any message box is shown; the handler exits either
                ' way.
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If

            ' The sender must be a ToolStripMenuItem or the cast throws. If its name matches
            ' neither item, sReadLogData keeps whatever value it already had.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                Me.sReadLogData = Me.axCZKEM16.ReadGeneralLogData(Me.iMachineNumber16)

            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then

                ' blCheck is reset before the dialog opens. If it is still False when the dialog
                ' closes, the read is abandoned.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Start and end are built as "yyyy-MM-dd HH:mm:ss" strings, so both chosen days
                ' are covered in full. Month 2, day 5 becomes "-02-05 00:00:00" for the start and
                ' "-02-05 23:59:59" for the end.
                Me.sReadLogData = Me.axCZKEM16.ReadTimeGLogData(Me.iMachineNumber16, CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) + "-" + CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") + "-" + CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") + " " + "00:00:00", CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) + "-" + CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") + "-" + CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") + " " + "23:59:59")

            End If
            ' If Product_Activation leaves ClassCon.BlCheck set to True, the handler stops after
            ' the clock has already been read.
            Call Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub
            ' These reset the loading panel's step images and counters before the worker starts.
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            BackgroundWorker16.RunWorkerAsync(0)
            ' ToolStrip2 stays disabled while the panel is shown, which keeps another read from
            ' being started from it.
            ToolStrip2.Enabled = False
            PnlLoading.Show()

        Else

        Me.Refresh()
        If bIsConnected16 = False Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
            Me.sReadLogData = Me.axCZKEM16.ReadGeneralLogData(Me.iMachineNumber16)

        ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then

            blCheck = False
            FrmReadLogDataDate.ShowDialog()
            If blCheck = False Then Exit Sub
            Me.sReadLogData = Me.axCZKEM16.ReadTimeGLogData(Me.iMachineNumber16, CStr(CDate(FrmReadLogDataDate.sDateLogData1).Year) + "-" + CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") + "-" + CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") + " " + "00:00:00", CStr(CDate(FrmReadLogDataDate.sDateLogData2).Year) + "-" + CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") + "-" + CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") + " " + "23:59:59")

        End If
        Call Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            Dim sdwEnrollNumber As String = ""
            Dim item As ListViewItem = New ListViewItem("Items", 0)
            Me.Cursor = Cursors.WaitCursor
            ' Rows this clock left from an earlier read are removed so they are not shown twice.
            ' ToArray takes a copy first, so removing items does not disturb the loop.
            If lvLogs.Items.Count <> 0 Then
                For Each itm As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems.Item(7).Text = ListDevicesConnection.Items(15).SubItems(2).Text Then itm.Remove()
                Next
            End If
            ' The clock is disabled while records are fetched. The Finally block re-enables it
            ' even if the loop throws.
            Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, False)
            Try

            ' sReadLogData is the result of the read call above. When it is False, the Else branch
            ' reports the clock's last error.
            If Me.sReadLogData Then

                ' Each call moves to the next loaded record and returns False after the last one,
                ' which ends the loop.
                While Me.axCZKEM16.SSR_GetGeneralLogData(Me.iMachineNumber16, sdwEnrollNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond, dwWorkCode)

                    Dim nom_pers As String = Nothing
                    Dim gender As String = Nothing
                    Dim sCode As String = Nothing
                    Dim sService As String = Nothing
                    Dim ComputerName As String = Nothing
                    ' Details are looked up one record at a time. If no row matches, the name,
                    ' gender, code and service stay Nothing. If several rows match, the last one
                    ' wins.
                    If My.Settings.plat_form = 0 Then
                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' In single-company mode the lookup is limited to this clock's company
                            ' code. In multi-company mode only enroll_id is used, and the company
                            ' comes back as a fifth column.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            End If
                            .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                        End With
                        ' The reader is closed before the next record because the same connection
                        ' is reused for the next lookup and for the inserts further down.
                        SQLread = mycommand.ExecuteReader
                        mycommand.Parameters.Clear()
                        Do While SQLread.Read
                            nom_pers = SQLread.Item(0).ToString
                            gender = SQLread.Item(1).ToString
                            sCode = SQLread.Item(2).ToString
                            sService = SQLread.Item(3).ToString
                            ' Despite its name, ComputerName holds the COD_SOC value. It becomes
                            ' the row's first column in multi-company mode.
                            If My.Settings.multi_cmp_mode = True Then ComputerName = SQLread.Item(4).ToString
                        Loop
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                        ' The enroll number is left-padded with zeros to matricule_length. For
                        ' example, "42" with a length of 6 becomes "000042".
                        ORAcommand.Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        SQLReadORA = ORAcommand.ExecuteReader
                        ORAcommand.Parameters.Clear()
                        Do While SQLReadORA.Read
                            nom_pers = SQLReadORA.Item(0).ToString
                            gender = SQLReadORA.Item(1).ToString
                            sService = SQLReadORA.Item(2).ToString
                        Loop
                        SQLReadORA.Close()
                    ElseIf My.Settings.plat_form = 2 Then
                    End If

                    With lvLogs
                        ' The first column is the company code. It comes from the clock's row
                        ' unless multi-company mode is on with plat_form 0, in which case it comes
                        ' from the lookup and may be Nothing.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(15).SubItems(7).Text)
                        Else
                            .Items.Add(ComputerName)
                        End If
                        With .Items(.Items.Count - 1).SubItems

                            ' The subitems must be added in this order, because column indexes 0
                            ' to 8 are relied on below and by the inserts: company, matricule,
                            ' enroll id, name, service, date dd/MM/yyyy, time HH:mm, clock id, and
                            ' a blank status cell.
                            If My.Settings.plat_form = 0 Then
                                .Add(sCode)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(sdwEnrollNumber.ToString)
                            .Add(nom_pers)
                            .Add(sService)
                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(15).SubItems(2).Text)
                            .Add("")
                            ' Icon 0 is used for "Homme"/"M", 1 for "Femme"/"F", and 2 for
                            ' anything else, including no match.
                            If gender = "Homme" Or gender = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf gender = "Femme" Or gender = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                End While
                If lvLogs.Items.Count <> 0 Then
                    For Each itm As ListViewItem In lvLogs.Items
                        If itm.SubItems.Item(7).Text = ListDevicesConnection.Items(15).SubItems(2).Text Then
                            ' UseItemStyleForSubItems must be False, or WinForms ignores the
                            ' subitem colours set here.
                            itm.UseItemStyleForSubItems = False
                            ' The colour string is read as three 3-digit parts. For example,
                            ' "255128000" gives RGB(255, 128, 0). A shorter string makes Substring
                            ' throw.
                            itm.SubItems.Item(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(15).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(15).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(15).SubItems(6).Text.Substring(6, 3)))
                        End If
                        ' In VB, comparing a string with Nothing treats Nothing as "", so only
                        ' rows with a non-empty name get the bold font.
                        If Not itm.SubItems.Item(3).Text = Nothing Then itm.SubItems.Item(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                ' Scrolls to the newest row and moves the sky-blue highlight to it from every
                ' other row.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each itm As ListViewItem In lvLogs.Items
                    itm.SubItems.Item(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems.Item(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 are shaded on every row, including rows kept from other
                ' clocks.
                If lvLogs.Items.Count <> 0 Then
                    For Each itm As ListViewItem In lvLogs.Items
                        itm.UseItemStyleForSubItems = False
                        itm.SubItems.Item(0).BackColor = Color.Gainsboro
                        itm.SubItems.Item(2).BackColor = Color.Gainsboro
                        itm.SubItems.Item(4).BackColor = Color.Gainsboro
                        itm.SubItems.Item(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Only rows from this clock, the ones just read, are written. Rows kept from
                ' other clocks are skipped.
                For Each liste As ListViewItem In lvLogs.Items
                    If liste.SubItems(7).Text <> ListDevicesConnection.Items(15).SubItems(2).Text Then Continue For
                    Try
                        If My.Settings.plat_form = 0 Then

                            ' CDate parses the stored dd/MM/yyyy text using the current culture.
                            Dim PNTdate As Date = CDate(liste.SubItems(5).Text)
                            ' cod_jour is the year followed by the day of the year padded to three
                            ' digits. Day 36 of a year gives that year followed by "036", seven
                            ' digits in all.
                            Dim PNTday As Integer = CInt(PNTdate.Year & PNTdate.DayOfYear.ToString.PadLeft(3, "0"))
                            With mycommand
                                .Connection = sqlcon
                                .Parameters.Clear()
                                ' The date and time are written as the same text the list shows,
                                ' and mouchard is always 'A'.
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("@cod_soc", liste.SubItems(0).Text)
                                .Parameters.AddWithValue("@enroll_id", liste.SubItems(2).Text)
                                .Parameters.AddWithValue("@jour", liste.SubItems(5).Text)
                                .Parameters.AddWithValue("@heure", liste.SubItems(6).Text)
                                .Parameters.AddWithValue("@num_point", liste.SubItems(7).Text)
                                .Parameters.AddWithValue("@cod_jour", CStr(PNTday))
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With

                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            ORAcommand.Parameters.AddWithValue("cod_soc", liste.SubItems(0).Text)
                            ORAcommand.Parameters.AddWithValue("num_carte", liste.SubItems(2).Text)
                            ORAcommand.Parameters.AddWithValue("jour", liste.SubItems(5).Text)
                            ORAcommand.Parameters.AddWithValue("heure", liste.SubItems(6).Text)
                            ORAcommand.Parameters.AddWithValue("num_point", liste.SubItems(7).Text)
                            ORAcommand.ExecuteNonQuery()
                            ORAcommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 2 Then
                        End If
                        ' The status column turns green when the row is saved, and also under
                        ' plat_form 2, where nothing is written. It turns salmon if the insert
                        ' throws. One failed row does not stop the rest.
                        liste.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        liste.SubItems(8).BackColor = Color.Salmon
                    End Try

                Next

            Else
                Me.Cursor = Cursors.Default
                ' A non-zero error code means the read failed. Zero is reported as the clock
                ' holding no records.
                Me.axCZKEM16.GetLastError(dwErrorCode)
                If (dwErrorCode <> 0) Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & dwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If
            Finally
            Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, True)
            Me.Cursor = Cursors.Default
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shows how many records the clock reports. The clock is disabled around the query and enabled
    ''' again afterwards.
    ''' </summary>
    Private Sub LinkRecordCount16_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim dwErrorCode, dwRecordCount As Integer

        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        dwRecordCount = 0
        Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, False)
        ' GetDeviceStatus returns True on success and writes the value into dwRecordCount. On
        ' failure the error comes from GetLastError.
        If (Me.axCZKEM16.GetDeviceStatus(Me.iMachineNumber16, 6, dwRecordCount)) Then
            MsgBox("Le nombre de pointages dans la machine est " & dwRecordCount.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Me.axCZKEM16.GetLastError(dwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & dwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, True)

    End Sub

    Private Sub LinkClearGLog16_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dwErrorCode As Integer
        Me.Refresh()
        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' FrmConnection must set Checker to True before the deletion is even offered.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' Before the clock is wiped, this clock's rows are removed from lvLogs and the
            ' real-time panel is reset to its empty state.
            If lvLogs.Items.Count <> 0 Then
                For Each itm As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems.Item(7).Text = ListDevicesConnection.Items(15).SubItems(2).Text Then itm.Remove()
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, False)
            ' RefreshData is called only when ClearGLog succeeds. Write_Mch then records "SUPP
            ' PNT" with the clock's identifier. On failure nothing is recorded.
            If (Me.axCZKEM16.ClearGLog(Me.iMachineNumber16)) Then
                Me.axCZKEM16.RefreshData(Me.iMachineNumber16)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(15).SubItems(2).Text)
            Else
                Me.axCZKEM16.GetLastError(dwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & dwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)

            End If
            ' The clock is re-enabled whether or not the clear succeeded.
            Me.axCZKEM16.EnableDevice(Me.iMachineNumber16, True)
        Else
            Exit Sub
        End If

    End Sub
    Private Sub LinkPersInfos16_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' CheckDevice is set to "16" before the modal FrmPersInfos opens, so the value is in place
        ' while the dialog runs.
        CheckDevice = "16"
        FrmPersInfos.ShowDialog()
    End Sub

End Class
