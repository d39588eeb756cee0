' Part of the main form that handles the thirteenth fingerprint device: it syncs the device clock,
' pushes staff records from a grid to the device, and pulls the device's users into a list view.
' The download path enriches each user with staff details from the V_PERS view. Each action first
' checks bIsConnected13 and addresses the device through axCZKEM13 and iMachineNumber13. The
' upload path is reached indirectly: the upload link sets CheckDevice to "13" and opens
' FrmSendPersInfos, whose grid Send_Pers_Infos13 then reads by fixed cell index. Two handlers also
' log real-time finger and verify events to lbRTShow.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub LinkSynchronizeTime13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Refresh()
        Dim idwErrorCode As Integer

        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

            Exit Sub
        End If

        ' The connection dialog must leave Checker set; if it comes back Nothing, the clock is not
        ' touched.
        FrmConnection.ShowDialog()
        If Checker = Nothing Then Exit Sub

        'Set the time of the fingerprint reader to be the same with the time of the computer
        Me.Cursor = Cursors.WaitCursor

        ' On failure, the device's last error code is fetched and shown instead of the success
        ' message.
        If axCZKEM13.SetDeviceTime(iMachineNumber13) = True Then

            axCZKEM13.RefreshData(iMachineNumber13)

            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else

            axCZKEM13.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + idwErrorCode.ToString(), MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub axCZKEM14_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")

    End Sub

    Private Sub axCZKEM14_OnVerify(ByVal iUserID As Integer)

        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user ID of -1 is treated as a failed verification; any other value is logged as the
        ' matched user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If

    End Sub
    Private Sub LinkUploadPersInfos13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

            Exit Sub
        End If

        ' Tags the upload as coming from device 13 before the shared upload dialog opens.
        CheckDevice = "13"
        FrmSendPersInfos.ShowDialog()
    End Sub


    Private Sub LinkSettings13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Writes each grid row of FrmSendPersInfos to the device as a user and records per-row success
    ''' in cell 11.
    ''' </summary>
    Public Sub Send_Pers_Infos13()

        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
        End If

        Dim sName, sPassword, sCard_No As String
        Dim dwEnrollNumber, idwErrorCode, iPrivilege As Integer
        Dim bEnabled As Boolean


        Me.Cursor = Cursors.WaitCursor


        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' Rows with empty text in cell 3 (enroll number) or cell 7 (privilege) jump to the
            ' label and are left out. These two cells are converted to Integer on the next lines,
            ' so they must hold numeric text.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString() = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString() = Nothing Then GoTo line

            dwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString()


            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString()
            sCard_No = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString()

            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString()
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString()

            ' Only the exact text "Oui" enables the user; anything else, including "oui", disables
            ' it.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString() = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If


            ' The device is disabled around each row's write and re-enabled after the refresh.
            ' Skipped rows never reach this call, so they leave the device state unchanged.
            axCZKEM13.EnableDevice(iMachineNumber13, False)

            ' The card number has its own call, made before SSR_SetUserInfo for the same row.
            axCZKEM13.SetStrCardNumber(sCard_No)

            If axCZKEM13.SSR_SetUserInfo(iMachineNumber13, dwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) = True Then


                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                axCZKEM13.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False

            End If


            ' Progress is rows handled over total rows. With 4 rows, i = 1 gives (2 / 4) * 100 =
            ' 50. With 3 rows, i = 0 gives 33.3, which is stored as 33.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = (((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)

            axCZKEM13.RefreshData(iMachineNumber13)
            axCZKEM13.EnableDevice(iMachineNumber13, True)
