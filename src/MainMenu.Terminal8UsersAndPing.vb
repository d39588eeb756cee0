' Drives the eighth attendance terminal and the ping links of the main menu. Download_Pers_Infos8
' reads the users stored on terminal 8 through axCZKEM8, adds staff data looked up in V_PERS over
' the shared ClassCon command, and fills FrmPersInfos.lvPersInfos. Send_Pers_Infos8 goes the other
' way: it pushes rows of FrmSendPersInfos's grid to the terminal and marks each row's result.
' Every terminal-8 routine first checks bIsConnected8 and addresses the device through
' iMachineNumber8. The read and write routines disable the device while they work and re-enable it
' afterwards. The ping links each open a console ping to the address held in sub-item 4 of one row
' of ListDevicesConnection.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills lvPersInfos with one row for each terminal user whose GetStrCardNumber call succeeds,
    ''' merging device fields with the matching V_PERS row.
    ''' </summary>
    Sub Download_Pers_Infos8()
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim sdwEnrollNumber = ""
        Dim sName = ""
        Dim sPassword = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim sCardnumber = ""
        Dim cod_soc As String = Nothing
        Dim mat_pers As String = Nothing
        Dim sexe As String = Nothing
        Dim cin As String = Nothing
        Dim cod_dep As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim dayoff As String = Nothing
        ' Clearing before BeginUpdate drops the previous download. BeginUpdate suspends repainting
        ' until the matching EndUpdate, which runs both on the early-failure return and in the
        ' Finally block.
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        ' The terminal is disabled while its user list is read. Both exit paths below re-enable
        ' it: the failure branch and the Finally.
        axCZKEM8.EnableDevice(iMachineNumber8, False)
        ' ReadAllUserID must succeed before the loop can start. On failure the error code is
        ' fetched, the device, list and cursor are restored, and the code is shown to the user.
        If axCZKEM8.ReadAllUserID(iMachineNumber8) = False Then
            Dim idwErrorCode As Integer
            axCZKEM8.GetLastError(idwErrorCode)
            axCZKEM8.EnableDevice(iMachineNumber8, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each True result fills the ByRef variables with the next user; the loop ends when the
        ' call returns False.
        While (axCZKEM8.SSR_GetAllUserInfo(iMachineNumber8, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled))
            ' Users for which GetStrCardNumber returns False are skipped entirely and never appear
            ' in the list.
            If axCZKEM8.GetStrCardNumber(sCardnumber) Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()
                    ' In single-company mode the company code comes from row 7, sub-item 7 of
                    ' ListDevicesConnection and filters the lookup. In multi-company mode the
                    ' lookup is by enroll_id alone, and the company code is read back as an eighth
                    ' column.
                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(7).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    Else
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    End If
                End With
                ' The command and the reader are shared ClassCon objects. The reader is closed
                ' below before the next user's query, since the same connection is reused on every
                ' pass.
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                ClassCon.mycommand.Parameters.Clear()
                ' Reset for each user so that a user with no V_PERS row shows empty cells instead
                ' of the previous user's data.
                cod_soc = Nothing
                mat_pers = Nothing
                sexe = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing
                ' If several V_PERS rows match, each one overwrites the variables, so the last row
                ' read wins. With no match the values stay Nothing.
                While ClassCon.SQLread.Read
                    mat_pers = ClassCon.SQLread(0).ToString
                    sexe = ClassCon.SQLread(1).ToString
                    cin = ClassCon.SQLread(2).ToString
                    cod_dep = ClassCon.SQLread(3).ToString
                    cod_srv = ClassCon.SQLread(4).ToString
                    cod_shift = ClassCon.SQLread(5).ToString
                    dayoff = ClassCon.SQLread(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        cod_soc = ClassCon.SQLread(7).ToString
                    End If
                End While
                ClassCon.SQLread.Close()
                Dim lvItem_PersInfos = New ListViewItem
                ' The first column is the company code. It comes from ListDevicesConnection in
                ' single-company mode and from the query otherwise, where it is Nothing when no
                ' row matched.
                If My.Settings.multi_cmp_mode = False Then
                    lvItem_PersInfos.Text = ListDevicesConnection.Items(7).SubItems(7).Text
                Else
                    lvItem_PersInfos.Text = cod_soc
                End If
                ' Columns follow this fixed order: company, mat_pers, enroll number, name, sexe,
                ' cin, card, department, service, shift, day off, privilege, password, enabled as
                ' Oui/Non, then an empty trailing column. These positions must stay lined up with
                ' lvPersInfos' columns.
                lvItem_PersInfos.SubItems.Add(mat_pers)
                lvItem_PersInfos.SubItems.Add(sdwEnrollNumber.ToString)
                lvItem_PersInfos.SubItems.Add(sName)
                lvItem_PersInfos.SubItems.Add(sexe)
                lvItem_PersInfos.SubItems.Add(cin)
                lvItem_PersInfos.SubItems.Add(sCardnumber)
                lvItem_PersInfos.SubItems.Add(cod_dep)
                lvItem_PersInfos.SubItems.Add(cod_srv)
                lvItem_PersInfos.SubItems.Add(cod_shift)
                lvItem_PersInfos.SubItems.Add(dayoff)
                lvItem_PersInfos.SubItems.Add(iPrivilege.ToString)
                lvItem_PersInfos.SubItems.Add(sPassword)
                If bEnabled = True Then
                    lvItem_PersInfos.SubItems.Add("Oui")
                Else
                    lvItem_PersInfos.SubItems.Add("Non")
                End If
                lvItem_PersInfos.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(lvItem_PersInfos)
            End If
        End While
        Finally
        ' The Finally runs even if a query throws. The reader is closed if still open, then the
        ' device, the list's painting and the cursor are restored.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM8.EnableDevice(iMachineNumber8, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After the connection check, sets the shared CheckDevice to "8" and then opens
    ''' FrmSendPersInfos modally.
    ''' </summary>
    Private Sub LinkUploadPersInfos8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "8"
        FrmSendPersInfos.ShowDialog()

    End Sub
    ''' <summary>
    ''' Pushes each row of FrmSendPersInfos.V_PERSDEPDataGridView to terminal 8 and records True or
    ''' False in cell 11 of that row.
    ''' </summary>
    Sub Send_Pers_Infos8()
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim idwErrorCode As Integer
        Dim iUID As Integer
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim sEnabled As Boolean
        Dim Name As String
        Dim CardNumber As String
        Dim TotalRows As Integer
        Dim Row As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim Counter As Integer = 0

        ' TotalRows is the last row index, so the loop covers rows 0 through Rows.Count - 1.
        TotalRows = FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
        For Row = Counter To TotalRows
            ' Comparing a String to Nothing with = treats Nothing as "". Rows whose enroll id
            ' (cell 3) or privilege (cell 7) is empty are therefore skipped, and their cell 11 is
            ' left untouched.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If

            ' Cell text is converted implicitly to Integer for iUID and iPrivilege; iUID is turned
            ' back into a string for SSR_SetUserInfo.
            iUID = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(3).Value.ToString
            Name = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(4).Value.ToString
            CardNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(6).Value.ToString
            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(7).Value.ToString
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(9).Value.ToString
            ' Only the exact text "Oui" enables the user; any other value, including "oui",
            ' disables it.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(10).Value.ToString = "Oui" Then
                sEnabled = True
            Else
                sEnabled = False
            End If

            ' The device is disabled for each row and re-enabled at the end of the same pass,
            ' after RefreshData. The card number is set on the device object before
            ' SSR_SetUserInfo writes the user.
            axCZKEM8.EnableDevice(iMachineNumber8, False)
            axCZKEM8.SetStrCardNumber(CardNumber)

            If axCZKEM8.SSR_SetUserInfo(iMachineNumber8, CStr(iUID), Name, sPassword, iPrivilege, sEnabled) = True Then
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(11).Value = True
            Else
                ' GetError
                axCZKEM8.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(Row).Cells(11).Value = False
            End If

            ' Progress is (Row + 1) / Rows.Count * 100, and skipped rows still count. For example,
            ' with 3 rows, Row 0 gives 33.33, stored as 33 in the Integer Value, and the last row
            ' gives 100.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = ((Row + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100

            axCZKEM8.RefreshData(iMachineNumber8)
            axCZKEM8.EnableDevice(iMachineNumber8, True)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Requires FrmConnection to leave the shared Checker True, then sets terminal 8's clock from
    ''' the PC with SetDeviceTime.
    ''' </summary>
    Private Sub LinkSynchronizeTime8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Repaints the menu before any message box or dialog appears over it.
        Me.Refresh()
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        Dim idwErrorCode As Integer
        Me.Cursor = Cursors.WaitCursor
        ' On success RefreshData runs before the success message. On failure the device's last
        ' error code is fetched and shown.
        If axCZKEM8.SetDeviceTime(iMachineNumber8) Then
            axCZKEM8.RefreshData(iMachineNumber8)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM8.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each LinkPingN handler pings the address in sub-item 4 of ListDevicesConnection row N - 1.
    ''' Shell starts it in a maximized console window and returns without waiting for the ping to
    ''' finish.
    ''' </summary>
    Private Sub LinkPing_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' If the list has fewer rows than the handler's index needs, or Shell cannot start the
        ' process, the exception's message is shown instead.
        Try
            Shell("ping " & ListDevicesConnection.Items(0).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(1).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(2).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(3).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing5_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(4).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(5).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(6).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' Uses row 7, the same row from which Download_Pers_Infos8 takes its single-company code.
    ''' </summary>
    Private Sub LinkPing8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(7).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing9_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(8).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' Two-digit handler names follow the same N - 1 mapping, so LinkPing10 reads row 9.
    ''' </summary>
    Private Sub LinkPing10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(9).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing11_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(10).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing12_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(11).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(12).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(13).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(14).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing16_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(15).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(16).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing18_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(17).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub LinkPing19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(18).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' This handler uses the highest index, 19, so ListDevicesConnection needs at least 20 rows for
    ''' it to run ping. With fewer, the message box shows the out-of-range error.
    ''' </summary>
    Private Sub LinkPing20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("ping " & ListDevicesConnection.Items(19).SubItems(4).Text, AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

End Class
