' Reads the attendance log of the device held in `axCZKEM6`, whose settings row is
' `ListDevicesConnection.Items(5)`, and shows a count of its stored records. The log handler has
' two routes, chosen by `loading_enroll_read`. One route starts `BackgroundWorker6` after the
' shared checks. The other route fetches each record, resolves the person through SQL (`plat_form`
' 0) or Oracle (`plat_form` 1), adds a row to `lvLogs`, styles the grid, then inserts every row of
' this device into the database. Both routes keep the same order: connection check, log read
' request, activation check, then processing. They share the form fields `sReadLogData`,
' `mycommand`/`ORAcommand` and the readers.
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Récupération des données de la machine F6"

    ''' <summary>
    ''' Handles both menu entries, `CMSGeneralLogData` (whole log) and `CMSGeneralLogDataDate` (date
    ''' range), telling them apart by the sender's `ToolStripMenuItem` name, so any other sender
    ''' type makes `DirectCast` throw.
    ''' </summary>
    Private Sub LinkGeneralLogData6_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An unset `loading_enroll_read` selects the background route; any set value selects the
        ' synchronous route in the `Else` branch.
        If My.Settings.loading_enroll_read = Nothing Then

            Me.Refresh()
            ' A disconnected device stops the handler here; the warning appears only when
            ' `GetMessageBox` is True, so the exit can be silent.
            If bIsConnected6 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                End If
                Exit Sub
            End If

            ' `sReadLogData` is the device's success flag for loading its log into memory; the
            ' record loop later depends on it.
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM6.ReadGeneralLogData(iMachineNumber6)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' The dialog must set `blCheck` to True to confirm; closing it any other way
                ' leaves False and nothing is read.
                blCheck = False : FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' Builds "yyyy-MM-dd HH:mm:ss" bounds covering whole days: the first date from
                ' 00:00:00 and the second up to 23:59:59. A month of 3 becomes "03" through
                ' `ToString("00")`.
                sReadLogData = axCZKEM6.ReadTimeGLogData(iMachineNumber6, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If


            ' The activation check runs after the read request, and a True `BlCheck` abandons the
            ' work before anything is displayed.
            ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub


            ' Resets the loading indicators and counters so progress starts from zero before the
            ' worker runs.
            Pic1Loading.Image = My.Resources.arrowright24 : Pic2Loading.Image = Nothing : Pic1A.Image = My.Resources.waitgif24 : Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)" : LblWriteCount.Text = "0/0 ligne(s)"
            ' The argument 0 is passed to the worker. The toolbar stays disabled and the panel
            ' shown until code outside this handler restores them.
            BackgroundWorker6.RunWorkerAsync(0) : ToolStrip2.Enabled = False : PnlLoading.Show()

        Else

            ' Receivers for `SSR_GetGeneralLogData`: each call fills them with the badge,
            ' verify/in-out modes and the timestamp parts of one record.
            Dim sdwEMachineNumber, sdwErrorCode, sdwReadMark, sdwInOutMode As Integer
            Dim sdwYear, sdwMonth, sdwDay, sdwHour, sdwMinute, sdwSecond As Integer
            Dim sPIN2 As String

            Me.Refresh()
            If bIsConnected6 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                End If
                Exit Sub
            End If
            If DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM6.ReadGeneralLogData(iMachineNumber6)
            ElseIf DirectCast(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False : FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM6.ReadTimeGLogData(iMachineNumber6, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If


            ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub


            ' `sPIN2` receives each record's badge number.
            sPIN2 = ""
            Cursor = Cursors.WaitCursor
            ' Removes this device's earlier rows, matched on column 7, before a reload so its
            ' records are not listed twice; rows from other devices stay.
            If lvLogs.Items.Count <> 0 Then
                ' Enumerating a `ToArray` snapshot allows `Remove` inside the loop; removing while
                ' iterating the live collection would break enumeration.
                For Each MyItems As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If MyItems.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                        MyItems.Remove()
                    End If
                Next
            End If
            ' The device stays disabled while its records are fetched and saved; the `Finally`
            ' below re-enables it even when an exception escapes.
            axCZKEM6.EnableDevice(iMachineNumber6, False)
            Try
            ' False means the device could not supply a log, and the `Else` branch then reports
            ' either an error code or an empty log.
            If sReadLogData Then
                ' Each successful call advances to the next buffered record, and False ends the
                ' loop.
                While axCZKEM6.SSR_GetGeneralLogData(iMachineNumber6, sPIN2, sdwReadMark, sdwInOutMode, sdwYear, sdwMonth, sdwDay, sdwHour, sdwMinute, sdwSecond, sdwEMachineNumber)

                    ' Reset per record so one person's lookup values never carry over to the next
                    ' record.
                    Dim sMatPers As String = Nothing
                    Dim sNomPers As String = Nothing
                    Dim sSexe As String = Nothing
                    Dim sSerPers As String = Nothing
                    Dim sCodSoc As String = Nothing

                    ' `plat_form` 0 uses `mycommand` with positional `?` markers, so the
                    ' parameters must be added in the order the markers appear.
                    If My.Settings.plat_form = 0 Then

                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' In single-company mode, the match is restricted to the device's own
                        ' company (column 7 of its settings row). In multi-company mode, the
                        ' company is read back as a fifth column.
                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(5).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", sPIN2.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("@enroll_id", sPIN2.ToString)
                        End If


                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the last row read wins; if none match, the fields
                        ' stay `Nothing` and the row shows blank name and service.
                        While SQLread.Read
                            sNomPers = SQLread(0).ToString
                            sSexe = SQLread(1).ToString
                            sMatPers = SQLread(2).ToString
                            sSerPers = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then sCodSoc = SQLread(4).ToString
                        End While
                        SQLread.Close()
                        mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then

                        ' `corresp_mat_pers` False treats the badge as the staff number itself.
                        ' True first maps the badge through `point_personnel.NUM_CARTE` to a
                        ' company and staff number.
                        If My.Settings.corresp_mat_pers = False Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL " & _
                                                    "where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                            ORAcommand.Parameters.Clear()
                            ORAcommand.Parameters.Add("COD_SOC", OracleType.Char).Value = ListDevicesConnection.Items(5).SubItems(7).Text
                            ' Left-pads the badge to `matricule_length` with zeros: with length 6,
                            ' badge "42" becomes "000042".
                            ORAcommand.Parameters.Add("MAT_PERS", OracleType.Char).Value = sPIN2.ToString.PadLeft(My.Settings.matricule_length, "0")

                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                sNomPers = SQLReadORA(0).ToString
                                sSexe = SQLReadORA(1).ToString
                                sSerPers = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()
                        Else
                            ORAcommand.Connection = sqlORA
                            ' With `disabled_pers` True, a card counts only when its `PERSONNEL`
                            ' row has `ACTIVE` = 'O', so cards of inactive staff resolve to
                            ' nothing.
                            If My.Settings.disabled_pers = False Then
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1"
                            Else
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:NUM_CARTE And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ORAcommand.Parameters.Clear()
                            ' The card number uses the same zero padding as staff numbers;
                            ' `rownum=1` keeps at most one mapping per card.
                            ORAcommand.Parameters.Add("NUM_CARTE", OracleType.Char).Value = sPIN2.ToString.PadLeft(My.Settings.matricule_length, "0")
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                sCodSoc = SQLReadORA(0).ToString
                                sMatPers = SQLReadORA(1).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()

                            ORAcommand.Connection = sqlORA
                            ' Depends on sCodSoc and sMatPers from the card lookup just above.
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL " & _
                                                    "where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                            ORAcommand.Parameters.Clear()
                            ORAcommand.Parameters.Add("COD_SOC", OracleType.Char).Value = sCodSoc
                            ORAcommand.Parameters.Add("MAT_PERS", OracleType.Char).Value = sMatPers

                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                sNomPers = SQLReadORA(0).ToString
                                sSexe = SQLReadORA(1).ToString
                                sSerPers = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()
                            ORAcommand.Parameters.Clear()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    ' Column 0 is the company code: from the lookup in multi-company mode (but for
                    ' plat_form 1) or card mode on plat_form 1, otherwise the device's own company.
                    lvLogs.Items.Add(If(My.Settings.multi_cmp_mode = True And My.Settings.plat_form <> 1, sCodSoc, If(My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0, ListDevicesConnection.Items(5).SubItems(7).Text, sCodSoc)))
                    ' Column layout relied on by index below: 0 company, 1 staff number, 2 badge,
                    ' 3 name, 4 service, 5 date, 6 time, 7 device, 8 save status. With plat_form
                    ' 2, column 1 is empty.
                    With lvLogs.Items(lvLogs.Items.Count - 1).SubItems
                        If My.Settings.plat_form = 0 Then
                            .Add(sMatPers)
                        ElseIf My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Then
                                .Add(sPIN2.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                .Add(sMatPers)
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            .Add("")
                        End If
                        ' Column 2 keeps the raw, unpadded badge, which the save step sends as
                        ' `enroll_id` or `NUM_CARTE`.
                        .Add(sPIN2.ToString)
                        .Add(sNomPers)
                        .Add(sSerPers)
                        ' Date is stored as dd/MM/yyyy and time as HH:mm without seconds, so two
                        ' records in the same minute look identical.
                        .Add(sdwDay.ToString("00") & "/" & sdwMonth.ToString("00") & "/" & sdwYear.ToString())
                        .Add(sdwHour.ToString("00") & ":" & sdwMinute.ToString("00"))
                        .Add(ListDevicesConnection.Items(5).SubItems(2).Text)
                        .Add("")

                        ' Icons are 0 for male ("Homme"/"M"), 1 for female ("Femme"/"F"), and 2
                        ' for anything else, including a badge with no match.
                        If sSexe = "Homme" Or sSexe = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf sSexe = "Femme" Or sSexe = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With

                End While

                ' Only this device's cells in column 7 get its colour, so rows from different
                ' devices stay distinguishable; `UseItemStyleForSubItems` must be False for
                ' sub-item colours to show.
                If lvLogs.Items.Count <> 0 Then
                    For Each MyItems As ListViewItem In lvLogs.Items
                        If MyItems.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                            MyItems.UseItemStyleForSubItems = False
                            ' Column 6 of the settings row holds nine digits split into
                            ' three-digit components: "255128000" gives red 255, green 128, blue
                            ' 0.
                            MyItems.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(5).SubItems(6).Text.Substring(6, 3)))
                        End If
                        ' A blank name compares equal to `Nothing` in VB, so only resolved names
                        ' are bolded.
                        If Not MyItems.SubItems(3).Text = Nothing Then MyItems.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If


                ' Scrolls to the newest row and marks only its name cell in sky blue after
                ' clearing every other name cell to white.
                If lvLogs.Items.Count <> 0 Then
                    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                    For Each MyItems As ListViewItem In lvLogs.Items
                        MyItems.SubItems(3).BackColor = Color.White
                    Next
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Shades columns 0, 2, 4 and 6 of every row so alternate columns stand out.
                If lvLogs.Items.Count <> 0 Then
                    For Each MyItems As ListViewItem In lvLogs.Items
                        MyItems.UseItemStyleForSubItems = False
                        MyItems.SubItems(0).BackColor = Color.Gainsboro
                        MyItems.SubItems(2).BackColor = Color.Gainsboro
                        MyItems.SubItems(4).BackColor = Color.Gainsboro
                        MyItems.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If


                ' Every listed row of this device is saved; the outcome shows in column 8.
                For Each MyItems As ListViewItem In lvLogs.Items
                    ' Only rows of this device are saved; rows of other devices already in the
                    ' grid are skipped.
                    If MyItems.SubItems(7).Text <> ListDevicesConnection.Items(5).SubItems(2).Text Then Continue For
                    ' Each row has its own `Try`, so one failed insert marks that row and the loop
                    ' continues with the next.
                    Try

                        If My.Settings.plat_form = 0 Then

                            Dim sDatesql As DateTime : Dim sCodJour As Integer

                            ' Parses the dd/MM/yyyy text by implicit conversion, so the result
                            ' depends on how the current culture reads that format.
                            sDatesql = MyItems.SubItems(5).Text
                            ' Year digits followed by the three-digit day of year: the 45th day of
                            ' a year gives the year then "045".
                            sCodJour = sDatesql.Year & sDatesql.DayOfYear.ToString.PadLeft(3, "0")

                            mycommand.Connection = sqlcon
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                            "values(?,?,?,?,?,?,'A')"
                            mycommand.Parameters.Clear()
                            mycommand.Parameters.AddWithValue("@cod_soc", MyItems.SubItems(0).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", MyItems.SubItems(2).Text)
                            mycommand.Parameters.AddWithValue("@jour", MyItems.SubItems(5).Text)
                            mycommand.Parameters.AddWithValue("@heure", MyItems.SubItems(6).Text)
                            mycommand.Parameters.AddWithValue("@num_point", MyItems.SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@cod_jour", sCodJour.ToString)
                            ' `Finally` clears the shared command's parameters even when the
                            ' insert throws, so the next row starts with an empty list.
                            Try
                                mycommand.ExecuteNonQuery()
                            Finally
                                mycommand.Parameters.Clear()
                            End Try

                        ElseIf My.Settings.plat_form = 1 Then

                            ORAcommand.Connection = sqlORA
                            ' The row is inserted with `REF` and `IND` fixed at '0'.
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                            "values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                            ORAcommand.Parameters.Clear()
                            ORAcommand.Parameters.Add("COD_SOC", OracleType.Char).Value = MyItems.SubItems(0).Text
                            ORAcommand.Parameters.Add("NUM_CARTE", OracleType.Char).Value = MyItems.SubItems(2).Text
                            ORAcommand.Parameters.Add("JOUR", OracleType.Char).Value = MyItems.SubItems(5).Text
                            ORAcommand.Parameters.Add("HEURE", OracleType.Char).Value = MyItems.SubItems(6).Text
                            ORAcommand.Parameters.Add("NUM_POINT", OracleType.Char).Value = MyItems.SubItems(7).Text
                            Try
                                ORAcommand.ExecuteNonQuery()
                            Finally
                                ORAcommand.Parameters.Clear()
                            End Try

                        ElseIf My.Settings.plat_form = 2 Then

                        End If

                        ' Green marks a completed row, including `plat_form` 2, where nothing is
                        ' written.
                        MyItems.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        ' Salmon marks a failed insert or date parse; the exception is not
                        ' reported any further.
                        MyItems.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next

            Else
                ' The cursor is reset before a message box, so the dialog does not show the wait
                ' cursor.
                Cursor = Cursors.Default
                axCZKEM6.GetLastError(sdwErrorCode)
                ' A zero error code on a failed read is taken to mean the device holds no records.
                If sdwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & sdwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Else
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Else
                    End If
                End If
            End If
            Finally
            ' Runs on every exit from the `Try`, including exceptions from lookups, so readers are
            ' closed and the device is usable again.
            CloseReaders()
            axCZKEM6.EnableDevice(iMachineNumber6, True)
            Cursor = Cursors.Default
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shows how many records the device holds; unlike the log handler, its messages ignore
    ''' `GetMessageBox` and always appear.
    ''' </summary>
    Private Sub LinkRecordCount6_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sdwErrorCode, sdwRecordCount As Integer

        Me.Refresh()
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' The count starts at 0 and the device is disabled during the status query.
        sdwRecordCount = 0 : axCZKEM6.EnableDevice(iMachineNumber6, False)

        ' The status code 6 query fills `sdwRecordCount`, which is reported as the number of
        ' punches; on failure the device's last error code is shown.
        If axCZKEM6.GetDeviceStatus(iMachineNumber6, 6, sdwRecordCount) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & sdwRecordCount.ToString(), MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM6.GetLastError(sdwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & sdwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        ' Runs on both outcomes, so the device never stays disabled after the query.
        axCZKEM6.EnableDevice(iMachineNumber6, True)

    End Sub
#End Region


End Class
