' Moves staff records between a biometric terminal and the database through the zkemkeeper SDK,
' and sets that terminal's clock. Download_Pers_Infos18 reads every user from the terminal and
' adds the matching V_PERS details before filling the list in FrmPersInfos. Send_Pers_Infos18
' writes the rows of the grid in FrmSendPersInfos to the terminal and records a result flag for
' each row. Every action first checks bIsConnected18. During a bulk transfer the terminal is
' disabled and then enabled again.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.Data.OracleClient

'****** Importante Library For Fingerspot Connection ******
'*********************************************************
Imports zkemkeeper
'*********************************************************

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    '/fonction de telecharger les informatiosn personnelles
    Sub Download_Pers_Infos18() ' Implemented by Fingerspot CZKEM SDK
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' Values start as empty because the SDK calls fill these variables by reference.
        Dim sName, sPassword, Cardnumber As String ' usr id and name
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim enroll_id, cod_srv, cod_dep, cin, mat_pers, sexe, cod_soc, cod_shift, dayoff As String
        enroll_id = ""
        sName = ""
        sPassword = ""
        bEnabled = False
        Cardnumber = ""
        cod_soc = Nothing
        sexe = Nothing
        mat_pers = Nothing
        cin = Nothing
        cod_dep = Nothing
        cod_srv = Nothing
        cod_shift = Nothing
        dayoff = Nothing
        ' Old rows are cleared first. BeginUpdate holds back repainting until the matching
        ' EndUpdate in the failure branch or the Finally block.
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        ' The terminal is disabled while its user table is read. Every exit path after this line
        ' enables it again.
        axCZKEM18.EnableDevice(iMachineNumber18, False)
        ' ReadAllUserID loads the user table into the SDK's memory, and SSR_GetAllUserInfo below
        ' walks that buffer.
        If axCZKEM18.ReadAllUserID(iMachineNumber18) = False Then 'read all the user information to the memory
            Dim idwErrorCode As Integer
            axCZKEM18.GetLastError(idwErrorCode)
            ' On failure the device and the list are put back before the error code is shown,
            ' because the Finally block is not reached from here.
            axCZKEM18.EnableDevice(iMachineNumber18, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each call returns the next buffered user and returns False once all users have been
        ' read.
        While axCZKEM18.SSR_GetAllUserInfo(iMachineNumber18, enroll_id, sName, sPassword, iPrivilege, bEnabled)
            ' GetStrCardNumber gives the card of the current user. A user is listed only when this
            ' call succeeds.
            If axCZKEM18.GetStrCardNumber(Cardnumber) = True Then
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                ' In single-company mode the company code comes from the eighth column of the
                ' device list's eighteenth row and filters the lookup. In multi-company mode only
                ' enroll_id is matched, and COD_SOC is read from the row.
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", enroll_id.ToString)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", enroll_id.ToString)
                End If
                ' The reader uses the shared mycommand and sqlcon, so sqlcon must already be open.
                SQLread = mycommand.ExecuteReader()
                ' The fields are reset for each user, so a user with no V_PERS row gets blanks
                ' instead of the previous user's values.
                cod_soc = Nothing
                mat_pers = Nothing
                sexe = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing
                ' If several rows match, the last row read supplies the values.
                Do While SQLread.Read()
                    mat_pers = SQLread.Item(0).ToString
                    sexe = SQLread.Item(1).ToString
                    cin = SQLread.Item(2).ToString
                    cod_dep = SQLread.Item(3).ToString
                    cod_srv = SQLread.Item(4).ToString
                    cod_shift = SQLread.Item(5).ToString
                    dayoff = SQLread.Item(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        cod_soc = SQLread.Item(7).ToString
                    End If
                Loop
                SQLread.Close()
                mycommand.Parameters.Clear()
                ' The order of the subitems must match the columns of lvPersInfos. The last
                ' subitem is left empty.
                Dim item_UserInfo As New ListViewItem
                If My.Settings.multi_cmp_mode = False Then
                    item_UserInfo.Text = ListDevicesConnection.Items(17).SubItems(7).Text
                Else
                    item_UserInfo.Text = cod_soc
                End If
                item_UserInfo.SubItems.Add(mat_pers) 'mat_pers
                item_UserInfo.SubItems.Add(enroll_id.ToString) 'ID Nbr
                item_UserInfo.SubItems.Add(sName) 'user name
                item_UserInfo.SubItems.Add(sexe) 'sexe
                item_UserInfo.SubItems.Add(cin) 'cin
                item_UserInfo.SubItems.Add(Cardnumber) 'cardnumber
                item_UserInfo.SubItems.Add(cod_dep) 'cod_dep
                item_UserInfo.SubItems.Add(cod_srv) 'cod_srv
                item_UserInfo.SubItems.Add(cod_shift) 'cod_shift
                item_UserInfo.SubItems.Add(dayoff) 'dayoff
                item_UserInfo.SubItems.Add(iPrivilege.ToString) 'Function
                item_UserInfo.SubItems.Add(sPassword) ' password
                If bEnabled = True Then ' enabled / disabled
                    item_UserInfo.SubItems.Add("Oui")
                Else
                    item_UserInfo.SubItems.Add("Non")
                End If
                item_UserInfo.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(item_UserInfo)
            End If
        End While

        Finally
        ' Closes the reader if an exception stopped it before the normal Close.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM18.EnableDevice(iMachineNumber18, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos18_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' Records which terminal the dialog is working with before it opens.
        CheckDevice = "18"
        FrmSendPersInfos.ShowDialog()
    End Sub
    ' fonction de send information personelle
    Sub Send_Pers_Infos18() ' Implemented by Fingerspot ComZK SDK

        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim dwErrorCode As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim iPrivilege As Integer
        Dim sEnrollNumber As Integer
        Dim sName, sPassword, Cardnumber As String
        Dim bEnabled As Boolean
        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' A cell whose text is empty compares equal to Nothing, so rows without an enroll
            ' number or a privilege are skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If
            ' The enroll number is converted implicitly to Integer, so the cell must hold numeric
            ' text. It is passed back to the SDK as a string.
            sEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString ' enroll number => enroll_id table v_pers
            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString   '=> mat_pers    table v_pers
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString   '=> pass_prv    table v_pers
            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString   ' 0 => user , 1 => enroll  , 2 => admin   , 3 => super admin
            Cardnumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString ' num_carte
            ' Only the exact text "Oui" enables the user. Any other value disables the user.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If
            ' The terminal is disabled and enabled again once for each row, not once for the whole
            ' batch.
            axCZKEM18.EnableDevice(iMachineNumber18, False)
            ' The card number is staged first and is stored with the user record written by
            ' SSR_SetUserInfo.
            axCZKEM18.SetStrCardNumber(Cardnumber)
            If axCZKEM18.SSR_SetUserInfo(iMachineNumber18, CStr(sEnrollNumber), sName, sPassword, iPrivilege, bEnabled) = True Then
                ' Cell 11 records whether this row was accepted by the terminal.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                axCZKEM18.GetLastError(dwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
            End If
            ' The percentage is based on the zero-based index. For example, with 4 rows, i = 1
            ' gives (2 / 4) * 100 = 50, and the last row gives 100.
            FrmSendPersInfos.SendPersInfosProgressBar.Value() = ((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100
            ' RefreshData makes the terminal apply the user data just written.
            axCZKEM18.RefreshData(iMachineNumber18)
            axCZKEM18.EnableDevice(iMachineNumber18, True)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LinkSettings18_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkSynchronizeTime18_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Repaints the form before any dialog is shown.
        Refresh()
        Dim dwErrorCode As Integer
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' FrmConnection sets Checker. When it is False the time change is abandoned.
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' SetDeviceTime copies the PC's current time to the terminal's clock.
        If axCZKEM18.SetDeviceTime(iMachineNumber18) Then
            axCZKEM18.RefreshData(iMachineNumber18)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM18.GetLastError(dwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + dwErrorCode.ToString(), MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    'first sample  is implemented by Fingerspot ComZK SDK
    Private Sub axCZKEM19_OnFinger()
        ' Logs each finger-placed event from the terminal in lbRTShow.
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub
    'second sample  is implemented by Fingerspot ComZK SDK
    Private Sub axCZKEM19_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user ID of -1 means verification failed. Any other value is the ID of the matched
        ' user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

End Class