line:
        Next
        Me.Cursor = Cursors.Default

        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads every user from the device and shows one list row per user. Each row is joined to its
    ''' V_PERS record by enroll number.
    ''' </summary>
    Public Sub Download_Pers_Infos13()

        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
        End If


        Dim mat_pers, sexe, cin, dep, serv, shift, dayoff, mcmp As String
        Dim dwEnrollNumber, sName, sPassword, sCard_No As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean

        dwEnrollNumber = ""
        sName = ""
        sPassword = ""
        bEnabled = False
        sCard_No = ""
        mat_pers = Nothing
        sexe = Nothing
        cin = Nothing
        dep = Nothing
        serv = Nothing
        shift = Nothing
        dayoff = Nothing
        mcmp = Nothing


        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()

        Me.Cursor = Cursors.WaitCursor
        axCZKEM13.EnableDevice(iMachineNumber13, False)
        ' If the user buffer cannot be read, the device is re-enabled and the list update ended
        ' before the error is shown, so nothing stays locked.
        If axCZKEM13.ReadAllUserID(iMachineNumber13) = False Then
            Dim idwErrorCode As Integer
            axCZKEM13.GetLastError(idwErrorCode)
            axCZKEM13.EnableDevice(iMachineNumber13, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        While axCZKEM13.SSR_GetAllUserInfo(iMachineNumber13, dwEnrollNumber, sName, sPassword, iPrivilege, bEnabled)
            ' Users for whom GetStrCardNumber returns False are not listed at all.
            If axCZKEM13.GetStrCardNumber(sCard_No) Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()

                    ' In single-company mode, the company code comes from column 7 of the
                    ' thirteenth row of ListDevicesConnection and filters COD_SOC. In
                    ' multi-company mode, COD_SOC is read back as an eighth column instead.
                    If My.Settings.multi_cmp_mode = False Then

                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("?", ListDevicesConnection.Items(12).SubItems(7).Text)
                        ' The parameters are positional "?" markers, so they must be added in the
                        ' same order as they appear in the SQL.
                        .Parameters.AddWithValue("?", dwEnrollNumber.ToString)
                    Else
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("?", dwEnrollNumber.ToString)
                    End If
                End With

                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                ClassCon.mycommand.Parameters.Clear()
                ' The fields are reset for each user so that a user with no V_PERS match gets
                ' empty columns rather than the previous user's data.
                mcmp = Nothing
                mat_pers = Nothing
                sexe = Nothing
                cin = Nothing
                dep = Nothing
                serv = Nothing
                shift = Nothing
                dayoff = Nothing
                ' If several V_PERS rows match, the last one read wins.
                While ClassCon.SQLread.Read
                    mat_pers = ClassCon.SQLread(0).ToString
                    sexe = ClassCon.SQLread(1).ToString
                    cin = ClassCon.SQLread(2).ToString
                    dep = ClassCon.SQLread(3).ToString
                    serv = ClassCon.SQLread(4).ToString
                    shift = ClassCon.SQLread(5).ToString
                    dayoff = ClassCon.SQLread(6).ToString
                    If My.Settings.multi_cmp_mode = True Then mcmp = ClassCon.SQLread(7).ToString
                End While
                ClassCon.SQLread.Close()

                Dim lviitemToDisplay As New ListViewItem
                If My.Settings.multi_cmp_mode = False Then
                    ' The first column shows the company code: the fixed device code in
                    ' single-company mode, or the code from V_PERS in multi-company mode.
                    lviitemToDisplay.Text = ListDevicesConnection.Items(12).SubItems(7).Text
                Else
                    lviitemToDisplay.Text = mcmp
                End If

                lviitemToDisplay.SubItems.Add(mat_pers)
                lviitemToDisplay.SubItems.Add(dwEnrollNumber.ToString)

                lviitemToDisplay.SubItems.Add(sName)
                lviitemToDisplay.SubItems.Add(sexe)
                lviitemToDisplay.SubItems.Add(cin)
                lviitemToDisplay.SubItems.Add(sCard_No)

                lviitemToDisplay.SubItems.Add(dep)
                lviitemToDisplay.SubItems.Add(serv)
                lviitemToDisplay.SubItems.Add(shift)
                lviitemToDisplay.SubItems.Add(dayoff)
                lviitemToDisplay.SubItems.Add(iPrivilege.ToString)
                lviitemToDisplay.SubItems.Add(sPassword)
                If bEnabled = True Then
                    lviitemToDisplay.SubItems.Add("Oui")
                Else
                    lviitemToDisplay.SubItems.Add("Non")
                End If
                lviitemToDisplay.SubItems.Add("")

                FrmPersInfos.lvPersInfos.Items.Add(lviitemToDisplay)
            End If

        End While

        Finally
        ' The Finally block closes any open reader, re-enables the device and ends the list update
        ' even if a query throws mid-loop.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM13.EnableDevice(iMachineNumber13, True)

        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try

    End Sub


End Class
