' Handles user data and the clock for device 15 on the main menu form, through the axCZKEM15
' control and its iMachineNumber15 number. Download_Pers_Infos15 reads every user stored on the
' device, looks each enroll ID up in the V_PERS view through the shared ClassCon command and
' reader, and fills the FrmPersInfos list view. The upload link sets CheckDevice to "15" and opens
' FrmSendPersInfos, and Send_Pers_Infos15 writes that dialog's grid rows to the device. Each
' device action returns early with a message unless bIsConnected15 is set, and bulk reads and
' writes run with the device disabled.
Imports Microsoft.Win32
Imports System.Data.OracleClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Public Sub Download_Pers_Infos15()

        ' connect device first
        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dim sEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim iCardNumber As String = ""
        Dim mat_pers As String = Nothing
        Dim sexe As String = Nothing
        Dim cod_soc As String = Nothing
        Dim cin As String = Nothing
        Dim cod_dep As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim dayoff As String = Nothing


        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        ' The device is disabled while its user table is read and is re-enabled on the failure
        ' path below or in the Finally block.
        axCZKEM15.EnableDevice(iMachineNumber15, False)
        ' ReadAllUserID loads the user table into the SDK's memory, and the SSR_GetAllUserInfo
        ' loop below iterates that copy. This check sits outside the Try, so this branch undoes
        ' the disable, EndUpdate and wait cursor itself.
        If axCZKEM15.ReadAllUserID(iMachineNumber15) = False Then
            Dim idwErrorCode As Integer
            axCZKEM15.GetLastError(idwErrorCode)
            axCZKEM15.EnableDevice(iMachineNumber15, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        'below is a loop,and get a user information everytime;
        While axCZKEM15.SSR_GetAllUserInfo(iMachineNumber15, sEnrollNumber, sName, sPassword, iPrivilege, bEnabled)

            ' A user is listed only when a card number can be read for it. A user whose read fails
            ' is skipped entirely.
            If axCZKEM15.GetStrCardNumber(iCardNumber) = True Then    'get the card number from the memory


                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.Parameters.Clear()
                ' OleDb binds "?" placeholders by position, so the parameters must be added in the
                ' same order as they appear in the SQL. Single-company mode filters by the company
                ' code shown in row 14, column 7 of ListDevicesConnection. Multi-company mode
                ' matches on enroll ID alone and also reads COD_SOC.
                If My.Settings.multi_cmp_mode = False Then
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("?", Me.ListDevicesConnection.Items(14).SubItems(7).Text)
                    ClassCon.mycommand.Parameters.AddWithValue("?", sEnrollNumber.ToString)

                Else
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("?", sEnrollNumber.ToString)
                End If


                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()

                ' These fields are reset for every user, so an enroll ID with no V_PERS row gets
                ' empty database columns rather than the previous user's values.
                cod_soc = Nothing
                mat_pers = Nothing
                sexe = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing

                ' If several V_PERS rows match, each one overwrites the fields, so the last row
                ' read is the one displayed.
                While ClassCon.SQLread.Read()
                    mat_pers = (ClassCon.SQLread.Item(0).ToString())
                    sexe = (ClassCon.SQLread.Item(1).ToString())
                    cin = (ClassCon.SQLread.Item(2).ToString())
                    cod_dep = (ClassCon.SQLread.Item(3).ToString())
                    cod_srv = (ClassCon.SQLread.Item(4).ToString())
                    cod_shift = (ClassCon.SQLread.Item(5).ToString())
                    dayoff = (ClassCon.SQLread.Item(6).ToString())
                    If My.Settings.multi_cmp_mode = True Then


                        cod_soc = (ClassCon.SQLread.Item(7).ToString())

                    End If


                End While

                ' The shared reader must be closed before the next user's ExecuteReader on the
                ' same command and connection.
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()

                Dim lvItem As ListViewItem = New ListViewItem()
                ' Add Text To First Column
                If My.Settings.multi_cmp_mode = False Then
                    lvItem.Text = Me.ListDevicesConnection.Items(14).SubItems(7).Text
                Else
                    lvItem.Text = cod_soc
                End If

                lvItem.SubItems.Add(mat_pers)
                lvItem.SubItems.Add(sEnrollNumber.ToString)
                lvItem.SubItems.Add(sName)
                lvItem.SubItems.Add(sexe)
                lvItem.SubItems.Add(cin)
                lvItem.SubItems.Add(iCardNumber)
                lvItem.SubItems.Add(cod_dep)
                lvItem.SubItems.Add(cod_srv)
                lvItem.SubItems.Add(cod_shift)
                lvItem.SubItems.Add(dayoff)
                ' The privilege and the password are shown as they were read from the device.
                ' Enabled is shown as "Oui" or "Non", and a final empty column follows.
                lvItem.SubItems.Add(iPrivilege.ToString)
                lvItem.SubItems.Add(sPassword)
                If bEnabled Then
                    lvItem.SubItems.Add("Oui")
                Else
                    lvItem.SubItems.Add("Non")
                End If
                lvItem.SubItems.Add("")

                FrmPersInfos.lvPersInfos.Items.Add(lvItem)

            End If
        End While



        Finally
        ' The Finally block runs even if a query or list update throws. It closes a reader left
        ' open, re-enables the device and restores the list view and cursor.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM15.EnableDevice(iMachineNumber15, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub LinkUploadPersInfos15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' CheckDevice records device 15 as the target before the modal send dialog is shown.
        CheckDevice = "15"

        FrmSendPersInfos.ShowDialog()

    End Sub

    Public Sub Send_Pers_Infos15()

        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If


        Dim iFlag As String
        Dim sEnrollNumber As Integer
        Dim sName As String
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean

        Me.Cursor = Cursors.WaitCursor

        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1


            ' VB compares a string with Nothing as equal to an empty string, so rows whose enroll
            ' ID (cell 3) or privilege (cell 7) is empty are skipped. Skipped rows get no status
            ' mark and do not move the progress bar.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString() = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString() = Nothing Then
            Else

                sEnrollNumber = CInt(FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString())
                sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString()
                sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString()
                iPrivilege = CInt(FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString())
                iFlag = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString()
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString() = "Oui" Then
                    bEnabled = True
                Else
                    bEnabled = False
                End If

                ' The device is disabled and re-enabled around each row, not once around the whole
                ' loop.
                axCZKEM15.EnableDevice(iMachineNumber15, False)
                ' Cell 6 is staged as the card number. SSR_SetUserInfo then stores it with the
                ' user, with cell 9 passed as the password argument.
                axCZKEM15.SetStrCardNumber(sPassword)
                If axCZKEM15.SSR_SetUserInfo(iMachineNumber15, CStr(sEnrollNumber), sName, iFlag, iPrivilege, bEnabled) Then

                    ' Cell 11 records the outcome for each row: True when the write succeeded,
                    ' False when it failed. The error code read on failure is not shown to the
                    ' user.
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True


                Else
                    Dim idwErrorCode As Integer
                    axCZKEM15.GetLastError(idwErrorCode)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False

                End If

                ' The bar shows the share of rows processed so far. For example, with 4 rows, i =
                ' 0 gives CInt(0.25 * 100) = 25 and i = 3 gives 100.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = CInt(((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)


                ' RefreshData makes the device apply the newly written user data before it is
                ' enabled again.
                axCZKEM15.RefreshData(iMachineNumber15)
                axCZKEM15.EnableDevice(iMachineNumber15, True)


            End If
        Next i

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LinkSettings15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkSynchronizeTime15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' FrmConnection must set MainMenu.Checker to True before the time is changed. Otherwise
        ' the handler returns and the device is left untouched.
        FrmConnection.ShowDialog()
        If MainMenu.Checker = False Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        'this action is just pc current time to device
        If axCZKEM15.SetDeviceTime(iMachineNumber15) Then
            axCZKEM15.RefreshData(iMachineNumber15)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM15.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub axCZKEM16_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM16_OnVerify(ByVal iUserID As Integer)

        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user ID of -1 is reported as a failed verification, and any other value is logged as
        ' the verified user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub


End Class
