' Reads the users enrolled on terminal 19 into a list view, sends grid rows back to it as user
' records, and sets its clock from the PC, using the zkemkeeper SDK object axCZKEM19 and machine
' number iMachineNumber19. Each user read from the device is joined with a V_PERS row fetched
' through the shared ClassCon command and reader. Every action first checks bIsConnected19, so the
' connection must already be open. The device is disabled during bulk reads and writes and
' re-enabled afterwards. Two handlers log real-time finger and verify events for terminal 20 to
' lbRTShow.
Imports zkemkeeper                         'add keeper namespace


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'zkemkeeper.CZKEM class 

#Region "Download_Pers_Infos19"
    ''' <summary>
    ''' Disables the device, loads all user records into SDK memory, then walks them one by one and
    ''' builds a list view row per user.
    ''' </summary>
    Public Sub Download_Pers_Infos19()                                'MAchine19
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If


        ' These receive the ByRef outputs of the SDK calls and are overwritten on every loop pass.
        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim idwCardNumber As String = ""
        Dim matpers As String = Nothing
        Dim sexe As String = Nothing
        Dim cin As String = Nothing
        Dim coddep As String = Nothing
        Dim codsrv As String = Nothing
        Dim codshift As String = Nothing
        Dim dayoff As String = Nothing
        Dim code_soc As String = Nothing

        FrmPersInfos.lvPersInfos.Items.Clear()

        ' BeginUpdate suspends repainting; the failure branch and the Finally block both call
        ' EndUpdate so every exit rebalances it.
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor

        ' Every later exit re-enables the device, either in the failure branch or in the Finally
        ' block.
        axCZKEM19.EnableDevice(iMachineNumber19, False)                                                         'disable the device

        ' SSR_GetAllUserInfo can only enumerate records once ReadAllUserID has buffered them, so a
        ' failure here ends the method early.
        If axCZKEM19.ReadAllUserID(iMachineNumber19) = False Then                                                       'read all the users' information to the memory
            Dim idwErrorCode As Integer
            ' GetLastError fills idwErrorCode by reference, and the message box shows that value.
            axCZKEM19.GetLastError(idwErrorCode)
            axCZKEM19.EnableDevice(iMachineNumber19, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If


        Try
        ' The loop ends when SSR_GetAllUserInfo returns False, after the last buffered user.
        While axCZKEM19.SSR_GetAllUserInfo(iMachineNumber19, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) = True         'get the value from the memory
            ' A user gets a row only when GetStrCardNumber succeeds; any other user is skipped
            ' silently.
            If axCZKEM19.GetStrCardNumber(idwCardNumber) = True Then
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.Parameters.Clear()

                ' The "?" placeholders are positional, so the AddWithValue order must follow the
                ' query. In single-company mode the company code comes from sub-item 7 of row
                ' index 18 of ListDevicesConnection. In multi-company mode COD_SOC is read back
                ' from the result instead.
                If Not My.Settings.multi_cmp_mode Then
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("COD_SOC", Me.ListDevicesConnection.Items(18).SubItems(7).Text)
                    ClassCon.mycommand.Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString)
                Else
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString)
                End If

                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                ' Resetting here means a user with no V_PERS match shows empty cells rather than
                ' the previous user's values.
                matpers = Nothing
                sexe = Nothing
                cin = Nothing
                coddep = Nothing
                codsrv = Nothing
                codshift = Nothing
                dayoff = Nothing
                code_soc = Nothing

                ' If several V_PERS rows match, the last one read wins.
                While ClassCon.SQLread.Read

                    matpers = ClassCon.SQLread(0).ToString
                    sexe = ClassCon.SQLread(1).ToString
                    cin = ClassCon.SQLread(2).ToString
                    coddep = ClassCon.SQLread(3).ToString
                    codsrv = ClassCon.SQLread(4).ToString
                    codshift = ClassCon.SQLread(5).ToString
                    dayoff = ClassCon.SQLread(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        code_soc = ClassCon.SQLread(7).ToString
                    End If

                End While
                ' The shared reader must be closed before the next pass calls ExecuteReader on the
                ' same command.
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()

                ' Column order: company, matricule, enroll id, name, sex, cin, card, department,
                ' service, shift, day off, privilege, password, Oui/Non enabled, then one empty
                ' column.
                Dim item As New ListViewItem
                If Not My.Settings.multi_cmp_mode Then
                    item.Text = Me.ListDevicesConnection.Items(18).SubItems(7).Text
                Else
                    item.Text = code_soc
                End If
                item.SubItems.Add(matpers)
                item.SubItems.Add(sdwEnrollNumber.ToString)
                item.SubItems.Add(sName)
                item.SubItems.Add(sexe)
                item.SubItems.Add(cin)
                item.SubItems.Add(idwCardNumber)
                item.SubItems.Add(coddep)
                item.SubItems.Add(codsrv)
                item.SubItems.Add(codshift)
                item.SubItems.Add(dayoff)
                item.SubItems.Add(iPrivilege.ToString)
                item.SubItems.Add(sPassword)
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
        ' Runs even if the loop throws. It closes a reader left open mid-read, re-enables the
        ' device and restores the list view and cursor.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM19.EnableDevice(iMachineNumber19, True)

        FrmPersInfos.lvPersInfos.EndUpdate()

        Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' CheckDevice tells FrmSendPersInfos which terminal it is working for while its modal
        ' dialog is open.
        CheckDevice = "19"

        FrmSendPersInfos.ShowDialog()


    End Sub

    ''' <summary>
    ''' Pushes each filled row of FrmSendPersInfos' grid to the device as a user record and marks
    ''' its outcome in cell 11.
    ''' </summary>
    Public Sub Send_Pers_Infos19()           'MACHINE19
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim idwErrorCode As Integer
        Dim sdwEnrollNumber As Integer
        Dim sName As String
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim idwCardNumber As String
        Dim Index As Integer
        Dim TotalRows As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1


        For Index = 0 To TotalRows
            ' Rows with an empty enroll number (cell 3) or privilege (cell 7) are skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(3).Value.ToString = vbNullString Or _
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(7).Value.ToString = vbNullString Then
                Continue For
            End If

            ' CType throws on a non-numeric enroll number, which stops the loop.
            sdwEnrollNumber = CType(FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(3).Value.ToString, Integer)
            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(4).Value.ToString
            idwCardNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(6).Value.ToString
            iPrivilege = CType(FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(7).Value.ToString, Integer)
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(9).Value.ToString
            ' Only the exact text "Oui" counts as enabled, matching what the download writes.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If

            axCZKEM19.EnableDevice(iMachineNumber19, False)

            ' The card number is staged first so that SSR_SetUserInfo stores it with the user.
            axCZKEM19.SetStrCardNumber(idwCardNumber)

            If axCZKEM19.SSR_SetUserInfo(iMachineNumber19, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) = True Then
                ' Cell 11 holds True or False per row, so failed rows can be told apart after the
                ' run.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(11).Value = True
            Else
                axCZKEM19.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Index).Cells(11).Value = False
            End If

            ' Percentage of rows processed. With 3 rows, row index 0 gives 1/3*100 = 33.3, which
            ' is stored as 33, and the last row gives 100.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = ((Index + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100
            ' RefreshData makes the device apply the new record before it is re-enabled for this
            ' row.
            axCZKEM19.RefreshData(iMachineNumber19)
            axCZKEM19.EnableDevice(iMachineNumber19, True)
        Next Index

        Me.Cursor = Cursors.Default
    End Sub


#End Region

    Private Sub LinkSettings19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Asks for confirmation through FrmConnection, then sets terminal 19's clock from the PC.
    ''' </summary>
    Private Sub LinkSynchronizeTime19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()

        Dim idwErrorCode As Integer

        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' FrmConnection leaves its answer in Checker, and False cancels the synchronisation.
        FrmConnection.ShowDialog()


        If Checker = False Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        If axCZKEM19.SetDeviceTime(iMachineNumber19) = True Then    'change Coordinated Universal Time to the time of the local computer 
            axCZKEM19.RefreshData(iMachineNumber19)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            ' On failure the SDK error code is shown instead of the success message.
            axCZKEM19.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes a line to lbRTShow each time the finger event occurs.
    ''' </summary>
    Private Sub axCZKEM20_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM20_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' An iUserID of -1 means verification failed; any other value is shown as the verified
        ' user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub
End Class
