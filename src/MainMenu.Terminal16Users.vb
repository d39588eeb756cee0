' Reads user records from attendance terminal 16 into the personnel list view, and writes edited
' rows from the send form back to that terminal. Each record read is enriched with company,
' department, shift and other fields by one V_PERS query per user. Every device operation first
' checks bIsConnected16 and runs with the terminal disabled, then re-enables it. The same module
' also sets the terminal clock from the PC, and logs real-time finger and verify events to
' lbRTShow.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports Microsoft.Win32
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Personnel informations"
   
    Sub Download_Pers_Infos16()
        ' first we notice if machine is connected (bIsConnected16 must be true) 
        'then download all data if not show msgbox insert cable and connect usb 

        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        Else

            Dim dwEnrollNumber As String = ""
            Dim dwName As String = ""
            Dim dwPassword As String = ""
            Dim iPrivilege As Integer
            Dim bEnabled As Boolean = False
            Dim sCardnumber As String = ""
            Dim cod_soc As String = Nothing
            Dim mat_pers As String = Nothing
            Dim dept As String = Nothing
            Dim sex As String = Nothing
            Dim cin As String = Nothing
            Dim srv As String = Nothing
            Dim SHIFT As String = Nothing
            Dim DAYOFF As String = Nothing

            ' below used for deleting all information bedore get new
            FrmPersInfos.lvPersInfos.Items.Clear()

            ' BeginUpdate stops the list from repainting per user. Both the early-failure path and
            ' the Finally block call EndUpdate, so the list never stays frozen.
            FrmPersInfos.lvPersInfos.BeginUpdate()
            Cursor = Cursors.WaitCursor
            ' The terminal stays disabled during the read. Both exit paths re-enable it, so an
            ' error cannot leave the device locked.
            axCZKEM16.EnableDevice(iMachineNumber16, False)
            ' ReadAllUserID loads the user table into the SDK buffer. It must succeed before
            ' SSR_GetAllUserInfo can step through that buffer below.
            If axCZKEM16.ReadAllUserID(iMachineNumber16) = False Then
                Dim idwErrorCode As Integer
                axCZKEM16.GetLastError(idwErrorCode)
                axCZKEM16.EnableDevice(iMachineNumber16, True)
                FrmPersInfos.lvPersInfos.EndUpdate()
                Cursor = Cursors.Default
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Return
            End If

            Try
            ' Each call fills the ByRef variables with the next user and returns False once the
            ' buffer is exhausted, which ends the loop.
            While (axCZKEM16.SSR_GetAllUserInfo(iMachineNumber16, dwEnrollNumber, dwName, dwPassword, iPrivilege, bEnabled))   'get all the users' information from the memory

                ' A user is added to the list only when GetStrCardNumber returns True for that
                ' user.
                If (axCZKEM16.GetStrCardNumber(sCardnumber)) Then

                    ' ClassCon.mycommand and ClassCon.sqlcon are shared, so the parameters are
                    ' cleared first to drop any left from an earlier query.
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        .Parameters.Clear()

                        If My.Settings.multi_cmp_mode = False Then
                            .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                            ' In single-company mode the company code comes from the eighth column
                            ' of the sixteenth row of ListDevicesConnection, which is this
                            ' terminal's row.
                            .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(15).SubItems(7).Text)
                            .Parameters.AddWithValue("@enroll_id", dwEnrollNumber.ToString)
                        Else
                            .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                            .Parameters.AddWithValue("@enroll_id", dwEnrollNumber.ToString)
                        End If
                    End With

                    ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                    ' Resetting these for each user keeps a user with no V_PERS match from showing
                    ' the previous user's department, shift and so on.
                    cod_soc = Nothing
                    mat_pers = Nothing
                    cin = Nothing
                    dept = Nothing
                    SHIFT = Nothing
                    sex = Nothing
                    DAYOFF = Nothing
                    srv = Nothing

                    ' If several V_PERS rows share one enroll_id, each overwrites the previous
                    ' one, so the last row read wins.
                    While ClassCon.SQLread.Read

                        mat_pers = ClassCon.SQLread.Item(0).ToString
                        sex = ClassCon.SQLread.Item(1).ToString
                        cin = ClassCon.SQLread.Item(2).ToString
                        dept = ClassCon.SQLread.Item(3).ToString
                        srv = ClassCon.SQLread.Item(4).ToString
                        SHIFT = ClassCon.SQLread.Item(5).ToString
                        DAYOFF = ClassCon.SQLread.Item(6).ToString
                        If My.Settings.multi_cmp_mode = True Then
                            ' cod_soc is filled only in multi-company mode. In single-company
                            ' mode the first column shows the company code instead.
                            cod_soc = ClassCon.SQLread.Item(7).ToString
                        End If

                    End While
                    ' The reader is closed before the next user's query, because the shared
                    ' connection is reused for every iteration.
                    ClassCon.SQLread.Close()
                    ClassCon.mycommand.Parameters.Clear()

                    ' The sub-item order here fixes the column order of lvPersInfos: company,
                    ' matricule, enroll id, name, sex, CIN, card, department, service, shift, day
                    ' off, privilege, password, enabled, and a trailing blank.
                    Dim lvitem As New ListViewItem
                    If My.Settings.multi_cmp_mode = False Then
                        lvitem.Text = ListDevicesConnection.Items(15).SubItems(7).Text
                    Else
                        lvitem.Text = cod_soc
                    End If

                    lvitem.SubItems.Add(mat_pers)
                    lvitem.SubItems.Add(dwEnrollNumber.ToString)
                    lvitem.SubItems.Add(dwName)
                    lvitem.SubItems.Add(sex)
                    lvitem.SubItems.Add(cin)
                    lvitem.SubItems.Add(sCardnumber)
                    lvitem.SubItems.Add(dept)
                    lvitem.SubItems.Add(srv)
                    lvitem.SubItems.Add(SHIFT)
                    lvitem.SubItems.Add(DAYOFF)
                    lvitem.SubItems.Add(iPrivilege.ToString)
                    lvitem.SubItems.Add(dwPassword)
                    If bEnabled Then
                        lvitem.SubItems.Add("Oui")
                    Else
                        lvitem.SubItems.Add("Non")
                    End If
                    lvitem.SubItems.Add("")
                    FrmPersInfos.lvPersInfos.Items.Add(lvitem)

                End If

            End While
            Finally
            ' If an exception stops the loop mid-read, the shared reader is closed here so later
            ' queries on ClassCon are not blocked by an open reader.
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
            axCZKEM16.EnableDevice(iMachineNumber16, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Cursor = Cursors.Default
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Writes the shared CheckDevice value "16" before the modal send dialog opens, so the value
    ''' holds for the whole time the dialog is shown.
    ''' </summary>
    Private Sub LinkUploadPersInfos16_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        CheckDevice = "16"
        FrmSendPersInfos.ShowDialog()
    End Sub

    Sub Send_Pers_Infos16()
        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        Else
            Dim nErrorCode As Integer
            Cursor = Cursors.WaitCursor
            Dim i As Integer

            ' Uses grid columns 3 = enroll id, 4 = name, 6 = card, 7 = privilege, 9 = password and
            ' 10 = enabled ("Oui"). Column 11 receives the per-row result.
            For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
                ' Comparing with Nothing in VB matches an empty string, so rows with a blank
                ' enroll id or privilege are skipped without being sent.
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                    Continue For
                End If

                ' CInt throws on a non-numeric enroll id, which aborts the loop and leaves the
                ' cursor as WaitCursor.
                Dim dwEnrollNumber As Integer = CInt(FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString)
                Dim Name As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
                Dim cardnumber As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
                Dim iPrivilege As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
                Dim Password As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString

                Dim Enabled As Boolean

                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                    Enabled = True
                Else
                    Enabled = False
                End If

                axCZKEM16.EnableDevice(iMachineNumber16, False)
                ' The card number is staged before SSR_SetUserInfo, so it is written together with
                ' this user's record.
                axCZKEM16.SetStrCardNumber(cardnumber)

                If (axCZKEM16.SSR_SetUserInfo(iMachineNumber16, CStr(dwEnrollNumber), Name, Password, iPrivilege, Enabled)) Then
                    ' Cell 11 records per-row success (True) or failure (False), so the grid shows
                    ' which users reached the terminal.
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
                Else
                    axCZKEM16.GetLastError(nErrorCode)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
                End If
                ' Progress is the share of rows processed. With 3 rows it becomes 33, then 67
                ' (66.67 rounded), then 100. Skipped rows advance nothing, so the bar can stop
                ' short of 100.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = (((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)
                ' RefreshData and re-enabling run after every row, so the terminal is usable again
                ' between users instead of only at the end.
                axCZKEM16.RefreshData(iMachineNumber16)
                axCZKEM16.EnableDevice(iMachineNumber16, True)
            Next i
            Cursor = Cursors.Default
        End If


    End Sub

#End Region


    Private Sub LinkSettings16_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkSynchronizeTime16_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Repaints the form before any message box or dialog opens on top of it.
        Refresh()

        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        Else
            ' The modal FrmConnection must leave the shared Checker flag True, or the time is not
            ' changed.
            FrmConnection.ShowDialog()

            If Checker = False Then
                Exit Sub
            End If

            Dim idwErrorCode As Integer

            Cursor = Cursors.WaitCursor
            ' SetDeviceTime copies the PC clock to the terminal. RefreshData then makes the
            ' terminal apply the change.
            If (axCZKEM16.SetDeviceTime(iMachineNumber16)) Then
                axCZKEM16.RefreshData(iMachineNumber16) 'the data in the device should be refreshed
                MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
            Else
                axCZKEM16.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            Cursor = Cursors.Default


        End If

    End Sub

    ''' <summary>
    ''' Logs each finger-placed event to the real-time list without using any data from it.
    ''' </summary>
    Private Sub axCZKEM17_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM17_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")

        ' A user id of -1 marks a failed verification. Any other value is logged as the verified
        ' user's id.
        If iUserID <> -1 Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString)
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

End Class
