' Reads attendance punches from the terminal driven by axCZKEM7 and reports how many it holds,
' using the connection state, machine number and read flag that MainMenu keeps for that terminal.
' The log handler asks the device for all punches or for a date range, then takes one of two
' paths. One path starts BackgroundWorker7 and shows a loading panel. The other path reads each
' punch inline, looks up the person in the database chosen by plat_form, adds a row to lvLogs,
' styles the rows and inserts each of this device's rows into a punch table. The device is
' disabled while records are pulled and enabled again afterwards.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "lecteur de disque"

#End Region

#Region "logs"
    ''' <summary>
    ''' Shared by the two log menu items; sender must be a ToolStripMenuItem or the CType casts
    ''' throw. The branch is chosen by My.Settings.loading_enroll_read. When it equals Nothing, the
    ''' read request is sent and BackgroundWorker7 is started, and no rows are built here. Any other
    ''' value runs the whole read, lookup and store cycle on the UI thread.
    ''' </summary>
    Private Sub LinkGeneralLogData7_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim dwVerifyMode As Integer, dwInOutMode As Integer
        Dim nYear As Integer
        Dim nMonth As Integer
        Dim nDay As Integer
        Dim nHour As Integer
        Dim nMinute As Integer
        Dim nSecond As Integer
        Dim nWorkcode As Integer
        Dim errorcode As Integer
        Dim lvlist As ListViewItem
        Dim myLiteViewItems As ListViewItem
        Dim myChildBranchListViewItem As ListViewItem

        If My.Settings.loading_enroll_read = Nothing Then
            Refresh()

            If bIsConnected7 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Return
            End If

            ' The item's Name picks the request: the whole log, or a date range. Any other name
            ' leaves sReadLogData as it already was.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM7.ReadGeneralLogData(iMachineNumber7)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is cleared before the modal dialog, so the read only goes on if
                ' something sets it to True while the dialog is open.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then
                    Return
                Else
                    ' The range covers whole days: the first date starts at 00:00:00 and the
                    ' second ends at 23:59:59, with month and day padded to two digits (month 3,
                    ' day 7 give "-03-07").
                    sReadLogData = axCZKEM7.ReadTimeGLogData(iMachineNumber7, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00",
                                                              CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")  'ReadTimeGLogData
                End If
            End If

            ' The activation check runs after the device request has already been made, so a
            ' failed check simply abandons the data that was read.
            Call ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then
                Return
            End If

            ' Swaps the loading indicators and resets both counters before the worker starts with
            ' argument 0. ToolStrip2 stays disabled while the loading panel is visible.
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            BackgroundWorker7.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Refresh()
            'examine si la machine est connectée.
            If bIsConnected7 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                Return
            End If

            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM7.ReadGeneralLogData(iMachineNumber7)

            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then
                    Return
                Else
                    ' Same day-boundary range as the other branch: the start date at midnight and
                    ' the end date at 23:59:59.
                    sReadLogData = axCZKEM7.ReadTimeGLogData(iMachineNumber7, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00",
                                                              CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")  'ReadTimeGLogData
                End If
            End If

            Call ClassCon.Product_Activation()
            If ClassCon.BlCheck = True Then
                Exit Sub
            End If

            ' var_enroll_id is overwritten by each SSR_GetGeneralLogData call, together with the
            ' verify, in/out, date and time variables.
            Dim var_enroll_id As String = ""
            myChildBranchListViewItem = New ListViewItem("Items", 0)
            Me.Cursor = Cursors.WaitCursor
            ' Rows already tagged with this device's number in column 7 are removed first, so a
            ' new read replaces the device's rows instead of duplicating them. ToArray takes a
            ' snapshot, so removing items does not disturb the enumeration.
            If lvLogs.Items.Count <> 0 Then
                For Each lvlist In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If lvlist.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                        lvlist.Remove()
                    End If
                Next
            End If

            ' The device is disabled before the Try block starts. The Finally block re-enables it,
            ' even if the lookup or display throws.
            axCZKEM7.EnableDevice(iMachineNumber7, False) 'disable the device
            Try

            ' A false result from the read request skips record processing and goes to the error
            ' report below.
            If sReadLogData Then
                ' Each call returns one stored punch through its ByRef arguments. The loop stops
                ' when the call returns False.
                While axCZKEM7.SSR_GetGeneralLogData(iMachineNumber7, var_enroll_id, dwVerifyMode, dwInOutMode, nYear, nMonth, nDay, nHour, nMinute, nSecond, nWorkcode)
                    ' Reset on every record, so a punch whose enroll id matches nobody shows empty
                    ' fields instead of the previous person's details.
                    Dim var_Nom_Pers As String = Nothing
                    Dim var_sexe As String = Nothing
                    Dim var_Mat_Pers As String = Nothing
                    Dim var_Lib_Srv As String = Nothing
                    Dim var_Get_Cod_Soc As String = Nothing

                    ' plat_form 0 uses ClassCon.mycommand with positional ? placeholders, so
                    ' parameters must be added in the same order as they appear in the SQL.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()

                            ' In single-company mode the match is limited to the device's company
                            ' code, taken from SubItems(7) of device row 6. In multi-company mode
                            ' only the enroll id is matched, and COD_SOC is read back as a fifth
                            ' column.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(6).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", var_enroll_id.ToString)

                            ElseIf My.Settings.multi_cmp_mode = True Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", var_enroll_id.ToString)

                            End If

                        End With

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ' If several rows match, the last one read wins. If none match, the fields
                        ' stay Nothing.
                        While ClassCon.SQLread.Read = True
                            var_Nom_Pers = ClassCon.SQLread.Item(0).ToString
                            var_sexe = ClassCon.SQLread.Item(1).ToString
                            var_Mat_Pers = ClassCon.SQLread.Item(2).ToString
                            var_Lib_Srv = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                var_Get_Cod_Soc = ClassCon.SQLread.Item(4).ToString
                            End If

                        End While
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then
                        ' plat_form 1 queries Oracle with named :parameters. Without card
                        ' correspondence, the enroll id padded with zeros is used directly as
                        ' MAT_PERS. For example, "42" with matricule_length 6 becomes "000042". An
                        ' id already at that length or longer is left unchanged.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                ' The display name joins NOM_PERS and PRN_PERS with a space. The
                                ' service label comes from a correlated subquery on the same
                                ' company and service codes.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where " & _
                                            "PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(6).SubItems(7).Text)
                                .Parameters.AddWithValue("mat_pers", var_enroll_id.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                var_Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                var_sexe = ClassCon.SQLReadORA.Item(1).ToString
                                var_Lib_Srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        ElseIf My.Settings.corresp_mat_pers = True Then
                            ' With card correspondence there are two queries. The padded enroll id
                            ' is first treated as NUM_CARTE to find the company and registration
                            ' number, and that pair is then used to fetch the person.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                ' rownum=1 keeps at most one mapping row. With disabled_pers set,
                                ' the mapping must also point to a PERSONNEL row whose ACTIVE flag
                                ' is 'O'.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and " & _
                                                                            "(select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("num_carte", var_enroll_id.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                var_Get_Cod_Soc = ClassCon.SQLReadORA.Item(0).ToString
                                var_Mat_Pers = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where " & _
                                            "PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                                ' An empty string is bound instead of Nothing when the card lookup
                                ' returned no row.
                                .Parameters.AddWithValue("cod_soc", If(var_Get_Cod_Soc, ""))
                                .Parameters.AddWithValue("mat_pers", If(var_Mat_Pers, ""))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                var_Nom_Pers = ClassCon.SQLReadORA.Item(0).ToString
                                var_sexe = ClassCon.SQLReadORA.Item(1).ToString
                                var_Lib_Srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                        End If

                    ElseIf My.Settings.plat_form = 2 Then

                    End If


                    ' Row layout: 0 company, 1 registration number, 2 enroll id, 3 name, 4
                    ' service, 5 date, 6 time, 7 device number, 8 store status. The later styling
                    ' and insert code index these columns.
                    With lvLogs
                        ' Column 0 holds the company code. It comes from the device row only
                        ' in single-company mode (or on plat_form 1) without card correspondence
                        ' (which only plat_form 1 looks up). Otherwise it comes from the lookup
                        ' and is empty for an unmatched punch.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(6).SubItems(7).Text)
                            Else
                                .Items.Add(var_Get_Cod_Soc)
                            End If
                        Else
                            .Items.Add(var_Get_Cod_Soc)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            ' The source of column 1 depends on the platform. plat_form 0 uses the
                            ' looked-up mat_pers (Nothing if unmatched). plat_form 1 uses either
                            ' the padded enroll id or the card-mapped number. plat_form 2 writes
                            ' an empty string.
                            If My.Settings.plat_form = 0 Then
                                .Add(var_Mat_Pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(var_enroll_id.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(var_Mat_Pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(var_enroll_id.ToString)
                            .Add(var_Nom_Pers)
                            .Add(var_Lib_Srv)

                            ' The date is written as dd/MM/yyyy and the time as HH:mm, so seconds
                            ' are dropped. For example, day 7 and month 3 give "07/03/", followed
                            ' by the year, and 8 h 5 min gives "08:05".
                            .Add(nDay.ToString("00") & "/" & nMonth.ToString("00") & "/" & nYear.ToString)
                            .Add(nHour.ToString("00") & ":" & nMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(6).SubItems(2).Text)
                            .Add("")

                            ' Image 0 is used for "Homme" or "M" and image 1 for "Femme" or "F".
                            ' Image 2 is used for anything else, including an unmatched person.
                            If var_sexe = "Homme" Or var_sexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf var_sexe = "Femme" Or var_sexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If

                        End With

                    End With

                End While

                ' SubItems(6) of the device row is read as three 3-digit channels in the order
                ' red, green, blue. For example, "255128000" gives red 255, green 128 and blue 0.
                ' Each part must convert to 0–255, or FromArgb throws.
                If lvLogs.Items.Count <> 0 Then
                    For Each lvlist In lvLogs.Items
                        If lvlist.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                            lvlist.UseItemStyleForSubItems = False
                            lvlist.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(6).SubItems(6).Text.Substring(6, 3)))
                        End If

                        ' A name cell with text is shown in bold Tahoma 8, so rows where a person
                        ' was found stand out.
                        If lvlist.SubItems(3).Text <> Nothing Then
                            lvlist.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If

                    Next
                End If
                ' Scrolls to the newest row. Every row's name cell is reset to white, including
                ' rows from other devices, and only the last row's name cell is highlighted.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                For Each lvlist In lvLogs.Items
                    lvlist.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' UseItemStyleForSubItems must be False for sub-item BackColor to show. Columns 0,
                ' 2, 4 and 6 are greyed on every row in the list.
                If lvLogs.Items.Count <> 0 Then
                    For Each lvlist In lvLogs.Items
                        lvlist.UseItemStyleForSubItems = False
                        lvlist.SubItems(0).BackColor = Color.Gainsboro
                        lvlist.SubItems(2).BackColor = Color.Gainsboro
                        lvlist.SubItems(4).BackColor = Color.Gainsboro
                        lvlist.SubItems(6).BackColor = Color.Gainsboro

                    Next
                End If

                ' Every row of this device in the list is written. Each row is stored on its
                ' own, so one failure does not stop the others.
                For Each myLiteViewItems In lvLogs.Items
                    ' Rows belonging to other devices are skipped, so only this device's rows are
                    ' written.
                    If myLiteViewItems.SubItems(7).Text <> ListDevicesConnection.Items(6).SubItems(2).Text Then Continue For
                    Try
                        Dim dt_date As Date
                        Dim dwDate As Integer
                        If My.Settings.plat_form = 0 Then
                            ' CDate parses column 5 using the current culture. cod_jour is the
                            ' year followed by the day-of-year padded to three digits. For
                            ' example, day-of-year 45 gives the year followed by "045".
                            dt_date = CDate(myLiteViewItems.SubItems(5).Text)
                            dwDate = CInt(dt_date.Year & dt_date.DayOfYear.ToString.PadLeft(3, "0"))

                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .Parameters.Clear()
                                ' Column values are stored as their displayed strings, and
                                ' mouchard is always 'A' for rows written here.
                                .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                                    "values(?,?,?,?,?,?,'A')"
                                .Parameters.AddWithValue("@cod_soc", myLiteViewItems.SubItems(0).Text)
                                .Parameters.AddWithValue("@enroll_id", myLiteViewItems.SubItems(2).Text)
                                .Parameters.AddWithValue("@jour", myLiteViewItems.SubItems(5).Text)
                                .Parameters.AddWithValue("@heure", myLiteViewItems.SubItems(6).Text)
                                .Parameters.AddWithValue("@num_point", myLiteViewItems.SubItems(7).Text)
                                .Parameters.AddWithValue("@cod_jour", CStr(dwDate))
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 1 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' REF and IND are always inserted as '0'. The card number stored
                                ' is column 2, the raw enroll id.
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                                    "values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                                .Parameters.AddWithValue("cod_soc", myLiteViewItems.SubItems(0).Text)
                                .Parameters.AddWithValue("num_carte", myLiteViewItems.SubItems(2).Text)
                                .Parameters.AddWithValue("jour", myLiteViewItems.SubItems(5).Text)
                                .Parameters.AddWithValue("heure", myLiteViewItems.SubItems(6).Text)
                                .Parameters.AddWithValue("num_point", myLiteViewItems.SubItems(7).Text)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        ElseIf My.Settings.plat_form = 2 Then

                        End If

                        ' Column 8 records the result of each row: green when the insert ran,
                        ' salmon when any exception was caught. The exception itself is discarded.
                        myLiteViewItems.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        myLiteViewItems.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next

            Else
                ' GetLastError tells the two failure cases apart. A nonzero code is reported as a
                ' read failure, and a zero code as an empty device. Both messages appear only when
                ' GetMessageBox is True.
                Me.Cursor = Cursors.Default
                axCZKEM7.GetLastError(errorcode)
                If (errorcode <> 0) Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & errorcode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If

            End If
            Finally
            ' Runs whether or not an exception occurred. Open readers are closed, the device is
            ' re-enabled and the cursor is restored.
            ClassCon.CloseReaders()
            axCZKEM7.EnableDevice(iMachineNumber7, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Shows the number of punches the device reports. Unlike the log reader, this handler does not
    ''' check GetMessageBox before showing its messages.
    ''' </summary>
    Private Sub LinkRecordCount7_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Refresh()
        Dim errorcode As Integer
        Dim Dwvalue As Integer

        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dwvalue = 0
        ' The device is disabled around the status query and enabled again afterwards, whether the
        ' query succeeds or fails.
        axCZKEM7.EnableDevice(iMachineNumber7, False)
        ' Dwvalue is filled by the status query. On failure, the device's last error code is shown
        ' instead.
        If axCZKEM7.GetDeviceStatus(iMachineNumber7, 6, Dwvalue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " + Dwvalue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM7.GetLastError(errorcode)
            MsgBox("L'opération a échoué,Code d'erreur = " & errorcode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM7.EnableDevice(iMachineNumber7, True)
    End Sub
#End Region

End Class
