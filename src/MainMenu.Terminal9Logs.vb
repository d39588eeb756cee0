' Handles the menu and link actions for attendance terminal number 9: reading its punch log into
' the lvLogs list, showing its record count, clearing its log and opening the personnel dialog.
' Each action first checks bIsConnected9, and the read and clear actions disable the device
' through axCZKEM9 before working and enable it again afterwards. Device 9's settings come from
' row index 8 of ListDevicesConnection: column 2 is the device identifier, 6 a colour code and 7
' the company code. When My.Settings.loading_enroll_read is Nothing, a read hands off to
' BackgroundWorker9. Otherwise the records are read, matched to personnel, listed, styled and
' inserted into the database one by one.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "DEVICE 9"
    ''' <summary>
    ''' Both branches start the same way: check the connection, load the device buffer (whole log or
    ''' a date range), then run the Product_Activation check. After that, the first branch starts
    ''' BackgroundWorker9 with argument 0 behind the loading panel, and the second processes the
    ''' records here.
    ''' </summary>
    Private Sub LinkGeneralLogData9_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            If bIsConnected9 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If
            ' The sender's menu item name picks the read mode: CMSGeneralLogData reads the full
            ' log and CMSGeneralLogDataDate reads a date range.
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM9.ReadGeneralLogData(iMachineNumber9)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is reset before the dialog, so the read goes on only if it is True once
                ' FrmReadLogDataDate closes.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                ' The range runs from the first picked day at 00:00:00 to the second at 23:59:59,
                ' with zero-padded month and day; month 3 and day 7 give "-03-07" after the year.
                sReadLogData = axCZKEM9.ReadTimeGLogData(iMachineNumber9, CType(FrmReadLogDataDate.sDateLogData1, Date).Year & "-" & CType(FrmReadLogDataDate.sDateLogData1, Date).Month.ToString("00") & "-" & CType(FrmReadLogDataDate.sDateLogData1, Date).Day.ToString("00") & " 00:00:00", CType(FrmReadLogDataDate.sDateLogData2, Date).Year & "-" & CType(FrmReadLogDataDate.sDateLogData2, Date).Month.ToString("00") & "-" & CType(FrmReadLogDataDate.sDateLogData2, Date).Day.ToString("00") & " 23:59:59")
            End If
            Call Product_Activation()
            ' If ClassCon.BlCheck is True after Product_Activation, the read stops before any UI
            ' or worker change.
            If ClassCon.BlCheck = True Then Exit Sub
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            ' ToolStrip2 is disabled and PnlLoading shown while the worker runs, and the read and
            ' write counters start at zero.
            BackgroundWorker9.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        Else
            Me.Refresh()
            If bIsConnected9 = False Then
                If GetMessageBox = True Then
                    MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                Exit Sub
            End If
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM9.ReadGeneralLogData(iMachineNumber9)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If blCheck = False Then Exit Sub
                sReadLogData = axCZKEM9.ReadTimeGLogData(iMachineNumber9, CType(FrmReadLogDataDate.sDateLogData1, Date).Year & "-" & CType(FrmReadLogDataDate.sDateLogData1, Date).Month.ToString("00") & "-" & CType(FrmReadLogDataDate.sDateLogData1, Date).Day.ToString("00") & " 00:00:00", CType(FrmReadLogDataDate.sDateLogData2, Date).Year & "-" & CType(FrmReadLogDataDate.sDateLogData2, Date).Month.ToString("00") & "-" & CType(FrmReadLogDataDate.sDateLogData2, Date).Day.ToString("00") & " 23:59:59")
            End If
            Call Product_Activation()
            If ClassCon.BlCheck = True Then Exit Sub
            Dim EnrollNumber As String = ""
            Dim itmX As New ListViewItem("Items", 0)
            Dim Year As Integer
            Dim Month As Integer
            Dim day As Integer
            Dim Hour As Integer
            Dim Minute As Integer
            Dim Second As Integer
            Dim Wrkcode As Integer
            Dim Verified As Integer
            Dim InOutMode As Integer
            Dim idwErrorCode As Integer
            Me.Cursor = Cursors.WaitCursor
            ' Rows already listed for this device (column 7 equal to its identifier) are removed
            ' so a new read does not duplicate them. The loop walks a ToArray copy because
            ' removing from the live collection during For Each would throw.
            If lvLogs.Items.Count Then
                For Each itm As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                        itm.Remove()
                    End If
                Next
            End If
            ' The device is disabled here and enabled again in the Finally block, so an exception
            ' during the read still re-enables it.
            axCZKEM9.EnableDevice(iMachineNumber9, False)
            Try
            ' sReadLogData holds the result of the buffer read above; when it is False, the Else
            ' branch reports the device's last error code or says there is no data.
            If sReadLogData Then
                ' Each call fills the ByRef variables with the next record and returns False when
                ' none are left. The labels are reset to Nothing per record so a failed lookup
                ' leaves them empty instead of carrying over the previous person.
                Do While axCZKEM9.SSR_GetGeneralLogData(iMachineNumber9, EnrollNumber, Verified, InOutMode, Year, Month, day, Hour, Minute, Second, Wrkcode)
                    Dim NameLabel As String = Nothing
                    Dim SexLabel As String = Nothing
                    Dim MatriculeLabel As String = Nothing
                    Dim SrvLabel As String = Nothing
                    Dim CodeSocieteLabel As String = Nothing
                    If My.Settings.plat_form = 0 Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        If My.Settings.multi_cmp_mode = False Then
                            ' The placeholders are positional "?", so parameters must be added in
                            ' the same order as they appear in the query. In multi-company mode
                            ' the company filter is dropped and the company code is read from the
                            ' fifth column instead.
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", EnrollNumber.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("@enroll_id", EnrollNumber.ToString)
                        End If
                        SQLread = mycommand.ExecuteReader()
                        ' If several personnel rows match, the last one read wins. If none match,
                        ' the labels stay Nothing.
                        While SQLread.Read
                            NameLabel = SQLread.Item(0).ToString
                            SexLabel = SQLread.Item(1).ToString
                            MatriculeLabel = SQLread.Item(2).ToString
                            SrvLabel = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then CodeSocieteLabel = SQLread.Item(4).ToString
                        End While
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:COD_SOC and MAT_PERS =:MAT_PERS"
                        ORAcommand.Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(8).SubItems(7).Text)
                        ' On platform 1 the enrollment number is left-padded with zeros to
                        ' matricule_length before matching MAT_PERS; enroll 42 with a length of 6
                        ' gives "000042".
                        ORAcommand.Parameters.AddWithValue("MAT_PERS", EnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                        SQLReadORA = ORAcommand.ExecuteReader()
                        While SQLReadORA.Read
                            NameLabel = SQLReadORA.Item(0).ToString
                            SexLabel = SQLReadORA.Item(1).ToString
                            SrvLabel = SQLReadORA.Item(2).ToString
                        End While
                        SQLReadORA.Close()
                        ORAcommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 2 Then

                    End If
                    With lvLogs
                        ' The company column uses the device's company code unless multi-company
                        ' mode is on with platform 0, in which case it uses the looked-up code.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            .Items.Add(ListDevicesConnection.Items(8).SubItems(7).Text)
                        Else
                            .Items.Add(CodeSocieteLabel)
                        End If
                        ' Sub-items are added in a fixed order that later code reads by index: 1
                        ' matricule, 2 enrollment number, 3 name, 4 service, 5 date dd/MM/yyyy, 6
                        ' time HH:mm, 7 device identifier, 8 an empty status cell.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(MatriculeLabel)
                            ElseIf My.Settings.plat_form = 1 Then
                                .Add(EnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add("")
                            End If
                            .Add(EnrollNumber.ToString)
                            .Add(NameLabel)
                            .Add(SrvLabel)
                            .Add(day.ToString("00") & "/" & Month.ToString("00") & "/" & Year.ToString)
                            .Add(Hour.ToString("00") & ":" & Minute.ToString("00"))
                            .Add(ListDevicesConnection.Items(8).SubItems(2).Text)
                            .Add("")
                            ' The icon index follows the sex label: 0 for "Homme" or "M", 1 for
                            ' "Femme" or "F", and 2 for anything else, including no match.
                            If SexLabel = "Homme" Or SexLabel = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf SexLabel = "Femme" Or SexLabel = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                Loop
                If lvLogs.Items.Count Then
                    For Each itm As ListViewItem In lvLogs.Items
                        If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                            itm.UseItemStyleForSubItems = False
                            ' The device colour text is split into three 3-character parts used as
                            ' red, green and blue; "255128000" gives 255, 128 and 0.
                            ' UseItemStyleForSubItems must be False or sub-item colours are
                            ' ignored.
                            itm.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(8).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(8).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' A name cell that is not empty is shown in bold; comparing a string with
                        ' Nothing in VB treats an empty string as equal.
                        If itm.SubItems(3).Text <> Nothing Then
                            itm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If
                If lvLogs.Items.Count Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' The newest name is marked sky blue and the others go back to white.
                For Each itm As ListViewItem In lvLogs.Items
                    itm.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                ' Columns 0, 2, 4 and 6 are shaded Gainsboro on every row to alternate the column
                ' backgrounds.
                If lvLogs.Items.Count Then
                    For Each itm As ListViewItem In lvLogs.Items
                        itm.UseItemStyleForSubItems = False
                        itm.SubItems(0).BackColor = Color.Gainsboro
                        itm.SubItems(2).BackColor = Color.Gainsboro
                        itm.SubItems(4).BackColor = Color.Gainsboro
                        itm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' Only this device's rows are saved. Each row gets its own Try, so one failed
                ' insert marks that row's status cell Salmon and the loop goes on, while a success
                ' marks it DarkSeaGreen.
                For Each itm As ListViewItem In lvLogs.Items
                    If itm.SubItems(7).Text <> ListDevicesConnection.Items(8).SubItems(2).Text Then Continue For
                    Try
                        Dim vcod_jour As Integer
                        If My.Settings.plat_form = 0 Then
                            Dim DayJour As Date
                            DayJour = CDate(itm.SubItems(5).Text)
                            ' cod_jour joins the year with the day of the year padded to three
                            ' digits, so day 45 adds "045" after the year digits.
                            vcod_jour = CInt(DayJour.Year & DayJour.DayOfYear.ToString.PadLeft(3, "0"c))
                            mycommand.Connection = ClassCon.sqlcon
                            mycommand.Parameters.Clear()
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            mycommand.Parameters.AddWithValue("@cod_soc", itm.SubItems(0).Text)
                            mycommand.Parameters.AddWithValue("@enroll_id", itm.SubItems(2).Text)
                            mycommand.Parameters.AddWithValue("@jour", itm.SubItems(5).Text)
                            mycommand.Parameters.AddWithValue("@heure", itm.SubItems(6).Text)
                            mycommand.Parameters.AddWithValue("@num_point", itm.SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("@cod_jour", vcod_jour.ToString)
                            mycommand.ExecuteNonQuery()
                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Connection = ClassCon.sqlORA
                            ORAcommand.Parameters.Clear()
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:COD_SOC,:NUM_CARTE,:JOUR,:HEURE,:NUM_POINT,'0','0')"
                            ORAcommand.Parameters.AddWithValue("COD_SOC", itm.SubItems(0).Text)
                            ORAcommand.Parameters.AddWithValue("NUM_CARTE", itm.SubItems(2).Text)
                            ORAcommand.Parameters.AddWithValue("JOUR", itm.SubItems(5).Text)
                            ORAcommand.Parameters.AddWithValue("HEURE", itm.SubItems(6).Text)
                            ORAcommand.Parameters.AddWithValue("NUM_POINT", itm.SubItems(7).Text)
                            ORAcommand.ExecuteNonQuery()
                        ElseIf My.Settings.plat_form = 2 Then

                        End If
                        itm.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        itm.SubItems(8).BackColor = Color.Salmon
                    Finally
                        ' Parameters are cleared in Finally so the next row starts with an empty
                        ' list even after a failed insert.
                        If My.Settings.plat_form = 0 Then
                            mycommand.Parameters.Clear()
                        ElseIf My.Settings.plat_form = 1 Then
                            ORAcommand.Parameters.Clear()
                        End If
                    End Try
                Next
            Else
                Me.Cursor = Cursors.Default
                axCZKEM9.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
            End If
            Finally
            ' CloseReaders runs before the device is enabled again, on both the success and the
            ' failure path.
            CloseReaders()
            axCZKEM9.EnableDevice(iMachineNumber9, True)
            Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows the record count that GetDeviceStatus returns for status code 6, or the device's last
    ''' error code when the call fails, with the device disabled for the duration of the query.
    ''' </summary>
    Private Sub LinkRecordCount9_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim iValue As Integer = 0
        Dim idwErrorCode As Integer
        axCZKEM9.EnableDevice(iMachineNumber9, False)
        If axCZKEM9.GetDeviceStatus(iMachineNumber9, 6, iValue) = True Then
            MsgBox("Le nombre de pointages dans la machine est " & iValue.ToString, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM9.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM9.EnableDevice(iMachineNumber9, True)
    End Sub
    ''' <summary>
    ''' Clears device 9's punch log after two gates: the FrmConnection dialog must leave Checker
    ''' True, and the user must confirm with Yes.
    ''' </summary>
    Private Sub LinkClearGLog9_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' Before clearing, this device's rows are removed from lvLogs (again over a copy), and
            ' the real-time panel is reset to its default image with the list, label and photo
            ' cleared.
            If lvLogs.Items.Count Then
                For Each itm As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itm.SubItems(7).Text = ListDevicesConnection.Items(8).SubItems(2).Text Then
                        itm.Remove()
                    End If
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            axCZKEM9.EnableDevice(iMachineNumber9, False)
            ' RefreshData runs after a successful clear, and Write_Mch records a "SUPP PNT" entry
            ' with the device identifier. On failure, the last error code is shown and nothing is
            ' logged.
            If axCZKEM9.ClearGLog(iMachineNumber9) = True Then
                axCZKEM9.RefreshData(iMachineNumber9)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(8).SubItems(2).Text)
            Else
                Dim idwErrorCode As Integer
                axCZKEM9.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM9.EnableDevice(iMachineNumber9, True)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sets the shared CheckDevice value to "9" before opening FrmPersInfos, so the value is in
    ''' place while that dialog runs.
    ''' </summary>
    Private Sub LinkPersInfos9_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "9"
        FrmPersInfos.ShowDialog()
    End Sub
#End Region
End Class
