' Lets the user read, count and clear the attendance log of the clock listed at row 18 of
' ListDevicesConnection, and open the personnel dialog for it. That row supplies the clock's label
' (SubItems 2), company code (SubItems 7) and a nine-digit colour string (SubItems 6). A log read
' either hands off to BackgroundWorker19 or runs inline, filling lvLogs and inserting each row
' into the database. Each device call runs between EnableDevice False and EnableDevice True on
' axCZKEM19. The SQL commands, connections and readers are shared members of ClassCon, so each
' lookup closes its reader and clears parameters before the command is used again.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.OracleClient
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Liens19"

    ''' <summary>
    ''' Handles both read menu items; the sender's Name picks a full read or a date-range read. When
    ''' My.Settings.loading_enroll_read compares equal to Nothing, the work goes to
    ''' BackgroundWorker19; otherwise the records are processed inline below.
    ''' </summary>
    Private Sub LinkGeneralLogData19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If My.Settings.loading_enroll_read = Nothing Then
            Me.Refresh()
            ' The connection check runs before any device call or dialog, so nothing is read from
            ' a clock that is not connected.
            If bIsConnected19 = False Then
                If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End If
            If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
                sReadLogData = axCZKEM19.ReadGeneralLogData(iMachineNumber19)
            ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
                ' blCheck is cleared first so that only the date dialog setting it back to True
                ' lets the read go on; closing the dialog otherwise aborts.
                blCheck = False
                FrmReadLogDataDate.ShowDialog()
                If Not blCheck Then Exit Sub
                ' The start day is padded to midnight and the end day to 23:59:59, so both chosen
                ' days are read whole; month 3 day 5 becomes "-03-05" in the string.
                sReadLogData = axCZKEM19.ReadTimeGLogData(iMachineNumber19, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
            End If
            ClassCon.Product_Activation()
            ' Product_Activation runs after the read call, and a True BlCheck stops before
            ' anything is shown or saved.
            If ClassCon.BlCheck Then Exit Sub
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            ' Counters and status pictures are reset before the worker starts, and the toolbar is
            ' disabled while it runs.
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            BackgroundWorker19.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
            Exit Sub
        End If

        Me.Refresh()
        If bIsConnected19 = False Then
            If GetMessageBox Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        If CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogData" Then
            sReadLogData = axCZKEM19.ReadGeneralLogData(iMachineNumber19)
        ElseIf CType(sender, ToolStripMenuItem).Name = "CMSGeneralLogDataDate" Then
            blCheck = False
            FrmReadLogDataDate.ShowDialog()
            If Not blCheck Then Exit Sub
            sReadLogData = axCZKEM19.ReadTimeGLogData(iMachineNumber19, CDate(FrmReadLogDataDate.sDateLogData1).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData1).Day.ToString("00") & " 00:00:00", CDate(FrmReadLogDataDate.sDateLogData2).Year & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Month.ToString("00") & "-" & CDate(FrmReadLogDataDate.sDateLogData2).Day.ToString("00") & " 23:59:59")
        End If
        ClassCon.Product_Activation()
        If ClassCon.BlCheck Then Exit Sub

        ' The inline path repeats the connection check, menu-name choice and activation check of
        ' the branch above, then processes the records here.
        Dim sdwEnrollNumber, mat_pers, nom_pers, sexe, lib_srv, cod_soc As String
        Dim Hour1, Minute1, Second, Verified, Away_Mode, WorkCode, ErrorCode As Integer
        Dim Month1, Day, Year As Integer
        Dim itemX As ListViewItem = New ListViewItem("Items", 0)
        Me.Cursor = Cursors.WaitCursor
        If lvLogs.Items.Count <> 0 Then
            For Each l As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                ' Rows already listed for this clock are dropped before the new read so they are
                ' not shown twice; iterating over a ToArray copy lets Remove run during the loop.
                If l.SubItems(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then l.Remove()
            Next
        End If
        ' The device stays disabled for the whole read and write; the Finally block enables it
        ' again even if an exception escapes.
        axCZKEM19.EnableDevice(iMachineNumber19, False)
        Try
        If sReadLogData Then
            ' Each call yields one record through its ByRef arguments and returns False when no
            ' records remain.
            While axCZKEM19.SSR_GetGeneralLogData(iMachineNumber19, sdwEnrollNumber, Verified, Away_Mode, Year, Month1, Day, Hour1, Minute1, Second, WorkCode)
                ' Per-record fields are reset so that an enroll ID with no matching person does
                ' not carry over the previous person's name, sex or service.
                nom_pers = Nothing
                sexe = Nothing
                mat_pers = Nothing
                lib_srv = Nothing
                cod_soc = Nothing
                If My.Settings.plat_form = 0 Then

                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        .Parameters.Clear()
                        ' In single-company mode the lookup is limited to this clock's company
                        ' code (row 18, SubItems(7)). In multi-company mode COD_SOC comes back
                        ' from V_PERS into cod_soc and becomes column 0.
                        If My.Settings.multi_cmp_mode = False Then
                            .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(18).SubItems(7).Text)
                        Else
                            .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                        End If
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    End With

                    ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                    ' If several rows match, the last one read supplies the values.
                    While ClassCon.SQLread.Read
                        nom_pers = ClassCon.SQLread(0).ToString
                        sexe = ClassCon.SQLread(1).ToString
                        mat_pers = ClassCon.SQLread(2).ToString
                        lib_srv = ClassCon.SQLread(3).ToString
                        If My.Settings.multi_cmp_mode Then cod_soc = ClassCon.SQLread(4).ToString
                    End While
                    ' The shared reader must be closed before the next record reuses the same
                    ' command and connection.
                    ClassCon.SQLread.Close()
                    ClassCon.mycommand.Parameters.Clear()
                ElseIf My.Settings.plat_form = 1 Then

                    With ClassCon.ORAcommand
                        .Connection = ClassCon.sqlORA
                        ' The service label comes from a correlated subquery on SERVICE matched by
                        ' company and service code; first name and surname are joined with a
                        ' space.
                        .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(18).SubItems(7).Text)
                        ' On this platform the enroll ID is left-padded with zeros to the
                        ' matricule length, e.g. "42" with length 6 becomes "000042".
                        .Parameters.AddWithValue("mat_pers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                    End With

                    ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                    While ClassCon.SQLReadORA.Read
                        nom_pers = ClassCon.SQLReadORA(0).ToString
                        sexe = ClassCon.SQLReadORA(1).ToString
                        lib_srv = ClassCon.SQLReadORA(2).ToString
                    End While
                    ClassCon.SQLReadORA.Close()
                    ClassCon.ORAcommand.Parameters.Clear()

                ElseIf My.Settings.plat_form = 2 Then

                End If

                ' Column layout: 0 company code, 1 matricule, 2 enroll ID, 3 name, 4 service, 5
                ' date dd/MM/yyyy, 6 HH:mm, 7 clock label, 8 save status. With plat_form 2 column 1
                ' is empty.
                If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                    ' Column 0 is the clock's company code unless multi-company mode is on with
                    ' plat_form 0, where the looked-up cod_soc is used.
                    lvLogs.Items.Add(ListDevicesConnection.Items(18).SubItems(7).Text)
                Else
                    lvLogs.Items.Add(cod_soc)
                End If

                ' Sub-items are appended in order after the item text, so the Add sequence fixes
                ' the column indexes used by every later loop.
                With lvLogs.Items(lvLogs.Items.Count - 1).SubItems
                    If My.Settings.plat_form = 0 Then
                        .Add(mat_pers)
                    ElseIf My.Settings.plat_form = 1 Then
                        .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                    ElseIf My.Settings.plat_form = 2 Then
                        .Add("")
                    End If
                    .Add(sdwEnrollNumber.ToString)
                    .Add(nom_pers)
                    .Add(lib_srv)
                    .Add(Day.ToString("00") & "/" & Month1.ToString("00") & "/" & Year.ToString)
                    .Add(Hour1.ToString("00") & ":" & Minute1.ToString("00"))
                    .Add(ListDevicesConnection.Items(18).SubItems(2).Text)
                    .Add("No")
                    ' Sex maps to image index 0 for "Homme"/"M", 1 for "Femme"/"F", and 2 for
                    ' anything else, including a person not found.
                    If sexe = "Homme" Or sexe = "M" Then
                        lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                    ElseIf sexe = "Femme" Or sexe = "F" Then
                        lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                    Else
                        lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                    End If

                End With
            End While
            If (Not lvLogs.Items.Count = 0) Then
                For Each l As ListViewItem In lvLogs.Items
                    If l.SubItems(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then
                        l.UseItemStyleForSubItems = False
                        ' The colour string is cut into three 3-character parts for red, green and
                        ' blue; "255128000" gives RGB(255, 128, 0), so the setting needs at least
                        ' nine digits.
                        l.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(18).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(18).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(18).SubItems(6).Text.Substring(6, 3)))
                    End If
                    ' Names that were found are bolded, which marks enroll IDs with no person
                    ' record by their plain empty cell.
                    If l.SubItems(3).Text <> Nothing Then l.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                Next
            End If
            If (Not lvLogs.Items.Count = 0) Then
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            ' Only the newest row's name cell stays highlighted; the others are set back to
            ' white.
            For Each l As ListViewItem In lvLogs.Items
                l.SubItems(3).BackColor = Color.White
            Next
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            End If
            ' This shading applies to every row in the list, including rows from other clocks, and
            ' sets UseItemStyleForSubItems so the sub-item colours show.
            If (Not lvLogs.Items.Count = 0) Then
                For Each l As ListViewItem In lvLogs.Items
                    l.UseItemStyleForSubItems = False
                    l.SubItems(0).BackColor = Color.Gainsboro
                    l.SubItems(2).BackColor = Color.Gainsboro
                    l.SubItems(4).BackColor = Color.Gainsboro
                    l.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If
            Dim vcod_jour As Integer
            ' Every row of this clock in the list is written. Column 8 turns green on success or
            ' salmon on any exception, and a failed row does not stop the rest.
            For Each lv As ListViewItem In lvLogs.Items
                ' Rows from other clocks already in the list are left out of the insert.
                If lv.SubItems(7).Text <> ListDevicesConnection.Items(18).SubItems(2).Text Then Continue For
                Try
                    If My.Settings.plat_form = 0 Then
                        ' The dd/MM/yyyy cell is parsed back with CDate, so the day-code depends
                        ' on the current culture's date order.
                        Dim dtpoint = CDate(lv.SubItems(5).Text)
                        ' The day code is the year followed by the day of the year padded to three
                        ' digits; the 45th day gives the year digits then "045", read as one
                        ' integer.
                        vcod_jour = dtpoint.Year & dtpoint.DayOfYear.ToString.PadLeft(3, "0")

                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            ' The ? markers carry no names, so values bind in the order they are
                            ' added; the AddWithValue calls must follow the column order of the
                            ' insert.
                            .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@cod_soc", lv.SubItems(0).Text)
                            .Parameters.AddWithValue("@enroll_id", lv.SubItems(2).Text)
                            .Parameters.AddWithValue("@jour", lv.SubItems(5).Text)
                            .Parameters.AddWithValue("@heure", lv.SubItems(6).Text)
                            .Parameters.AddWithValue("@num_point", lv.SubItems(7).Text)
                            .Parameters.AddWithValue("@cod_jour", vcod_jour.ToString)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    ElseIf My.Settings.plat_form = 1 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' Oracle parameters bind by the names after the colons; REF and IND
                            ' are always written as '0'.
                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("cod_soc", lv.SubItems(0).Text)
                            .Parameters.AddWithValue("num_carte", lv.SubItems(2).Text)
                            .Parameters.AddWithValue("jour", lv.SubItems(5).Text)
                            .Parameters.AddWithValue("heure", lv.SubItems(6).Text)
                            .Parameters.AddWithValue("num_point", lv.SubItems(7).Text)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    ElseIf My.Settings.plat_form = 2 Then

                    End If

                    ' Green is set only after the insert call returns without an exception.
                    lv.SubItems(8).BackColor = Color.DarkSeaGreen
                Catch ex As Exception
                    lv.SubItems(8).BackColor = Color.Salmon
                End Try
            Next
        Else
            Me.Cursor = Cursors.Default
            ' After a False read, a nonzero error code means the read failed, while zero is
            ' reported as an empty log.
            axCZKEM19.GetLastError(ErrorCode)
            If ErrorCode <> 0 Then
                If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & ErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Else
                If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        End If
        Finally
        axCZKEM19.EnableDevice(iMachineNumber19, True)
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the clock's stored record count from GetDeviceStatus in a message, or the device error
    ''' code if the status call fails, with the device disabled around the query.
    ''' </summary>
    Private Sub LinkRecordCount19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim itgc = 0
        Dim vRecord As Integer
        axCZKEM19.EnableDevice(iMachineNumber19, False)
        ' vRecord is filled only when the call returns True; on failure GetLastError supplies the
        ' code shown instead.
        If (axCZKEM19.GetDeviceStatus(iMachineNumber19, 6, vRecord)) Then
            MsgBox("Le nombre de pointages dans la machine est " + vRecord.ToString(), MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM19.GetLastError(itgc)
            MsgBox("L'opération a échoué,Code d'erreur = " & itgc, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        axCZKEM19.EnableDevice(iMachineNumber19, True)
    End Sub

    Private Sub LinkClearGLog19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim itgc = 0
        ' FrmConnection must set Checker to True before any deletion is offered; the confirmation
        ' question follows as a second step.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            If lvLogs.Items.Count <> 0 Then
                ' List rows for this clock are removed before the device log is cleared, and the
                ' real-time panel is reset to its idle picture.
                For Each l As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If l.SubItems(7).Text = ListDevicesConnection.Items(18).SubItems(2).Text Then l.Remove()
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            axCZKEM19.EnableDevice(iMachineNumber19, False)
            ' RefreshData and the "SUPP PNT" entry written through Write_Mch with the clock label
            ' follow only a successful clear; a failure shows the error code.
            If axCZKEM19.ClearGLog(iMachineNumber19) Then
                axCZKEM19.RefreshData(iMachineNumber19)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(18).SubItems(2).Text)
            Else
                axCZKEM19.GetLastError(itgc)
                MsgBox("L'opération a échoué,Code d'erreur = " & itgc, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM19.EnableDevice(iMachineNumber19, True)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stores "19" in the shared CheckDevice field, then opens FrmPersInfos modally, once the
    ''' connection check passes.
    ''' </summary>
    Private Sub LinkPersInfos19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "19"

        FrmPersInfos.ShowDialog()
    End Sub

#End Region

End Class
