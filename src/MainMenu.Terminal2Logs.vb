' Reads attendance records from the second connected terminal, shows them in lvLogs and stores
' them in the database, and can also report how many records the terminal holds. The log handler
' first loads the terminal's records, either all of them or a date range chosen in
' FrmReadLogDataDate, into sReadLogData's read buffer. It then either hands the work to
' BackgroundWorker2 or, in its second branch, walks each record on the UI thread: it looks up the
' person by plat_form, adds a row, styles the list and inserts each of this device's rows.
' ListDevicesConnection.Items(1) holds this terminal's entry; its subitem 2 labels the device,
' subitem 6 holds its colour and subitem 7 its company code. The device is disabled while records
' are read and is re-enabled afterwards.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO
Imports ExcelObj = Microsoft.Office.Interop.Excel
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Toolbar Zk Qualisys 2"

    ''' <summary>
    ''' Both branches repeat the same connection check, read call and activation check; they differ
    ''' only in what runs after them.
    ''' </summary>
    Private Sub LinkGeneralLogData2_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)

        ' When the setting equals Nothing, the default of its type, reading goes to
        ' BackgroundWorker2; otherwise the whole read and save runs here and blocks the form until
        ' it ends.
        If My.MySettings.Default.loading_enroll_read = Nothing Then
            Refresh()

            ' GetMessageBox only silences the warning; the handler returns whether or not the
            ' message is shown.
            If bIsConnected2 = False Then

                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

                End If

                Return
            End If

            '------------------------------------------------

            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                ' The menu item's name chooses a full read or a dated read, and the result is kept
                ' in sReadLogData. If the name matches neither item, sReadLogData keeps the value
                ' left by the previous read.
                sReadLogData = axCZKEM2.ReadGeneralLogData(iMachineNumber2)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is cleared before the dialog opens, so the read only goes ahead if
                ' something sets it to True while the dialog is shown.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Return
                ' The range spans whole days: the first date starts at 00:00:00 and the second
                ' ends at 23:59:59, with month and day zero-padded by the "00" format, so month 3
                ' and day 5 become "-03-05".
                sReadLogData = axCZKEM2.ReadTimeGLogData(iMachineNumber2, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " " & "00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " " & "23:59:59")
            End If

            '-------------------------------------------------

            ClassCon.Product_Activation()

            ' Product_Activation sets BlCheck, and a True value stops the read before any device
            ' work or UI change.
            If ClassCon.BlCheck = True Then
                Return
            End If

            'START PROCESS
            Pic1Loading.Image = My.Resources.arrowright24
            ' The loading panel's icons and counters are reset before the worker starts, so
            ' progress from an earlier run is not shown.
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            ' The toolbar is disabled just after the start so that it cannot trigger a second
            ' RunWorkerAsync on the same busy worker, which would throw.
            BackgroundWorker2.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            ' Same preamble as the branch above; from here on the records are processed directly
            ' instead of by the worker.
            Refresh()

            If bIsConnected2 = False Then

                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

                End If

                Return
            End If

            '------------------------------------------------

            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM2.ReadGeneralLogData(iMachineNumber2)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Return
                sReadLogData = axCZKEM2.ReadTimeGLogData(iMachineNumber2, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " " & "00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " " & "23:59:59")
            End If

            '-------------------------------------------------

            ClassCon.Product_Activation()

            If ClassCon.BlCheck = True Then
                Return
            End If

            '-------------------------

            Dim var_enroll_id As String = ""
            Dim var_enroll_item As New ListViewItem("Items", 0)
            ' These are passed ByRef to SSR_GetGeneralLogData and receive the fields of the
            ' current record on each call.
            Dim iLastError, bVerifyMode, bInOutMode, iYear, iMonth, iDay, iHour, iMinute, iSecond, idwWorkCode As Integer

            Me.Cursor = Cursors.WaitCursor
            ' Rows loaded earlier from this terminal, matched on the device column, are removed so
            ' a new read does not duplicate them. Looping over a ToArray copy lets items be
            ' removed without changing the collection being enumerated.
            If Not lvLogs.Items.Count = 0 Then
                For Each items As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If items.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then
                        items.Remove()
                    End If
                Next
            End If

            ' The terminal is disabled for the whole read; the Finally at the end re-enables it
            ' even when an exception escapes.
            axCZKEM2.EnableDevice(iMachineNumber2, False)
            Try

            ' sReadLogData holds the success result of the read call; False leads to the
            ' error-code branch below.
            If sReadLogData Then

                '----------------------------------------------------------------------------------

                Do While axCZKEM2.SSR_GetGeneralLogData(iMachineNumber2, var_enroll_id, bVerifyMode, bInOutMode, iYear, iMonth, iDay, iHour, iMinute, iSecond, idwWorkCode)

                    Dim nom_pers, CodeSexe, CodeMatricule, var_service, var_cmp As String

                    ' VB keeps the values of locals declared inside a loop from one pass to the
                    ' next, so these resets stop a person who is not found from inheriting the
                    ' previous record's name, sex or service.
                    nom_pers = Nothing
                    CodeSexe = Nothing
                    CodeMatricule = Nothing
                    var_service = Nothing
                    var_cmp = Nothing

                    ' plat_form 0 uses OLE DB with positional "?" markers, so the parameters bind
                    ' by the order they are added, not by their names.
                    If My.MySettings.Default.plat_form = 0 Then
                        ClassCon.mycommand.Connection = ClassCon.sqlcon
                        ClassCon.mycommand.Parameters.Clear()

                        ' In single-company mode the company code comes from the device entry; in
                        ' multi-company mode the query also returns COD_SOC, which becomes the
                        ' row's company.
                        If My.MySettings.Default.multi_cmp_mode = False Then
                            ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", var_enroll_id.ToString)
                        Else
                            ClassCon.mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", var_enroll_id.ToString)
                        End If

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        ' If several rows match, the last one read wins; if none match, the fields
                        ' stay Nothing and the row shows blanks.
                        While ClassCon.SQLread.Read
                            nom_pers = ClassCon.SQLread.Item(0).ToString
                            CodeSexe = ClassCon.SQLread.Item(1).ToString
                            CodeMatricule = ClassCon.SQLread.Item(2).ToString
                            var_service = ClassCon.SQLread.Item(3).ToString

                            If My.MySettings.Default.multi_cmp_mode = True Then
                                var_cmp = ClassCon.SQLread.Item(4).ToString
                            End If

                        End While
                        ' The reader is closed and the parameters cleared because the same shared
                        ' command and connection are reused for the next record and for the
                        ' inserts.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()
                    ElseIf My.MySettings.Default.plat_form = 1 Then

                        ' Without card correspondence the enroll id is used as the matricule,
                        ' left-padded with zeros to matricule_length; for example id 42 with a
                        ' length of 6 becomes "000042".
                        If My.MySettings.Default.corresp_mat_pers = False Then
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.Parameters.Clear()
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                            ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", var_enroll_id.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                                CodeSexe = ClassCon.SQLReadORA.Item(1).ToString
                                var_service = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.Parameters.Clear()
                            If My.MySettings.Default.disabled_pers = False Then
                                ' With card correspondence the padded enroll id is first treated
                                ' as a card number to find the company and matricule, taking one
                                ' row only; with disabled_pers set, only cards of personnel whose
                                ' ACTIVE flag is 'O' match.
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"
                            Else
                                ClassCon.ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ClassCon.ORAcommand.Parameters.AddWithValue("num_carte", var_enroll_id.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                var_cmp = ClassCon.SQLReadORA.Item(0).ToString
                                CodeMatricule = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            ' When no card matched, both values are still Nothing and are sent as
                            ' DBNull; an equality test against NULL is never true, so the name
                            ' lookup returns no row.
                            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", If(var_cmp, CObj(DBNull.Value)))
                            ClassCon.ORAcommand.Parameters.AddWithValue("mat_pers", If(CodeMatricule, CObj(DBNull.Value)))

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                                CodeSexe = ClassCon.SQLReadORA.Item(1).ToString
                                var_service = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If
                    ElseIf My.MySettings.Default.plat_form = 2 Then

                    End If


                    ' Columns are: 0 company, 1 matricule (empty with plat_form 2), 2 enroll id, 3
                    ' name, 4 service, 5 date, 6 time, 7 device, 8 save status.
                    With lvLogs
                        ' Outside the two cases below, that is multi-company mode on plat_form 0
                        ' or 2, the company comes from var_cmp, which plat_form 2 never fills.
                        If My.MySettings.Default.multi_cmp_mode = False Or My.MySettings.Default.plat_form = 1 Then
                            If My.MySettings.Default.corresp_mat_pers = False Or My.MySettings.Default.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(1).SubItems(7).Text)
                            Else
                                ' In card-matching (not on plat_form 0) or multi-company mode,
                                ' the company comes from the database row rather than from the
                                ' device entry.
                                .Items.Add(var_cmp)
                            End If
                        Else
                            .Items.Add(var_cmp)
                        End If


                        ' Subitems are added in column order after the company, which Items.Add
                        ' already placed in column 0.
                        With .Items.Item(.Items.Count - 1).SubItems
                            If My.MySettings.Default.plat_form = 0 Then
                                .Add(CodeMatricule)
                            ElseIf My.MySettings.Default.plat_form = 1 Then
                                If My.MySettings.Default.corresp_mat_pers = False Then
                                    ' On plat_form 1 without card correspondence the matricule
                                    ' column shows the same zero-padded enroll id that was sent to
                                    ' the lookup.
                                    .Add(var_enroll_id.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))
                                Else
                                    .Add(CodeMatricule)
                                End If
                            ElseIf My.MySettings.Default.plat_form = 2 Then
                                .Add("")
                            End If
                            .Add(var_enroll_id.ToString)
                            .Add(nom_pers)
                            .Add(var_service)
                            ' The date is written as dd/MM/yyyy, so day 5 and month 3 give
                            ' "05/03/" followed by the four-digit year. Seconds are dropped from
                            ' the time, which is shown as HH:mm.
                            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                            .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(1).SubItems(2).Text)
                            ' The save-status column starts empty and is only coloured by the save
                            ' loop below.
                            .Add("")


                            ' Both word and letter sex codes are accepted; any other value,
                            ' including a person who was not found, gets image 2.
                            If CodeSexe = "Homme" Or CodeSexe = "M" Then
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf CodeSexe = "Femme" Or CodeSexe = "F" Then
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With

                Loop

                '----------------------------------------------------

                If Not lvLogs.Items.Count = 0 Then
                    ' This pass covers the whole list, and only rows from this terminal get the
                    ' device colour.
                    For Each mlvLog As ListViewItem In lvLogs.Items
                        If mlvLog.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then
                            ' Without this line the item's own style would override the subitem
                            ' colours.
                            mlvLog.UseItemStyleForSubItems = False
                            ' Subitem 6 of the device entry is read as three 3-digit fields for
                            ' red, green and blue, so "255128000" gives 255, 128 and 0.
                            mlvLog.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(1).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(1).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' Only rows with a found name get a bold name cell, so unknown enroll ids
                        ' stand out as plain rows.
                        If Not mlvLog.SubItems(3).Text = Nothing Then
                            mlvLog.SubItems(3).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
                        End If
                    Next
                End If

                ' The view scrolls to the newest row and moves the SkyBlue highlight from every
                ' other row's name cell to the last one.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each mlvLog As ListViewItem In lvLogs.Items
                    mlvLog.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                '--------------------------------

                '--------------- Config Plan ------------------------
                If Not lvLogs.Items.Count = 0 Then
                    For Each lvLgs As ListViewItem In lvLogs.Items
                        ' The shading of columns 0, 2, 4 and 6 is applied to every row in the
                        ' list, including rows from other terminals.
                        lvLgs.UseItemStyleForSubItems = False
                        lvLgs.SubItems(0).BackColor = Color.Gainsboro
                        lvLgs.SubItems(2).BackColor = Color.Gainsboro
                        lvLgs.SubItems(4).BackColor = Color.Gainsboro
                        lvLgs.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                '----------------------------------------------------

                '-------------------------------------

                '------------- Save Log Data ---------------------------
                For Each lvDevLog As ListViewItem In lvLogs.Items
                    ' Only this terminal's rows are inserted; rows from other devices stay in the
                    ' list and are not saved again.
                    If lvDevLog.SubItems(7).Text <> ListDevicesConnection.Items(1).SubItems(2).Text Then Continue For
                    Try
                        If My.MySettings.Default.plat_form = 0 Then
                            ' The day code is the year followed by the day of the year padded to
                            ' three digits; the 45th day gives the four-digit year then "045",
                            ' read as one integer.
                            Dim idate As Date = CDate(lvDevLog.SubItems(5).Text)
                            Dim vcod_jour As Integer = CInt(idate.Year & idate.DayOfYear.ToString.PadLeft(3, "0"))
                            ClassCon.mycommand.Connection = ClassCon.sqlcon
                            ClassCon.mycommand.Parameters.Clear()
                            ' OLE DB binds by position, so the six parameters must be added in the
                            ' same order as the columns.
                            ClassCon.mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", lvDevLog.SubItems(0).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("@enroll_id", lvDevLog.SubItems(2).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("@jour", lvDevLog.SubItems(5).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("@heure", lvDevLog.SubItems(6).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("@num_point", lvDevLog.SubItems(7).Text)
                            ClassCon.mycommand.Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
                            ' Finally clears the parameters even when the insert throws, so the
                            ' next row starts with an empty list while the exception still reaches
                            ' the Catch below.
                            Try
                                ClassCon.mycommand.ExecuteNonQuery()
                            Finally
                                ClassCon.mycommand.Parameters.Clear()
                            End Try
                        ElseIf My.MySettings.Default.plat_form = 1 Then
                            ' plat_form 1 uses named colon parameters and writes the padded enroll
                            ' id as the card number.
                            ClassCon.ORAcommand.Connection = ClassCon.sqlORA
                            ClassCon.ORAcommand.Parameters.Clear()
                            ClassCon.ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            ClassCon.ORAcommand.Parameters.AddWithValue("cod_soc", lvDevLog.SubItems(0).Text)
                            ClassCon.ORAcommand.Parameters.AddWithValue("num_carte", lvDevLog.SubItems(2).Text)
                            ClassCon.ORAcommand.Parameters.AddWithValue("jour", lvDevLog.SubItems(5).Text)
                            ClassCon.ORAcommand.Parameters.AddWithValue("heure", lvDevLog.SubItems(6).Text)
                            ClassCon.ORAcommand.Parameters.AddWithValue("num_point", lvDevLog.SubItems(7).Text)
                            Try
                                ClassCon.ORAcommand.ExecuteNonQuery()
                            Finally
                                ClassCon.ORAcommand.Parameters.Clear()
                            End Try
                        ElseIf My.MySettings.Default.plat_form = 2 Then

                        End If

                        ' Reaching this line marks the row green, and this also happens on
                        ' plat_form 2, where no insert runs. Any exception from the date parse or
                        ' the insert marks it salmon instead, and the loop continues with the next
                        ' row.
                        lvDevLog.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        lvDevLog.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next
                '-------------------------------------------------------

            Else
                ' When the read call failed, GetLastError separates a real error code from a code
                ' of 0, which is reported as a terminal with no data.
                Me.Cursor = Cursors.Default
                axCZKEM2.GetLastError(iLastError)
                If Not iLastError = 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & iLastError, MsgBoxStyle.Exclamation, My.Application.Info.Title)

                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
            End If

            Finally
            ' This re-enables the terminal and restores the cursor on every path out of the inline
            ' branch.
            axCZKEM2.EnableDevice(iMachineNumber2, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the log handler, this one shows its messages whatever GetMessageBox holds.
    ''' </summary>
    Private Sub LinkRecordCount2_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Refresh()

        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dim iLastError As Integer
        Dim iValue As Integer = 0
        axCZKEM2.EnableDevice(iMachineNumber2, False)

        ' The status query writes into iValue, which is shown as the number of records. When the
        ' query fails, the device's last error code is shown instead.
        If axCZKEM2.GetDeviceStatus(iMachineNumber2, 6, iValue) Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM2.GetLastError(iLastError)
            MsgBox("L'opération a échoué,Code d'erreur = " & iLastError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        ' The terminal is re-enabled after either message, with the same disable and enable
        ' pairing the log read uses.
        axCZKEM2.EnableDevice(iMachineNumber2, True)
    End Sub

#End Region

End Class
