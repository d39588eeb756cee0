' Event handlers and routines for the seventh attendance terminal, reached through axCZKEM7 and
' iMachineNumber7 once bIsConnected7 is set. They clear the terminal's attendance logs, pull its
' users into FrmPersInfos with personnel fields looked up in V_PERS, push rows from
' FrmSendPersInfos back to the terminal, and set its clock from the PC. Destructive or clock
' actions first show FrmConnection and proceed only if Checker is True afterwards. Device
' operations are bracketed by EnableDevice False/True so the terminal is idle while data changes.
Imports zkemkeeper
Imports System
Imports System.Runtime.InteropServices
Imports MSTSCLib

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the terminal's attendance log, then drops this terminal's rows from the on-screen log
    ''' list and resets the real-time panel.
    ''' </summary>
    Private Sub LinkClearGLog7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh() '(c'est en cas ou ca plante genre ce form-là apparait vert !!!)
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' FrmConnection runs modally and is expected to leave Checker True only when the user is
        ' confirmed; otherwise nothing is touched.
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Dim lg As ListViewItem
            If lvLogs.Items.Count <> 0 Then
                ' Iterates over an array copy, because removing items while enumerating
                ' lvLogs.Items directly would invalidate the enumerator.
                For Each lg In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    ' Only rows whose eighth column matches the third column of the seventh device
                    ' entry are removed, so logs from other terminals stay listed.
                    If lg.SubItems(7).Text = ListDevicesConnection.Items(6).SubItems(2).Text Then
                        lg.Remove()
                    End If
                Next
            End If
            lbRTShow.Items.Clear()
            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing
            'in fact, for feature machine like face-id, the process often should be like this 
            axCZKEM7.EnableDevice(iMachineNumber7, False) 'disable the device
            Dim idwErrorCode As Integer
            ' On success the device data is refreshed and Write_Mch receives "SUPP PNT" with the
            ' device text; on failure only the SDK error code is shown.
            If axCZKEM7.ClearGLog(iMachineNumber7) Then 'we use the ClearGLog 
                axCZKEM7.RefreshData(iMachineNumber7) 'refresh the data of the device
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(6).SubItems(2).Text)
            Else
                axCZKEM7.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            ' Reached after both outcomes, so the terminal never stays disabled after a clear
            ' attempt.
            axCZKEM7.EnableDevice(iMachineNumber7, True) 'enable the device
        Else : Exit Sub
        End If
    End Sub

    Private Sub LinkPersInfos7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' CheckDevice is set before the modal dialog opens, so any code reading it while the
        ' dialog runs sees terminal "7".
        CheckDevice = "7"
        FrmPersInfos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads every user from the terminal and fills FrmPersInfos.lvPersInfos, joining each enroll
    ''' number to one V_PERS row.
    ''' </summary>
    Public Sub Download_Pers_Infos7()
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Dim dwEnrollNumber As String = ""
        Dim strName As String = ""
        Dim strPassword As String = ""
        Dim bEnabled As Boolean = False
        Dim strCardnumbers As String = ""
        Dim iPrivilege As Integer
        Dim cod_soc As String = Nothing
        Dim sexe As String = Nothing
        Dim mat_pers As String = Nothing
        Dim cin As String = Nothing
        Dim cod_dep As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim dayoff As String = Nothing
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        axCZKEM7.EnableDevice(iMachineNumber7, False) 'disable the device
        ' ReadAllUserID loads the user table into the SDK buffer that SSR_GetAllUserInfo then
        ' walks; on failure the device, list and cursor are restored before returning.
        If axCZKEM7.ReadAllUserID(iMachineNumber7) = False Then
            Dim idwErrorCode As Integer
            axCZKEM7.GetLastError(idwErrorCode)
            axCZKEM7.EnableDevice(iMachineNumber7, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each call yields the next user through the ByRef arguments and returns False after the
        ' last one.
        While axCZKEM7.SSR_GetAllUserInfo(iMachineNumber7, dwEnrollNumber, strName, strPassword, iPrivilege, bEnabled)
            ' Users are listed only when GetStrCardNumber succeeds; the card number it returns
            ' goes into the seventh column.
            If (axCZKEM7.GetStrCardNumber(strCardnumbers)) Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()
                    ' The placeholders are positional "?", so parameters must be added in the same
                    ' order as they appear in the SQL; their names are not used for matching.
                    If Not My.Settings.multi_cmp_mode Then
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(6).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", dwEnrollNumber.ToString)
                    Else
                        ' In multi-company mode the company filter is dropped and the company code
                        ' comes back as the eighth column instead.
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", dwEnrollNumber.ToString)
                    End If
                End With
                ' ClassCon.mycommand and SQLread are shared objects, so the reader is closed and
                ' parameters cleared before the next user reuses them.
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                ' Reset per user so that an enroll number with no V_PERS row shows empty fields
                ' instead of the previous user's data.
                cod_soc = Nothing
                mat_pers = Nothing
                sexe = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing
                ' If several rows match, each overwrites the last, so the final row read wins.
                While ClassCon.SQLread.Read
                    mat_pers = ClassCon.SQLread.Item(0).ToString
                    sexe = ClassCon.SQLread.Item(1).ToString
                    cin = ClassCon.SQLread.Item(2).ToString
                    cod_dep = ClassCon.SQLread.Item(3).ToString
                    cod_srv = ClassCon.SQLread.Item(4).ToString
                    cod_shift = ClassCon.SQLread.Item(5).ToString
                    dayoff = ClassCon.SQLread.Item(6).ToString
                    If My.Settings.multi_cmp_mode Then
                        cod_soc = ClassCon.SQLread.Item(7).ToString
                    End If
                End While
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()
                Dim lvi = New ListViewItem()
                ' Single-company mode shows the device's configured company code; multi-company
                ' mode shows the code read from V_PERS.
                If Not My.Settings.multi_cmp_mode Then
                    lvi.Text = ListDevicesConnection.Items(6).SubItems(7).Text
                Else
                    lvi.Text = cod_soc
                End If
                lvi.SubItems.Add(mat_pers)
                lvi.SubItems.Add(dwEnrollNumber.ToString) 'id_machine
                lvi.SubItems.Add(strName)
                lvi.SubItems.Add(sexe)
                lvi.SubItems.Add(cin)
                lvi.SubItems.Add(strCardnumbers)
                lvi.SubItems.Add(cod_dep)
                lvi.SubItems.Add(cod_srv)
                lvi.SubItems.Add(cod_shift)
                lvi.SubItems.Add(dayoff)
                lvi.SubItems.Add(iPrivilege.ToString)
                lvi.SubItems.Add(strPassword)
                If bEnabled Then
                    lvi.SubItems.Add("Oui")
                Else
                    lvi.SubItems.Add("Non")
                End If
                lvi.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(lvi) 'from the list by id , echo the user's information 
            End If
        End While
        Finally
        ' Runs even if a query throws, closing any open reader and re-enabling the terminal so it
        ' is not left locked.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM7.EnableDevice(iMachineNumber7, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        CheckDevice = "7"
        FrmSendPersInfos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes each grid row of FrmSendPersInfos to the terminal as a user, marking the result in
    ''' column 12.
    ''' </summary>
    Public Sub Send_Pers_Infos7()
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim GetError As Integer : Dim enabled As Boolean
        For i As Integer = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' Rows whose enroll ID (column 4) or privilege (column 8) text equals Nothing under VB
            ' string comparison are skipped without touching the device.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If
            ' The cell text is converted implicitly to Integer, as is the privilege on the line
            ' for chk.
            Dim id As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
            Dim n As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
            Dim sCardnumber As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
            Dim chk As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
            Dim sPassword As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                enabled = True
            Else
                enabled = False
            End If
            ' The device is disabled and re-enabled around every single row, with a RefreshData
            ' before re-enabling.
            axCZKEM7.EnableDevice(iMachineNumber7, False)
            ' The card number is staged before SSR_SetUserInfo, which stores it together with the
            ' user record.
            axCZKEM7.SetStrCardNumber(sCardnumber)
            If axCZKEM7.SSR_SetUserInfo(iMachineNumber7, id, n, sPassword, chk, enabled) Then
                ' Column 12 records per-row success, True or False, so failed rows can be seen in
                ' the grid.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                axCZKEM7.GetLastError(GetError)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
            End If
            ' Percentage of rows processed; with 3 rows, i = 0 gives 33.33, rounded to 33, and i =
            ' 2 gives 100.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = ((i + 1) / (FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count)) * 100 'compteur barre de progression 
            axCZKEM7.RefreshData(iMachineNumber7)
            axCZKEM7.EnableDevice(iMachineNumber7, True)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the terminal clock to the PC's current time after the same FrmConnection check as the
    ''' log clear.
    ''' </summary>
    Private Sub LinkSynchronizeTime7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh() '(c'est en cas ou ca plante genre ce form-là apparait vert !!!)
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Dim idwErrorCode As Integer
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' No EnableDevice bracketing is used here; RefreshData runs only on success.
        If axCZKEM7.SetDeviceTime(iMachineNumber7) Then
            axCZKEM7.RefreshData(iMachineNumber7) 'the data in the device should be refreshed
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM7.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Appends a line to lbRTShow each time this real-time finger event fires.
    ''' </summary>
    Private Sub axCZKEM8_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM8_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user ID of -1 is treated as a failed verification; any other value is shown as the
        ' verified user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString)
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

End Class
