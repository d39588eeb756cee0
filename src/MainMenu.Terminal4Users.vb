' Moves user records between the terminal driven by axCZKEM4 and the application, and sets that
' terminal's clock. Download_Pers_Infos4 reads each user from device memory, looks up the same
' enroll id in V_PERS through the shared mycommand, sqlcon and SQLread objects, and fills
' FrmPersInfos.lvPersInfos. Send_Pers_Infos4 does the reverse, writing the rows of
' FrmSendPersInfos' grid to the device one by one. Every action first checks bIsConnected4, and
' every device call uses iMachineNumber4. The device is disabled while user data is read or
' written and re-enabled afterwards.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Public Sub Download_Pers_Infos4()
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' These are filled by reference on each pass of SSR_GetAllUserInfo, so they always hold
        ' the current user's values.
        Dim sdwEnrollNumber As String
        Dim sName = ""
        Dim sPassword = ""
        Dim iPrivilege As Integer
        Dim bEnabled = False

        Dim sCardNumber = ""
        Dim sMatricule As String = Nothing
        Dim sSexe As String = Nothing
        Dim sCin As String = Nothing
        Dim SCOD_CMP As String = Nothing
        Dim sDep As String = Nothing
        Dim sServ As String = Nothing
        Dim sShf As String = Nothing
        Dim sDof As String = Nothing
        FrmPersInfos.lvPersInfos.Items.Clear()
        ' Repainting stays suspended until EndUpdate, which is reached both on the early failure
        ' return and in the Finally block.
        FrmPersInfos.lvPersInfos.BeginUpdate() 'Addd
        Me.Cursor = Cursors.WaitCursor
        ' Every exit from here re-enables the device: the failure branch below does it, and so
        ' does the Finally block.
        axCZKEM4.EnableDevice(iMachineNumber4, False) 'disable the device
        ' This must succeed before the loop below can enumerate users; on failure the error code
        ' is read and shown, and nothing is listed.
        If axCZKEM4.ReadAllUserID(iMachineNumber4) = False Then
            Dim idwErrorCode As Integer
            axCZKEM4.GetLastError(idwErrorCode)
            axCZKEM4.EnableDevice(iMachineNumber4, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each True return yields one user, and the loop ends when the call returns False.
        While axCZKEM4.SSR_GetAllUserInfo(iMachineNumber4, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) 'get all the users' information from the memory 
            'enrollnumber is the relative with the tmp file,it's primary key,My.Settings.empCode
            If axCZKEM4.GetStrCardNumber(sCardNumber) = True Then
                ' This is reached only when GetStrCardNumber returned True, so users for whom it
                ' fails are left out of the list. The command object is shared, so its old
                ' parameters are cleared first.
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                ' The placeholders are positional "?", so parameters must be added in query order.
                ' Single-company mode binds COD_SOC, taken from subitem 7 of the fourth
                ' ListDevicesConnection row, and then enroll_id. Multi-company mode binds only
                ' enroll_id and reads COD_SOC as the eighth column.
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(3).SubItems(7).Text)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                End If
                mycommand.Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString())
                SQLread = mycommand.ExecuteReader
                ' These are reset so that a user with no V_PERS match shows blank fields instead
                ' of the previous user's data.
                sCOD_CMP = Nothing : sMatricule = Nothing : sSexe = Nothing : sCin = Nothing : sDep = Nothing : sServ = Nothing : sShf = Nothing : sDof = Nothing
                ' If several rows match, the last row read wins.
                While SQLread.Read
                    sMatricule = SQLread(0).ToString
                    sSexe = SQLread(1).ToString
                    sCin = SQLread(2).ToString
                    sDep = SQLread(3).ToString
                    sServ = SQLread(4).ToString
                    sShf = SQLread(5).ToString
                    sDof = SQLread(6).ToString
                    If My.Settings.multi_cmp_mode = True Then sCOD_CMP = SQLread(7).ToString
                End While
                ' The reader must be closed before the shared command runs again for the next
                ' user.
                SQLread.Close()
                mycommand.Parameters.Clear()
                Dim item As New ListViewItem
                ' The first column holds the company code, from the device list in single mode or
                ' from the query in multi mode.
                If My.Settings.multi_cmp_mode = False Then item.Text = ListDevicesConnection.Items(3).SubItems(7).Text Else item.Text = sCOD_CMP
                ' The subitem order must match the lvPersInfos columns.
                item.SubItems.Add(sMatricule)
                item.SubItems.Add(sdwEnrollNumber.ToString) 'update the list
                item.SubItems.Add(sName)
                item.SubItems.Add(sSexe)
                item.SubItems.Add(sCin)
                item.SubItems.Add(sCardNumber)
                item.SubItems.Add(sDep)
                item.SubItems.Add(sServ)
                item.SubItems.Add(sShf)
                item.SubItems.Add(sDof)
                item.SubItems.Add(iPrivilege.ToString)
                item.SubItems.Add(sPassword)
                ' "Oui" is the same text that Send_Pers_Infos4 checks in grid cell 10.
                If bEnabled = True Then
                    item.SubItems.Add("Oui")
                Else
                    item.SubItems.Add("Non")
                End If
                item.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(item)
            End If
        End While
        Finally
        ' This also runs after an exception, so a reader left open mid-loop is closed here.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM4.EnableDevice(iMachineNumber4, True) 'enable the device
        FrmPersInfos.lvPersInfos.EndUpdate() 'Addd
        Me.Cursor = Cursors.Default ' change cursor to normal type
        End Try

    End Sub
    ''' <summary>
    ''' Sets the shared CheckDevice to "4" before opening the send dialog modally.
    ''' </summary>
    Private Sub LinkUploadPersInfos4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        CheckDevice = "4"
        FrmSendPersInfos.ShowDialog()
    End Sub
    ''' <summary>
    ''' Each grid row is pushed to the device separately, and its result is written back into the
    ''' row.
    ''' </summary>
    Public Sub Send_Pers_Infos4()
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim sdwEnrollNumber As Integer
        Dim sName As String
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim idwErrorCode As Integer
        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' In Visual Basic, comparing a string to Nothing matches an empty string, so rows with
            ' a blank enroll id (cell 3) or privilege (cell 7) are skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If
            Dim iCardNumber As String
            ' The cell text is converted implicitly to Integer, so "15" becomes 15; cell 7 is
            ' converted the same way.
            sdwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
            iCardNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            ' Only the exact text "Oui" enables the user; any other value disables it.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then bEnabled = True Else bEnabled = False
            ' The device is disabled and re-enabled around each row rather than once for the whole
            ' batch.
            axCZKEM4.EnableDevice(iMachineNumber4, False)
            ' The card number is set before SSR_SetUserInfo so it is stored with this user.
            axCZKEM4.SetStrCardNumber(iCardNumber)
            'upload all the user's information to the device
            If axCZKEM4.SSR_SetUserInfo(iMachineNumber4, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) Then 'upload user information to the memory
                ' Cell 11 records per row whether the upload succeeded.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                axCZKEM4.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
            End If
            ' For 4 rows, the bar reads 25 after row 0, then 50, 75 and finally 100.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = CInt((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count * 100)
            axCZKEM4.RefreshData(iMachineNumber4)
            axCZKEM4.EnableDevice(iMachineNumber4, True)
        Next
        Me.Cursor = Cursors.Default ' change cursor to normal type
    End Sub
    Private Sub LinkSynchronizeTime4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' The dialog must leave Checker set to True for the sync to continue.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' This sets the device clock from the PC, and RefreshData follows only on success.
        If axCZKEM4.SetDeviceTime(iMachineNumber4) Then
            axCZKEM4.RefreshData(iMachineNumber4)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Dim idwErrorCode As Integer
            axCZKEM4.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + idwErrorCode.ToString(), MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default ' change cursor to normal type
    End Sub
    ''' <summary>
    ''' Logs the finger event to lbRTShow.
    ''' </summary>
    Private Sub axCZKEM5_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub
    Private Sub axCZKEM5_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' -1 signals a failed verification; any other value is the matched user id.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub
End Class
