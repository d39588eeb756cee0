' Moves employee records between attendance terminal 5 and the application through the zkemkeeper
' SDK object axCZKEM5, and also sets that terminal's clock and logs real-time finger events.
' Downloading reads every user from the device, looks up each one's personnel details in the
' V_PERS view over the shared OleDb command and connection, and lists them on FrmPersInfos.
' Uploading works the other way, writing each row of the FrmSendPersInfos grid to the device and
' marking the row with the result. Every device action first checks bIsConnected5 and uses
' iMachineNumber5. Bulk reads and writes disable the device during the transfer and enable it
' again afterwards.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Download/Upload Employee info"
    ''' <summary>
    ''' Adds a listview row only for users whose card number GetStrCardNumber reads successfully;
    ''' users where that call fails are left out.
    ''' </summary>
    Public Sub Download_Pers_Infos5()
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If

        Dim idwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim idwPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim itmX As ListViewItem ' used to add informations to listview 
        Dim card As String = ""

        ' These personnel fields are reset for each user at the top of the loop, so values from
        ' the previous user never carry over into the next row.
        Dim SOC As String = Nothing
        Dim SEX As String = Nothing
        Dim Matric As String = Nothing
        Dim cin_ As String = Nothing
        Dim Code_Dep As String = Nothing
        Dim Code_Srv As String = Nothing
        Dim Code_Shift As String = Nothing
        Dim DAYOFF As String = Nothing


        FrmPersInfos.lvPersInfos.Items.Clear() 'clear listview before taking informations
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        ' The device stays disabled while its user buffer is read; both the failure branch and the
        ' Finally block enable it again, so no exit path leaves it locked.
        axCZKEM5.EnableDevice(iMachineNumber5, False) 'disable the device before taking informations
        ' ReadAllUserID loads all users into SDK memory; SSR_GetAllUserInfo then returns them one
        ' by one and returns False once the buffer is exhausted, which ends the loop.
        If axCZKEM5.ReadAllUserID(iMachineNumber5) = False Then     'read all the user information to the memory
            Dim idwErrorCode As Integer
            axCZKEM5.GetLastError(idwErrorCode)
            axCZKEM5.EnableDevice(iMachineNumber5, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' The Finally block closes the reader, enables the device, ends the listview update and
        ' restores the cursor even if a database query throws.
        Try
        While axCZKEM5.SSR_GetAllUserInfo(iMachineNumber5, idwEnrollNumber, sName, idwPassword, iPrivilege, bEnabled)
            'if read success
            If axCZKEM5.GetStrCardNumber(card) = True Then
                ' OleDb binds "?" placeholders by position, so the order of AddWithValue calls
                ' must match the order in the SQL; the parameter names are ignored.
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    ' In single-company mode the company code is taken from column 7 of the fifth
                    ' row (index 4) of ListDevicesConnection; in multi-company mode it comes from
                    ' the COD_SOC column of V_PERS instead.
                    mycommand.Parameters.AddWithValue("@soc", ListDevicesConnection.Items(4).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll", idwEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll", idwEnrollNumber.ToString)
                End If
                SQLread = mycommand.ExecuteReader

                SOC = Nothing
                Matric = Nothing
                SEX = Nothing
                cin_ = Nothing
                Code_Dep = Nothing
                Code_Srv = Nothing
                Code_Shift = Nothing
                DAYOFF = Nothing

                ' If no V_PERS row matches, the fields stay Nothing and the row shows them blank;
                ' if several match, the last row read wins.
                While SQLread.Read
                    Matric = SQLread(0).ToString
                    SEX = SQLread(1).ToString
                    cin_ = SQLread(2).ToString
                    Code_Dep = SQLread(3).ToString
                    Code_Srv = SQLread(4).ToString
                    Code_Shift = SQLread(5).ToString
                    DAYOFF = SQLread(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        SOC = SQLread(7).ToString()
                    End If
                End While
                ' The shared reader must be closed before the next user's ExecuteReader on the
                ' same connection.
                SQLread.Close()
                mycommand.Parameters.Clear()


                ' Column order is company, matricule, enroll id, name, sex, CIN, card, department,
                ' service, shift, day off, privilege, password, enabled (Oui/Non) and a blank last
                ' column.
                itmX = New ListViewItem 'show in listview

                If My.Settings.multi_cmp_mode = False Then
                    itmX.Text = ListDevicesConnection.Items(4).SubItems(7).Text
                Else
                    itmX.Text = SOC
                End If

                itmX.SubItems.Add(Matric)
                itmX.SubItems.Add(idwEnrollNumber.ToString)
                itmX.SubItems.Add(sName)
                itmX.SubItems.Add(SEX)
                itmX.SubItems.Add(cin_)
                itmX.SubItems.Add(card)
                itmX.SubItems.Add(Code_Dep)
                itmX.SubItems.Add(Code_Srv)
                itmX.SubItems.Add(Code_Shift)
                itmX.SubItems.Add(DAYOFF)
                itmX.SubItems.Add(iPrivilege.ToString)
                itmX.SubItems.Add(idwPassword)

                If bEnabled Then
                    itmX.SubItems.Add("Oui")
                Else
                    itmX.SubItems.Add("Non")
                End If

                itmX.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(itmX)
            End If
        End While
        Finally
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM5.EnableDevice(iMachineNumber5, True) 'enable the device
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub LinkUploadPersInfos5_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If
        CheckDevice = "5"
        FrmSendPersInfos.ShowDialog()

    End Sub
    ''' <summary>
    ''' Walks the FrmSendPersInfos grid and writes each usable row to the device, putting True or
    ''' False in cell 11 according to whether SSR_SetUserInfo succeeded.
    ''' </summary>
    Public Sub Send_Pers_Infos5()
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim idwErrorCode As Integer
        Dim sdwEnrollNumber As Integer
        Dim sName As String
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim card As String = ""

        For i As Integer = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1

            ' In VB a String compared with Nothing equals it when empty, so a row is skipped when
            ' the enroll id (cell 3) or the privilege (cell 7) has empty text.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then

            Else

                ' The enroll id and the privilege are converted implicitly from text to Integer,
                ' so these cells must hold numeric text.
                sdwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
                sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
                card = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
                iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
                sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
                ' Only the exact text "Oui", the value the download writes, enables the user;
                ' anything else disables it.
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                    bEnabled = True
                Else
                    bEnabled = False
                End If

                ' The device is disabled and enabled again for each row, not once for the whole
                ' batch.
                axCZKEM5.EnableDevice(iMachineNumber5, False) 'disable the device
                'this function just help us for setting the card number .
                axCZKEM5.SetStrCardNumber(card)
                'do not rewrite,just attend a card number.
                'and the card number must be set before set other information
                'cause a userid just attend a card number
                'if userid doesn't attend a card,please set userid firstly..

                If axCZKEM5.SSR_SetUserInfo(iMachineNumber5, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) = True Then 'upload user information to the memory
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
                Else
                    axCZKEM5.GetLastError(idwErrorCode)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
                End If
                ' For example, the second row (i = 1) of a 4-row grid gives 2 / 4 * 100 = 50;
                ' skipped rows do not update the bar.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = (i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count * 100 'progress is working
                ' RefreshData makes the device take up the uploaded user data.
                axCZKEM5.RefreshData(iMachineNumber5)                'the data in the device should be refreshed
                axCZKEM5.EnableDevice(iMachineNumber5, True) 'enable the device
            End If

        Next
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sets the terminal's clock to the PC's time, but only after the FrmConnection dialog has
    ''' closed and left Checker True.
    ''' </summary>
    Private Sub LinkSynchronizeTime5_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Return
        End If
        FrmConnection.ShowDialog()
        If Not Checker Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If axCZKEM5.SetDeviceTime(iMachineNumber5) Then 'set the time
            axCZKEM5.RefreshData(iMachineNumber5) 'the data in the device should be refreshed
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)

        Else
            axCZKEM5.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "RealTime Events"
    ''' <summary>
    ''' Real-time handlers that only append a message to the lbRTShow list.
    ''' </summary>
    Private Sub axCZKEM6_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM6_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user id of -1 means verification failed; any other value is the matched user.
        If iUserID <> -1 Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

#End Region

End Class
