' Code-behind for terminal 6, the connection read from row 5 of ListDevicesConnection and driven
' through axCZKEM6 with iMachineNumber6. It clears the attendance log, reads the enrolled users
' into FrmPersInfos and joins each one to its V_PERS record, sends users from the FrmSendPersInfos
' grid back to the device, and sets the device clock. Every action first checks bIsConnected6.
' Each device write is wrapped in EnableDevice(…, 0) and EnableDevice(…, 1), and the same pairing
' closes the read. The clear and time actions also go through the FrmConnection dialog and
' continue only when Checker is True.
Imports System.Data.OleDb
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OracleClient
Imports System.IO.FileSystemWatcher
Imports Microsoft.WindowsAPICodePack.Shell
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes this terminal's punches from the device and from the on-screen log, after a
    ''' connection check, the FrmConnection dialog and a Yes/No confirmation.
    ''' </summary>
    Private Sub LinkClearGLog6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()
        If Not Checker Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            If lvLogs.Items.Count <> 0 Then
                ' The items are copied to an array first because removing items from lvLogs.Items
                ' while enumerating it directly would invalidate the loop.
                For Each ItemList As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    ' Column 7 of a log row holds the source device, and column 2 of
                    ' ListDevicesConnection row 5 holds this terminal's value, so only rows from
                    ' terminal 6 are removed. Rows are removed before the device call, whatever
                    ' its result.
                    If ItemList.SubItems(7).Text = ListDevicesConnection.Items(5).SubItems(2).Text Then
                        ItemList.Remove()
                    End If
                Next
            End If
            ' Resets the real-time panel: clears its event list, restores the default image and
            ' hides the person label and photo.
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            Dim idwErrorCode As Integer
            ' The device is disabled for the clear and re-enabled at the end on both the success
            ' and the failure branch.
            axCZKEM6.EnableDevice(iMachineNumber6, 0)
            If axCZKEM6.ClearGLog(iMachineNumber6) Then
                axCZKEM6.RefreshData(iMachineNumber6)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                ' Records the "SUPP PNT" action for this terminal through Write_Mch, only after a
                ' successful clear.
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(5).SubItems(2).Text)
            Else
                axCZKEM6.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM6.EnableDevice(iMachineNumber6, 1)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sets the shared CheckDevice value to "6" before the modal dialog opens, so it is already in
    ''' place while FrmPersInfos runs.
    ''' </summary>
    Private Sub LinkPersInfos6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "6"
        FrmPersInfos.ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills FrmPersInfos.lvPersInfos with one row per device user that has a card number, adding
    ''' the user's V_PERS data from the database.
    ''' </summary>
    Public Sub Download_Pers_Infos6()
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim sDwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim sCardnumber As String = ""
        Dim vmat As String, vsexe As String, vcod_dep As String, vcod_srv As String, vcod_shift As String, vdayoff As String, vcin As String
        vmat = Nothing
        vsexe = Nothing
        vcin = Nothing
        vcod_dep = Nothing
        vcod_srv = Nothing
        vcod_shift = Nothing
        vdayoff = Nothing
        Dim vsoc As String = Nothing

        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        axCZKEM6.EnableDevice(iMachineNumber6, 0)
        ' ReadAllUserID must succeed before SSR_GetAllUserInfo can be looped. Its failure path is
        ' outside the Try, so it undoes the disable, BeginUpdate and wait cursor itself.
        If axCZKEM6.ReadAllUserID(iMachineNumber6) = False Then
            Dim idwErrorCode As Integer
            axCZKEM6.GetLastError(idwErrorCode)
            axCZKEM6.EnableDevice(iMachineNumber6, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Try
        ' Each call returns the next user into the ByRef variables and returns False when none
        ' remain. Users for whom GetStrCardNumber returns False are skipped entirely.
        Do While (axCZKEM6.SSR_GetAllUserInfo(iMachineNumber6, sDwEnrollNumber, sName, sPassword, iPrivilege, bEnabled))
            If (axCZKEM6.GetStrCardNumber(sCardnumber)) Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()

                    ' In single-company mode the query is limited to the company in column 7 of
                    ' row 5. In multi-company mode it matches on enroll_id alone and also reads
                    ' COD_SOC. The parameters are added in the same order as the ? placeholders.
                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(5).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", sDwEnrollNumber.ToString())
                    Else
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", sDwEnrollNumber.ToString())
                    End If

                End With
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                ' The fields are reset for each user, so a user with no V_PERS row gets Nothing
                ' values instead of the previous user's data. If several rows match, the last row
                ' read wins.
                vsoc = Nothing
                vmat = Nothing
                vsexe = Nothing
                vcin = Nothing
                vcod_dep = Nothing
                vcod_srv = Nothing
                vcod_shift = Nothing
                vdayoff = Nothing
                Do While ClassCon.SQLread.Read
                    vmat = ClassCon.SQLread.Item(0).ToString
                    vsexe = ClassCon.SQLread.Item(1).ToString
                    vcin = ClassCon.SQLread.Item(2).ToString
                    vcod_dep = ClassCon.SQLread.Item(3).ToString
                    vcod_srv = ClassCon.SQLread.Item(4).ToString
                    vcod_shift = ClassCon.SQLread.Item(5).ToString
                    vdayoff = ClassCon.SQLread.Item(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        vsoc = ClassCon.SQLread.Item(7).ToString
                    End If
                Loop
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()
                Dim Item As New ListViewItem
                ' Column order: company, mat_pers, enroll id, name, sexe, cin, card, dep, srv,
                ' shift, dayoff, privilege, password, Oui/Non enabled, then an empty trailing
                ' column.
                If My.Settings.multi_cmp_mode = False Then
                    Item.Text = ListDevicesConnection.Items(5).SubItems(7).Text
                Else
                    Item.Text = vsoc
                End If
                Item.SubItems.Add(vmat)
                Item.SubItems.Add(sDwEnrollNumber.ToString())
                Item.SubItems.Add(sName)
                Item.SubItems.Add(vsexe)
                Item.SubItems.Add(vcin)
                Item.SubItems.Add(sCardnumber)
                Item.SubItems.Add(vcod_dep)
                Item.SubItems.Add(vcod_srv)
                Item.SubItems.Add(vcod_shift)
                Item.SubItems.Add(vdayoff)
                Item.SubItems.Add(iPrivilege.ToString())
                Item.SubItems.Add(sPassword)
                If (bEnabled = True) Then
                    Item.SubItems.Add("Oui")
                Else
                    Item.SubItems.Add("Non")
                End If
                Item.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(Item)
            End If
        Loop
        Finally
        ' Runs on normal exit and on exceptions alike. It closes a reader left open mid-loop,
        ' re-enables the device and restores the list and cursor.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM6.EnableDevice(iMachineNumber6, 1)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Marks terminal 6 as the target in CheckDevice, then opens the send dialog.
    ''' </summary>
    Private Sub LinkUploadPersInfos6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "6"
        FrmSendPersInfos.ShowDialog()
    End Sub
    ''' <summary>
    ''' Writes each eligible row of FrmSendPersInfos.V_PERSDEPDataGridView to the device. It records
    ''' the outcome in the row's cell 11 and advances the dialog's progress bar.
    ''' </summary>
    Public Sub Send_Pers_Infos6()
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim idwErrorCode As Integer
        Dim sEnrollNumber As Integer
        Dim sName As String
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim sCardnumber As String
        Dim j As Integer

        Me.Cursor = Cursors.WaitCursor
        For j = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' With =, Visual Basic treats Nothing as an empty string, so a row whose enroll id
            ' (cell 3) or privilege (cell 7) text is empty is skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(7).Value.ToString = Nothing Then

            Else
                ' The grid columns used are: 3 enroll id, 4 name, 6 card, 7 privilege, 9 password,
                ' and 10, where only "Oui" enables the user.
                sEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(3).Value.ToString
                sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(4).Value.ToString
                sCardnumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(6).Value.ToString
                iPrivilege = CInt(FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(7).Value.ToString)
                sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(9).Value.ToString
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(10).Value.ToString = "Oui" Then
                    bEnabled = True
                Else
                    bEnabled = False
                End If

                axCZKEM6.EnableDevice(iMachineNumber6, 0)
                ' The card is staged right before SSR_SetUserInfo, the reverse of the read side,
                ' where GetStrCardNumber follows SSR_GetAllUserInfo.
                axCZKEM6.SetStrCardNumber(sCardnumber)
                If (axCZKEM6.SSR_SetUserInfo(iMachineNumber6, sEnrollNumber, sName, sPassword, iPrivilege, bEnabled)) Then 'upload user information to the memory
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(11).Value = True
                Else
                    ' The error code is fetched but only the False in cell 11 reports the failure.
                    axCZKEM6.GetLastError(idwErrorCode)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(j).Cells(11).Value = False
                End If
                ' Progress counts every row, including skipped ones. For example, row index 2 of 4
                ' gives CInt(3 / 4 * 100) = 75, and index 0 of 3 gives CInt(33.33) = 33.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = CInt(((j + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)
                ' The device is refreshed and re-enabled after each row, so it is not left
                ' disabled between rows.
                axCZKEM6.RefreshData(iMachineNumber6)
                axCZKEM6.EnableDevice(iMachineNumber6, 1)
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the device clock through SetDeviceTime after the same connection check and
    ''' FrmConnection gate used by the clear action. The success message presents this as syncing
    ''' the PC time to the machine.
    ''' </summary>
    Private Sub LinkSynchronizeTime6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Not Checker Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If (axCZKEM6.SetDeviceTime(iMachineNumber6)) Then
            axCZKEM6.RefreshData(iMachineNumber6) 'Every change,please refresh data in the flash
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM6.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString(), MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub axCZKEM7_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub
    ''' <summary>
    ''' An iUserID of -1 is logged as a failed verification. Any other value is logged as the
    ''' verified user id.
    ''' </summary>
    Private Sub axCZKEM7_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub


End Class
