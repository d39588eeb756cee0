' Reads, counts and clears the attendance records held by the device reached through axCZKEM11,
' and opens the personnel dialog for it. Each handler first checks bIsConnected11. The log reader
' then either hands the work to BackgroundWorker11 or, when the loading_enroll_read setting is
' set, pulls every record itself. In that second case it looks up each person in the database
' chosen by the plat_form setting, adds a row to lvLogs and inserts each of this device's rows
' into a punch table. Row 10 of ListDevicesConnection supplies this device's identifier, company
' code and highlight colour, and column 7 of lvLogs carries that identifier so rows from this
' device can be found and replaced. Device work is wrapped between EnableDevice False and True.
Imports CloudToolkitN6.ToolLib
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports IniFiles
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Param"
#End Region

#Region "Link Clicked"
    ''' <summary>
    ''' Starts a log read from either of two menu items, told apart by the sender's Name:
    ''' CMSGeneralLogData reads all records, and CMSGeneralLogDataDate first asks for a date range.
    ''' The sender must be a ToolStripMenuItem or the DirectCast throws. With loading_enroll_read
    ''' equal to Nothing the rows are fetched by BackgroundWorker11; otherwise they are fetched,
    ''' looked up, shown and stored here on the UI thread.
    ''' </summary>
    Private Sub LinkGeneralLogData11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Settings.loading_enroll_read = Nothing Then

            ' Repaints the form immediately so it is drawn before the device calls below block the
            ' UI thread.
            Me.Refresh()
            If bIsConnected11 = False Then
                ' The warning appears only when GetMessageBox is True; otherwise the handler
                ' returns silently.
                If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then

                sReadLogData = axCZKEM11.ReadGeneralLogData(iMachineNumber11)

            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset first, so the read goes on only if it is True once the modal
                ' dialog has closed.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Both dialog values are parsed with CDate and rebuilt as yyyy-MM-dd with
                ' two-digit month and day, the start at 00:00:00 and the end at 23:59:59, so both
                ' whole days fall inside the range.
                sReadLogData = axCZKEM11.ReadTimeGLogData(iMachineNumber11, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            ' The activation check runs after the read request; if it leaves ClassCon.BlCheck True
            ' the handler stops before any loading state is touched.
            Call Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            ' Resets the loading panel: the first step gets the arrow and the waiting animation,
            ' the second step is blanked, and both counters read zero.
            Me.Pic1Loading.Image = My.Resources.arrowright24
            Me.Pic2Loading.Image = Nothing

            Me.Pic1A.Image = My.Resources.waitgif24
            Me.Pic2B.Image = Nothing

            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            ' The worker receives 0 as its argument; the toolbar is disabled and the panel shown
            ' only after it has been started.
            BackgroundWorker11.RunWorkerAsync(0)

            Me.ToolStrip2.Enabled = False

            Me.PnlLoading.Show()

        Else

            Me.Refresh()

            If bIsConnected11 = False Then
                If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If

            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then

                sReadLogData = axCZKEM11.ReadGeneralLogData(iMachineNumber11)

            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM11.ReadTimeGLogData(iMachineNumber11, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If

            Call Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub

            ' These are filled by each SSR_GetGeneralLogData call with the fields of the current
            ' record.
            Dim sEnrollNumber As String = ""
            Dim dwVerifyMode, dwInOutMode As Integer
            Dim dwYear11, dwMonth11, dwDay11, dwHour11, dwMinute11, dwSecond11 As Integer
            Dim dwWorkCode As Integer
            Dim Item As New ListViewItem("Items", 0)
            Me.Cursor = Cursors.WaitCursor
            ' Rows of this device left from an earlier read are dropped first so a re-read does
            ' not duplicate them; a snapshot array is walked so removing rows does not change the
            ' sequence being iterated.
            If lvLogs.Items.Count <> 0 Then
                For Each item1 As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item1.SubItems(7).Text = ListDevicesConnection.Items(10).SubItems(2).Text Then item1.Remove()
                Next
            End If

            ' The device stays disabled while its records are read; the Finally below re-enables
            ' it even if a lookup or insert throws.
            axCZKEM11.EnableDevice(iMachineNumber11, False)
            Try

            ' sReadLogData holds the result of the read request made above; when it is false the
            ' branch at the end reports why.
            If sReadLogData Then

                ' Each call yields the next record and returns False once none is left, which ends
                ' the loop.
                While axCZKEM11.SSR_GetGeneralLogData(iMachineNumber11, sEnrollNumber, dwVerifyMode, dwInOutMode, dwYear11, dwMonth11, dwDay11, dwHour11, dwMinute11, dwSecond11, dwWorkCode)

                    Dim sName, sGender, sMatricule, sLibSrv, sCodSOC As String
                    ' Reset for each record so a person who is not found leaves Nothing instead of
                    ' the previous record's values.
                    sName = Nothing : sGender = Nothing : sMatricule = Nothing : sLibSrv = Nothing : sCodSOC = Nothing

                    If My.Settings.plat_form = 0 Then

                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' With multi_cmp_mode off the lookup is limited to this device's
                            ' company; with it on any company matches and COD_SOC is read back.
                            ' The ? placeholders are positional, so parameters must be added in
                            ' the order they appear.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(10).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)
                            End If
                        End With

                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the last one read wins; if none match, the fields
                        ' stay Nothing.
                        While SQLread.Read
                            sName = SQLread(0).ToString
                            sGender = SQLread(1).ToString
                            sMatricule = SQLread(2).ToString
                            sLibSrv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then sCodSOC = SQLread(4).ToString
                        End While
                        ' The reader is closed before the next record's lookup reuses mycommand.
                        SQLread.Close()
                        mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' The name is surname and first name joined by a space, and the
                            ' service label comes from a subquery on the person's company and
                            ' service codes.
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(10).SubItems(7).Text)
                            ' The enroll number is left-padded with zeros to matricule_length:
                            ' "42" with a length of 6 becomes "000042".
                            .Parameters.AddWithValue("mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            sName = SQLReadORA(0).ToString
                            sGender = SQLReadORA(1).ToString
                            sLibSrv = SQLReadORA(2).ToString
                        End While
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 2 Then

                    End If


                    With lvLogs
                        ' Column 0 holds the company code: this device's own unless multi-company
                        ' mode on platform 0 supplied one, which stays Nothing when no person
                        ' matched.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then .Items.Add(ListDevicesConnection.Items(10).SubItems(7).Text) Else .Items.Add(sCodSOC)
                        With .Items(.Items.Count - 1).SubItems

                            ' Column 1 holds the matricule from the lookup on platform 0, the
                            ' padded enroll number on platform 1, and blank on platform 2. Columns
                            ' 2 to 8 then follow: enroll number, name, service, date as
                            ' dd/MM/yyyy, time as HH:mm without seconds, this device's identifier,
                            ' and an empty status cell coloured once the insert is tried.
                            If My.Settings.plat_form = 0 Then
                                .Add(sMatricule)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If
                            .Add(sEnrollNumber.ToString)
                            .Add(sName)
                            .Add(sLibSrv)
                            .Add(dwDay11.ToString("00") & "/" & dwMonth11.ToString("00") & "/" & dwYear11.ToString)
                            .Add(dwHour11.ToString("00") & ":" & dwMinute11.ToString("00"))
                            .Add(ListDevicesConnection.Items(10).SubItems(2).Text)
                            .Add("")
                            ' Image 0 is for male, 1 for female, and 2 when the gender is unknown
                            ' or missing.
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
                    For Each item1 As ListViewItem In lvLogs.Items
                        If item1.SubItems(7).Text = ListDevicesConnection.Items(10).SubItems(2).Text Then
                            item1.UseItemStyleForSubItems = False
                            ' The colour text must hold nine digits, three per channel:
                            ' "255128000" gives red 255, green 128, blue 0.
                            ' UseItemStyleForSubItems must be False for per-cell colours to show.
                            item1.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(10).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(10).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(10).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' In VB an empty Text equals Nothing, so only rows with a found name get
                        ' the bold font.
                        If Not item1.SubItems(3).Text = Nothing Then item1.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                ' Scrolls to the last row added.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                ' Only the newest row's name stays highlighted, so the other rows are set back to
                ' white.
                For Each item1 As ListViewItem In lvLogs.Items
                    item1.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 are shaded grey on every row, giving alternating column
                ' bands.
                If lvLogs.Items.Count <> 0 Then
                    For Each item1 As ListViewItem In lvLogs.Items
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(0).BackColor = Color.Gainsboro
                        item1.SubItems(2).BackColor = Color.Gainsboro
                        item1.SubItems(4).BackColor = Color.Gainsboro
                        item1.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                Dim vcod_jour As Integer
                ' Every row of this terminal in the list is written; rows left from other
                ' terminals are skipped.
                For Each item1 As ListViewItem In lvLogs.Items
                    If item1.SubItems(7).Text <> ListDevicesConnection.Items(10).SubItems(2).Text Then Continue For
                    ' Each row is inserted in its own Try, so a failing insert marks only that row
                    ' Salmon and the rest still run; success marks it DarkSeaGreen. On platform 2
                    ' nothing is inserted, but the row is still marked green.
                    Try
                        If My.Settings.plat_form = 0 Then
                            Dim sDate As DateTime = CDate(item1.SubItems(5).Text)
                            ' vcod_jour is the year followed by the day of the year padded to
                            ' three digits, so day 7 gives the year digits then "007". CDate
                            ' parses the dd/MM/yyyy text with the current culture, so that culture
                            ' must read the day before the month.
                            vcod_jour = sDate.Year & sDate.DayOfYear.ToString.PadLeft(3, "0")
                            With mycommand
                                .Connection = sqlcon
                                .Parameters.Clear()
                                ' The mouchard column is always written as 'A'; the parameters
                                ' follow the positional order of the columns.
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("@cod_soc", item1.SubItems(0).Text)
                                .Parameters.AddWithValue("@enroll_id", item1.SubItems(2).Text)
                                .Parameters.AddWithValue("@jour", item1.SubItems(5).Text)
                                .Parameters.AddWithValue("@heure", item1.SubItems(6).Text)
                                .Parameters.AddWithValue("@num_point", item1.SubItems(7).Text)
                                .Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 1 Then
                            With ORAcommand
                                .Connection = sqlORA
                                .Parameters.Clear()
                                ' REF and IND are fixed at '0', and the card number comes from
                                ' column 2, the unpadded enroll number.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                .Parameters.AddWithValue("cod_soc", item1.SubItems(0).Text)
                                .Parameters.AddWithValue("num_carte", item1.SubItems(2).Text)
                                .Parameters.AddWithValue("jour", item1.SubItems(5).Text)
                                .Parameters.AddWithValue("heure", item1.SubItems(6).Text)
                                .Parameters.AddWithValue("num_point", item1.SubItems(7).Text)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 2 Then
                        End If
                        item1.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        item1.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next

            Else
                Me.Cursor = Cursors.Default
                Dim idwErrorCode As Integer
                ' A non-zero error code means the read failed; zero is taken to mean the device
                ' holds no records.
                axCZKEM11.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            End If

            Finally
            ' Runs on every path of the synchronous read, including the error branch: readers are
            ' closed, the device is re-enabled and the cursor is restored.
            CloseReaders()
            axCZKEM11.EnableDevice(iMachineNumber11, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the value returned for status code 6 by GetDeviceStatus as the device's record count;
    ''' unlike the log reader, its messages do not depend on GetMessageBox.
    ''' </summary>
    Private Sub LinkRecordCount11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()

        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim iValue As Integer = 0
        ' The device is disabled only for the status query and is re-enabled after either success
        ' or failure.
        axCZKEM11.EnableDevice(iMachineNumber11, False)
        If axCZKEM11.GetDeviceStatus(iMachineNumber11, 6, iValue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Dim idwErrorCode As Integer
            axCZKEM11.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM11.EnableDevice(iMachineNumber11, True)

    End Sub

    ''' <summary>
    ''' Erases every record stored on the device, but only when Checker is True after FrmConnection
    ''' closes and the user confirms.
    ''' </summary>
    Private Sub LinkClearGLog11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()

        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub

        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' This device's rows are removed from lvLogs and the real-time panel is reset before
            ' the device is asked to clear its records.
            If lvLogs.Items.Count <> 0 Then
                For Each item1 As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item1.SubItems(7).Text = ListDevicesConnection.Items(10).SubItems(2).Text Then item1.Remove()
                Next
            End If
            Me.lbRTShow.Items.Clear()
            Me.PnlRealTime.BackgroundImage = My.Resources.realtime128
            Me.TxtLbl.Hide()
            Me.PicPers.Image = Nothing
            axCZKEM11.EnableDevice(iMachineNumber11, False)
            If axCZKEM11.ClearGLog(iMachineNumber11) = True Then

                ' After a successful clear, RefreshData is called and the action is recorded
                ' through Write_Mch with the code "SUPP PNT" and this device's identifier.
                axCZKEM11.RefreshData(iMachineNumber11)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(10).SubItems(2).Text)
            Else
                Dim idwErrorCode11 As Integer
                axCZKEM11.GetLastError(idwErrorCode11)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode11, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM11.EnableDevice(iMachineNumber11, True)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the personnel dialog modally once the device is connected, with CheckDevice set to
    ''' "11" for the whole time it is shown.
    ''' </summary>
    Private Sub LinkPersInfos11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "11"
        FrmPersInfos.ShowDialog()
    End Sub
#End Region
End Class
