' Moves staff records between terminal 3 and the forms backed by the V_PERS database view, sets
' that terminal's clock, and logs real-time verify events. Download_Pers_Infos3 reads each user
' from the device, looks the user up through the shared ClassCon command, and fills
' FrmPersInfos.lvPersInfos. Send_Pers_Infos3 goes the other way and writes the rows of
' FrmSendPersInfos's grid to the device. Each entry point that touches the device first checks
' bIsConnected3 and then works through axCZKEM3 with iMachineNumber3. The user transfers disable
' the device while they run and enable it again afterwards.
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports Microsoft.Office.Interop
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports zkemkeeper
Imports System.Data.OracleClient
Imports System.Net.Mail
Imports Microsoft.Win32

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "OPERATIONS"

    ' ******************************************
    ' ************************* Cas de la méthode 2
    ' ******************* **********Télécharger, effacer et charger des informations sur le personnel
#Region "Télécharger, effacer et charger des informations sur le personnel"

    ''' <summary>
    ''' Charger les données
    ''' </summary>
    Sub Download_Pers_Infos3()
        If bIsConnected3 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim sdwEnrollNumber As String = ""
        Dim name As String = ""
        Dim password As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled = False
        Dim sTmpData As String = ""

        Dim cod_soc As String = Nothing
        Dim sex As String = Nothing
        Dim Pers_mat As String = Nothing
        Dim cin As String = Nothing
        Dim cod_dep As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim dayoff As String = Nothing

        ' The list is cleared first, so a repeated download replaces the old entries instead of
        ' adding to them. BeginUpdate suspends repainting until EndUpdate, which is called on both
        ' exit paths.
        FrmPersInfos.lvPersInfos.Items.Clear()

        FrmPersInfos.lvPersInfos.BeginUpdate()

        Me.Cursor = Cursors.WaitCursor

        ' The terminal stays disabled during the transfer. The error branch and the Finally block
        ' both enable it again.
        axCZKEM3.EnableDevice(iMachineNumber3, False)

        ' ReadAllUserID loads the user table into SDK memory. SSR_GetAllUserInfo then walks that
        ' buffer one user per call and returns False after the last user.
        If axCZKEM3.ReadAllUserID(iMachineNumber3) = False Then
            Dim idwErrorCode As Integer
            axCZKEM3.GetLastError(idwErrorCode)
            axCZKEM3.EnableDevice(iMachineNumber3, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' The Try starts after the early-return branch above, so that branch has to repeat the
        ' cleanup itself.
        Try
        While axCZKEM3.SSR_GetAllUserInfo(iMachineNumber3, sdwEnrollNumber, name, password, iPrivilege, bEnabled)

            ' The card number belongs to the user just returned. A user for whom this call returns
            ' False is not listed at all.
            If axCZKEM3.GetStrCardNumber(sTmpData) Then

                Dim LvItem As ListViewItem

                ' ClassCon.mycommand and sqlcon are shared, so the parameters are cleared first to
                ' stop the previous user's values from binding. OleDb binds "?" placeholders by
                ' position, so the order of the AddWithValue calls matters and the parameter names
                ' are ignored.
                With ClassCon.mycommand

                    .Connection = ClassCon.sqlcon

                    .Parameters.Clear()

                    If My.Settings.multi_cmp_mode = False Then

                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        ' In single-company mode, the company code is taken from row index 2,
                        ' subitem 7, of ListDevicesConnection. In multi-company mode it is read
                        ' from the query as an eighth column.
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    Else
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    End If

                End With

                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                ' These fields are reset for each user, so a user with no matching row gets empty
                ' cells instead of the previous user's data.
                cod_soc = Nothing
                Pers_mat = Nothing
                sex = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing

                ' If several rows match, the values from the last row are kept.
                While ClassCon.SQLread.Read

                    Pers_mat = ClassCon.SQLread(0).ToString
                    sex = ClassCon.SQLread(1).ToString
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

                ClassCon.mycommand.Parameters.Clear()

                LvItem = New ListViewItem

                If My.Settings.multi_cmp_mode = False Then
                    LvItem.Text = ListDevicesConnection.Items(2).SubItems(7).Text
                Else
                    LvItem.Text = cod_soc
                End If

                LvItem.SubItems.Add(Pers_mat)
                LvItem.SubItems.Add(sdwEnrollNumber.ToString)
                LvItem.SubItems.Add(name)
                LvItem.SubItems.Add(sex)
                LvItem.SubItems.Add(cin)
                LvItem.SubItems.Add(sTmpData)
                LvItem.SubItems.Add(cod_dep)
                LvItem.SubItems.Add(cod_srv)
                LvItem.SubItems.Add(cod_shift)
                LvItem.SubItems.Add(dayoff)
                LvItem.SubItems.Add(iPrivilege.ToString)
                LvItem.SubItems.Add(password)
                If bEnabled Then
                    LvItem.SubItems.Add("Oui")
                Else
                    LvItem.SubItems.Add("Non")
                End If
                LvItem.SubItems.Add("")

                FrmPersInfos.lvPersInfos.Items.Add(LvItem)

            End If

        End While

        Finally
        ' The Finally block also runs when the query throws. The reader is closed only if it is
        ' still open, because the normal path already closed it.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM3.EnableDevice(iMachineNumber3, True)

        FrmPersInfos.lvPersInfos.EndUpdate()

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub LinkUploadPersInfos3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bIsConnected3 = False Then

            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

            Exit Sub

        End If

        ' CheckDevice is set before the modal dialog opens, so the value is in place while that
        ' form runs.
        CheckDevice = "3"

        FrmSendPersInfos.ShowDialog()

    End Sub

    Sub Send_Pers_Infos3()

        If bIsConnected3 = False Then

            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

            Exit Sub
        End If

        Dim idwErrorCode As Integer

        Me.Cursor = Cursors.WaitCursor

        Dim dwEnrollNumber As Integer
        Dim name As String
        Dim password As String
        Dim privilege As Integer
        Dim Enabled As Boolean

        'Pour chaque utilisateur

        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1 Step 1

            ' Rows without an enroll number (cell 3) or a privilege (cell 7) are skipped. Cell 11
            ' and the progress bar are not updated for them.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then

            Else
                ' The cell text is converted implicitly to Integer, so cells 3 and 7 must hold
                ' whole numbers.
                dwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
                name = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
                password = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
                privilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
                Dim cardnumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString

                ' Only the exact text "Oui" enables the user, which matches the labels written
                ' during the download. Any other value disables the user.
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                    Enabled = True
                Else
                    Enabled = False
                End If

                ' The device is disabled and enabled again separately for each row, not once for
                ' the whole batch.
                axCZKEM3.EnableDevice(iMachineNumber3, False)
                axCZKEM3.SetStrCardNumber(password)

                ' Cell 11 records the result for each row: True on success, False otherwise. The
                ' error code is fetched but not shown.
                If axCZKEM3.SSR_SetUserInfo(iMachineNumber3, dwEnrollNumber, name, cardnumber, privilege, Enabled) Then
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
                Else
                    axCZKEM3.GetLastError(idwErrorCode)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
                End If

                ' For example, with 4 rows, i = 0 gives 1 / 4 * 100 = 25 and the last row gives
                ' 100. The Double result is converted to Integer when it is assigned.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = ((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100

                ' RefreshData makes the terminal apply the user data it has just received.
                axCZKEM3.RefreshData(iMachineNumber3)

                axCZKEM3.EnableDevice(iMachineNumber3, True)
            End If
        Next

        Me.Cursor = Cursors.Default

    End Sub

#End Region

    ' ********************************************************
    ' ********************************* Cas de la méthode 3
#Region "Synchroniser l'heure"

    ''' <summary>
    ''' Synchroniser l'heure
    ''' </summary>
    Private Sub LinkSynchronizeTime3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Repainting the form first clears any leftover drawing before the dialogs appear.
        Me.Refresh()

        Dim idwErrorCode As Integer

        If bIsConnected3 = False Then

            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)

            Exit Sub
        End If

        ' FrmConnection works as a gate. Unless Checker is True after the dialog closes, the clock
        ' is left unchanged.
        FrmConnection.ShowDialog()

        If Not Checker Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' SetDeviceTime sets the terminal's clock to the PC's current time.
        If axCZKEM3.SetDeviceTime(iMachineNumber3) Then

            axCZKEM3.RefreshData(iMachineNumber3)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)

        Else
            axCZKEM3.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        Me.Cursor = Cursors.Default

    End Sub

#End Region

    ' ********************************************************
    ' ********************************* Cas événementiel
#Region "Gérer les evenements"


    Private Sub axCZKEM4_OnFinger()

        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")

    End Sub

    ''' <summary>
    ''' A user ID of -1 is reported as a failed verification. Any other value is shown as the
    ''' verified user's ID.
    ''' </summary>
    Private Sub axCZKEM4_OnVerify(ByVal iUserID As Integer)

        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")

        If (iUserID <> -1) Then

            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString)

        Else
            lbRTShow.Items.Add("Verified Failed... ")

        End If

    End Sub

#End Region

#End Region

End Class
