' Handles the log actions for the terminal whose settings sit in row 19 of ListDevicesConnection:
' it downloads its attendance records into lvLogs and saves them to the database, shows its record
' count, clears its log and opens its personnel view. Every handler first requires bIsConnected20
' and talks to the device through axCZKEM20 with iMachineNumber20. The synchronous paths disable
' the device while reading or clearing and enable it again afterwards. Column 2 of that row is the
' device name used to tag and match lvLogs rows, column 6 a nine-digit colour and column 7 the
' company code. Person details come from an OleDb view or an Oracle table according to
' My.Settings.plat_form, and the rows are then inserted into TblPointages or POINT_BRUT.
Imports System
Imports zkemkeeper
Imports System.Data.OleDb
Imports CZKEM_SDK_Sample_Code_VB.Net.Net1
Imports Microsoft.Office.Interop
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills lvLogs with this terminal's records, either through BackgroundWorker20 or inline, and
    ''' in the inline path writes each row to the database, colouring its last column green on
    ''' success or salmon on failure.
    ''' </summary>
    Private Sub LinkGeneralLogData20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' When loading_enroll_read is unset, the listing and saving are handed to
        ' BackgroundWorker20. Otherwise they run here on the UI thread.
        If My.Settings.loading_enroll_read = Nothing Then

            Me.Refresh()

            If bIsConnected20 = False Then

                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If


                Exit Sub

            End If

            ' The sender must be a ToolStripMenuItem; its name picks a full read or a date-range
            ' read, and any other name leaves sReadLogData as it was.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then

                sReadLogData = axCZKEM20.ReadGeneralLogData(iMachineNumber20)

            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then

                ' blCheck is reset before the dialog so that closing it without setting the flag
                ' aborts the read.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then
                    Exit Sub
                End If

                ' Both dialog values are reformatted as whole days, from 00:00:00 on the first
                ' date to 23:59:59 on the second, so the last day is included in full.
                sReadLogData = axCZKEM20.ReadTimeGLogData(iMachineNumber20, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") _
                                                          & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") _
                                                          & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") _
                                                                        & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") _
                                                                        & " 23:59:59")

            End If


            ' When Product_Activation leaves ClassCon.BlCheck True, the handler stops before any
            ' loading UI is shown or the worker is started.
            Product_Activation()

            If ClassCon.BlCheck = True Then
                Exit Sub
            End If
            Pic1Loading.Image = My.Resources.arrowright24

            Pic2Loading.Image = Nothing

            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing

            ' Counters are reset before the worker starts, so progress it reports begins from
            ' zero.
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"

            ' The worker gets 0 as its argument; the records already read into the device buffer
            ' are left for it to walk.
            BackgroundWorker20.RunWorkerAsync(0)

            ToolStrip2.Enabled = False
            PnlLoading.Show()

        Else

            Me.Refresh()

            If bIsConnected20 = False Then

                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If


                Exit Sub

            End If

            ' Same read selection as the background branch; the records fetched here are consumed
            ' by the loop below.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then

                sReadLogData = axCZKEM20.ReadGeneralLogData(iMachineNumber20)

            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then

                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then
                    Exit Sub
                End If

                sReadLogData = axCZKEM20.ReadTimeGLogData(iMachineNumber20, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") _
                                                          & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") _
                                                          & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") _
                                                                        & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") _
                                                                        & " 23:59:59")

            End If


            Product_Activation()

            If ClassCon.BlCheck = True Then
                Exit Sub
            End If

            Dim vcod_jour As Integer
            Dim dwVerifyMode20 As Integer
            Dim dwInOutMode20 As Integer
            Dim dwYear20 As Integer
            Dim dwMonth20 As Integer
            Dim dwDay20 As Integer
            Dim dwHour20 As Integer
            Dim dwMinute20 As Integer
            Dim dwSecond20 As Integer
            Dim dwWorkCode20 As Integer

            Dim lvItem As ListViewItem
            Dim sPers1 As String = ""
            lvItem = New ListViewItem("Items", 0)
            Dim dwErrorCode20 As Integer
            Me.Cursor = Cursors.WaitCursor

            ' Rows already tagged with this device's name are removed so that a second read does
            ' not duplicate them. The loop walks an array copy because removing items while
            ' iterating the live collection would throw.
            If lvLogs.Items.Count Then
                For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item.SubItems(7).Text = ListDevicesConnection.Items(19).SubItems(2).Text Then
                        item.Remove()
                    End If
                Next
            End If

            ' The device stays disabled while records are pulled; the Finally block re-enables it
            ' even if a query or insert throws.
            axCZKEM20.EnableDevice(iMachineNumber20, False)
            Try

            If sReadLogData Then
                ' Each call returns one buffered record through the ByRef arguments and returns
                ' False when none are left, which ends the loop.
                While axCZKEM20.SSR_GetGeneralLogData(iMachineNumber20, sPers1, dwVerifyMode20,
                                                         dwInOutMode20, dwYear20, dwMonth20, dwDay20, dwHour20, dwMinute20, dwSecond20, dwWorkCode20)

                    ' The person fields are declared inside the loop so that a record with no
                    ' matching person gets Nothing rather than the previous record's values.
                    Dim nom_pac As String = Nothing
                    Dim sex_pac As String = Nothing

                    Dim mat_pac As String = Nothing
                    Dim lib_srv As String = Nothing
                    Dim cod_soc_pos As String = Nothing

                    If My.Settings.plat_form = 0 Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' In multi-company mode the company filter is dropped and the company code
                        ' is read back from the view instead.
                        If My.Settings.multi_cmp_mode = False Then

                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(19).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", sPers1.ToString)

                        Else

                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("@enroll_id", sPers1.ToString)

                        End If

                        SQLread = mycommand.ExecuteReader


                        ' If several rows match, the last one wins; if none match, the fields stay
                        ' Nothing.
                        Do While SQLread.Read

                            nom_pac = SQLread(0).ToString
                            sex_pac = SQLread(1).ToString

                            mat_pac = SQLread(2).ToString
                            lib_srv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                cod_soc_pos = SQLread(4).ToString
                            End If
                        Loop
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then

                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        ORAcommand.Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(19).SubItems(7).Text)
                        ' The enrollment id is left-padded with zeros to matricule_length, so id
                        ' 42 with a length of 6 is looked up as 000042.
                        ORAcommand.Parameters.AddWithValue("mat_pers", sPers1.ToString.PadLeft(My.Settings.matricule_length, "0"))

                        SQLReadORA = ORAcommand.ExecuteReader


                        Do While SQLReadORA.Read

                            nom_pac = SQLReadORA(0).ToString
                            sex_pac = SQLReadORA(1).ToString

                            lib_srv = SQLReadORA(2).ToString
                        Loop
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    With lvLogs
                        ' The first column is the terminal's company code, except in multi-company
                        ' OleDb mode, where it is the code returned by the lookup.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(19).SubItems(7).Text)
                        Else

                            .Items.Add(cod_soc_pos)
                        End If

                        ' Column layout relied on below and by the inserts: 1 matricule, 2 enroll
                        ' id, 3 name, 4 service, 5 date, 6 time, 7 device name, 8 status.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(mat_pac)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(sPers1.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If

                            .Add(sPers1.ToString)
                            .Add(nom_pac)
                            .Add(lib_srv)
                            ' The date is built as dd/MM/yyyy with zero-padded day and month; the
                            ' inserts later parse and store it as text.
                            .Add(dwDay20.ToString("00") & "/" & dwMonth20.ToString("00") & "/" & dwYear20.ToString())

                            ' Seconds are dropped, so two records in the same minute show the same
                            ' time.
                            .Add(dwHour20.ToString("00") + ":" + dwMinute20.ToString("00"))

                            .Add(ListDevicesConnection.Items(19).SubItems(2).Text)
                            ' The empty status cell is later coloured by the insert loop to show
                            ' whether the row was saved.
                            .Add("")
                            ' The sex value is matched in both long and single-letter forms;
                            ' anything else, including no match at all, uses image 2.
                            If sex_pac = "Homme" Or sex_pac = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf sex_pac = "Femme" Or sex_pac = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With

                    End With
                End While
            If lvLogs.Items.Count Then
                For Each item As ListViewItem In lvLogs.Items
                    If item.SubItems(7).Text = ListDevicesConnection.Items(19).SubItems(2).Text Then
                        item.UseItemStyleForSubItems = False
                        ' Column 6 holds nine digits split into three groups of three, so
                        ' 255128000 gives red 255, green 128, blue 0; shorter text makes Substring
                        ' throw.
                        item.SubItems(7).BackColor = System.Drawing.Color.FromArgb(ListDevicesConnection.Items(19).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(19).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(19).SubItems(6).Text.Substring(6, 3))
                    End If
                    ' The name cell is bolded only when the lookup found a name.
                    If Not item.SubItems(3).Text = Nothing Then
                        item.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    End If

                Next
            End If
            If lvLogs.Items.Count <> 0 Then
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            ' Only the newest row's name cell is highlighted; every other row goes back
            ' to white.
            For Each item As ListViewItem In lvLogs.Items
                item.SubItems(3).BackColor = Color.White
            Next
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            End If
            ' Columns 0, 2, 4 and 6 get a grey background on every row, not only this device's
            ' rows.
            If lvLogs.Items.Count Then
                For Each item As ListViewItem In lvLogs.Items
                    item.UseItemStyleForSubItems = False
                    item.SubItems(0).BackColor = Color.Gainsboro
                    item.SubItems(2).BackColor = Color.Gainsboro
                    item.SubItems(4).BackColor = Color.Gainsboro
                    item.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If

            ' Only the rows of this device are written; rows from other devices that are still
            ' shown are skipped.
            For Each item As ListViewItem In lvLogs.Items
                If item.SubItems(7).Text <> ListDevicesConnection.Items(19).SubItems(2).Text Then Continue For

                Try
                    If My.Settings.plat_form = 0 Then

                        Dim myDate As DateTime = CDate(item.SubItems(5).Text)
                        ' cod_jour joins the year with the zero-padded day of the year, so day 46
                        ' appends 046 to the four-digit year.
                        vcod_jour = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")

                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' Rows are inserted once per call with no duplicate check, so rereading
                        ' the same records inserts them again.
                        mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" _
                          & "values(?,?,?,?,?,?,'A')"
                        mycommand.Parameters.AddWithValue("@cod_soc", item.SubItems(0).Text)
                        mycommand.Parameters.AddWithValue("@enroll_id", item.SubItems(2).Text)
                        mycommand.Parameters.AddWithValue("@jour", item.SubItems(5).Text)
                        mycommand.Parameters.AddWithValue("@heure", item.SubItems(6).Text)
                        mycommand.Parameters.AddWithValue("@num_point", item.SubItems(7).Text)
                        mycommand.Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))

                        mycommand.ExecuteNonQuery()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" _
                            & "values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                        ORAcommand.Parameters.AddWithValue("cod_soc", item.SubItems(0).Text)
                        ORAcommand.Parameters.AddWithValue("num_carte", item.SubItems(2).Text)
                        ORAcommand.Parameters.AddWithValue("jour", item.SubItems(5).Text)
                        ORAcommand.Parameters.AddWithValue("heure", item.SubItems(6).Text)
                        ORAcommand.Parameters.AddWithValue("num_point", item.SubItems(7).Text)

                        ORAcommand.ExecuteNonQuery()
                        ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    item.SubItems(8).BackColor = Color.DarkSeaGreen


                Catch ex As Exception
                    ' Parameters are cleared after a failure so the next row does not start with
                    ' the failed row's values.
                    If mycommand IsNot Nothing Then mycommand.Parameters.Clear()
                    If ORAcommand IsNot Nothing Then ORAcommand.Parameters.Clear()
                    item.SubItems(8).BackColor = Color.Salmon
                End Try


            Next

        Else
            Me.Cursor = Cursors.Default
            ' An empty read is told apart from a failed one by the device's last error code:
            ' nonzero means failure, zero means no records.
            axCZKEM20.GetLastError(dwErrorCode20)
            If dwErrorCode20 <> 0 Then
                If GetMessageBox = True Then
                    MsgBox("La lecture des données est échouée,Code d'erreur = " & CStr(dwErrorCode20), MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

            Else
                If GetMessageBox = True Then
                    MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

            End If
        End If

            Finally
            ' This always runs after the Try, re-enabling the device and restoring the cursor
            ' whichever path was taken.
            axCZKEM20.EnableDevice(iMachineNumber20, True)
            Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shows the device status value 6 as the number of records on the terminal, with the device
    ''' disabled only for the query.
    ''' </summary>
    Private Sub LinkRecordCount20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Refresh()
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim iValue As Integer = 0
        Dim iErrorCode As Integer
        axCZKEM20.EnableDevice(iMachineNumber20, False)
        ' On failure the error code is read from GetLastError and shown; the device is re-enabled
        ' in both cases.
        If axCZKEM20.GetDeviceStatus(iMachineNumber20, 6, iValue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " + iValue.ToString(), MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM20.GetLastError(iErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & CStr(iErrorCode), MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM20.EnableDevice(iMachineNumber20, True)

    End Sub


    ''' <summary>
    ''' Deletes every record stored on the terminal after a FrmConnection check and a yes/no
    ''' confirmation, and first clears this device's rows from lvLogs and resets the real-time
    ''' panel.
    ''' </summary>
    Private Sub LinkClearGLog20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Refresh()
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()

        ' Checker is read after FrmConnection closes; when it is False, nothing is cleared.
        If Not Checker Then
            Exit Sub
        End If

        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = vbYes Then


            ' Only rows tagged with this device's name are removed, so rows from other terminals
            ' stay in lvLogs.
            If lvLogs.Items.Count Then
                For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If item.SubItems(7).Text = ListDevicesConnection.Items(19).SubItems(2).Text Then
                        item.Remove()
                    End If
                Next
            End If
            lbRTShow.Items.Clear()

            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing

            Dim idwErrorCode20 As Integer

            axCZKEM20.EnableDevice(iMachineNumber20, False)
            ' RefreshData runs only after a successful clear, and only then is the SUPP PNT entry
            ' written through Write_Mch with the device name.
            If axCZKEM20.ClearGLog(iMachineNumber20) Then
                axCZKEM20.RefreshData(iMachineNumber20)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Call Write_Mch("SUPP PNT", ListDevicesConnection.Items(19).SubItems(2).Text)
            Else
                axCZKEM20.GetLastError(idwErrorCode20)
                MsgBox("L'opération a échoué,Code d'erreur = " & CType(idwErrorCode20, String), MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM20.EnableDevice(iMachineNumber20, True)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmPersInfos for this terminal once it is connected.
    ''' </summary>
    Private Sub LinkPersInfos20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' CheckDevice is set before the dialog opens so that FrmPersInfos sees the value 20 when
        ' it loads.
        CheckDevice = "20"
        FrmPersInfos.ShowDialog()

    End Sub

End Class
