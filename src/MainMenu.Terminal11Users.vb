' Reads the user records held on terminal 11 through the zkemkeeper SDK, joins each one to
' personnel data from the V_PERS view, and fills the FrmPersInfos list. It also writes the rows of
' the FrmSendPersInfos grid back to the terminal, sets the terminal clock from the PC, and logs
' real-time finger and verify events to lbRTShow. Every terminal action first checks
' bIsConnected11 and addresses the device through iMachineNumber11. The download reuses the shared
' mycommand, sqlcon and SQLread fields for each user. ReadAllUserID must run before
' SSR_GetAllUserInfo, and SetStrCardNumber must run before SSR_SetUserInfo, because the card
' number is passed beside the user call rather than through it.
Imports System.Data.OleDb
Imports zkemkeeper
Imports System.Drawing.Printing
Imports System.Data.OracleClient
Imports System.Runtime.CompilerServices
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one list row per terminal user that has a card number: the device gives the enroll
    ''' id, name, password, privilege and enabled flag, and V_PERS gives the rest.
    ''' </summary>
    Public Sub Download_Pers_Infos11()
        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dim sdwEnrollNumber As String
        Dim sName As String
        Dim sPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim MAT_PERS As String
        Dim SEXE As String
        Dim CODESOC As String
        Dim CODE_DEP As String
        Dim DAYOFF As String
        Dim COD_SHIFT As String
        Dim COD_SRV As String
        Dim CIN As String
        Dim dwCardNumber As String

        sdwEnrollNumber = ""
        sName = ""
        sPassword = ""
        bEnabled = False
        dwCardNumber = ""
        CODESOC = Nothing
        SEXE = Nothing
        MAT_PERS = Nothing
        CIN = Nothing
        CODE_DEP = Nothing
        COD_SRV = Nothing
        COD_SHIFT = Nothing
        DAYOFF = Nothing

        ' The list is cleared before BeginUpdate, so the repaint is held back only while the new
        ' rows are added.
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Cursor = Cursors.WaitCursor
        ' The terminal is disabled while users are read and re-enabled at the end, even if an
        ' exception occurs in between.
        axCZKEM11.EnableDevice(iMachineNumber11, False)
        ' This check runs before the Try block, so on failure the device, the list and the cursor
        ' are restored here by hand before the error code is shown.
        If axCZKEM11.ReadAllUserID(iMachineNumber11) = False Then
            Dim idwErrorCode As Integer
            axCZKEM11.GetLastError(idwErrorCode)
            axCZKEM11.EnableDevice(iMachineNumber11, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Try
        ' Each call returns the next user from the buffer that ReadAllUserID filled, and it
        ' returns False after the last user, which ends the loop.
        While axCZKEM11.SSR_GetAllUserInfo(iMachineNumber11, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled)
            ' Users for whom GetStrCardNumber returns False get no database lookup and no list
            ' row.
            If axCZKEM11.GetStrCardNumber(dwCardNumber) Then
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()

                ' OleDb binds "?" markers by position, so the parameters must be added in the same
                ' order as the markers: first the COD_SOC value, then enroll_id.
                If Not My.Settings.multi_cmp_mode Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    ' In single-company mode, the company code compared with COD_SOC is the text
                    ' of subitem 7 of item 10 in ListDevicesConnection, and that same text later
                    ' becomes the first column of the row.
                    mycommand.Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(10).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString)

                End If


                SQLread = mycommand.ExecuteReader
                ' These fields are reset for each user so that values from the previous user do
                ' not carry over when V_PERS has no match; the row then shows empty cells.
                CODESOC = Nothing
                MAT_PERS = Nothing
                SEXE = Nothing
                CIN = Nothing
                CODE_DEP = Nothing
                COD_SRV = Nothing
                COD_SHIFT = Nothing
                DAYOFF = Nothing

                ' When several V_PERS rows match, each one overwrites the fields, so the last row
                ' read wins.
                While SQLread.Read
                    MAT_PERS = SQLread(0).ToString
                    SEXE = SQLread(1).ToString
                    CIN = SQLread(2).ToString
                    CODE_DEP = SQLread(3).ToString
                    COD_SRV = SQLread(4).ToString
                    COD_SHIFT = SQLread(5).ToString
                    DAYOFF = SQLread(6).ToString

                    If My.Settings.multi_cmp_mode Then
                        ' Column 7 exists only in the multi-company query, so it is read only in
                        ' that mode.
                        CODESOC = SQLread(7).ToString
                    End If
                End While
                SQLread.Close()
                ' Clearing the parameters leaves the shared command empty for the next user's
                ' AddWithValue calls.
                mycommand.Parameters.Clear()
                Dim lvitem As New ListViewItem
                If Not My.Settings.multi_cmp_mode Then
                    lvitem.Text = ListDevicesConnection.Items(10).SubItems(7).Text
                Else
                    lvitem.Text = CODESOC
                End If

                lvitem.SubItems.Add(MAT_PERS)
                lvitem.SubItems.Add(sdwEnrollNumber.ToString)
                lvitem.SubItems.Add(sName)
                lvitem.SubItems.Add(SEXE)
                lvitem.SubItems.Add(CIN)
                lvitem.SubItems.Add(dwCardNumber)
                lvitem.SubItems.Add(CODE_DEP)
                lvitem.SubItems.Add(COD_SRV)
                lvitem.SubItems.Add(COD_SHIFT)
                lvitem.SubItems.Add(DAYOFF)
                lvitem.SubItems.Add(iPrivilege.ToString) 'pr check
                lvitem.SubItems.Add(sPassword)
                ' The enabled flag is shown as "Oui" or "Non". Send_Pers_Infos11 treats only "Oui"
                ' as enabled.
                If bEnabled = True Then
                    lvitem.SubItems.Add("Oui")
                Else
                    lvitem.SubItems.Add("Non")
                End If

                ' Adds an empty final column.
                lvitem.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(lvitem)
            End If
        End While

        Finally
        ' If an exception stops the loop while a reader is open, the reader is closed here before
        ' the device is enabled again.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM11.EnableDevice(iMachineNumber11, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        CheckDevice = "11"
        FrmSendPersInfos.ShowDialog()


    End Sub

    ''' <summary>
    ''' Writes each grid row to the terminal, disabling the device for that one write, and stores
    ''' the True or False result in cell 11 of the row.
    ''' </summary>
    Public Sub Send_Pers_Infos11()
        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Cursor = Cursors.WaitCursor
        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' In VB, a string that equals "" also compares equal to Nothing, so rows with an empty
            ' cell 3 (enroll id) or cell 7 (privilege) are skipped and their result cell is left
            ' unchanged.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If
            Dim idwErrorCode As Integer

            Dim dwEnrollNumber1 As Integer
            Dim sName As String
            Dim sPassword As String
            Dim iPrivilege As Integer
            Dim bEnabled As Boolean
            Dim dwCardNumber As String

            dwEnrollNumber1 = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString 'PERS_id
            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
            dwCardNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
            ' The cell text is converted implicitly to Integer; for example, "0" becomes 0.
            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            ' Any text other than exactly "Oui", including "oui" or an empty cell, gives a
            ' disabled user.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False

            End If

            axCZKEM11.EnableDevice(iMachineNumber11, False)
            ' The card number is staged on the SDK object first, so the SSR_SetUserInfo call that
            ' follows stores it with this user.
            axCZKEM11.SetStrCardNumber(dwCardNumber)
            If axCZKEM11.SSR_SetUserInfo(iMachineNumber11, dwEnrollNumber1, sName, sPassword, iPrivilege, bEnabled) Then
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                axCZKEM11.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False

            End If

            ' Shows percent done after this row. With 4 rows and i = 1, (2 / 4) * 100 gives 50.
            ' Skipped rows do not update the bar.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = CInt((CDbl(i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)

            ' Each write is followed by a refresh and by enabling the device again, so the
            ' terminal is never left disabled between rows.
            axCZKEM11.RefreshData(iMachineNumber11)
            axCZKEM11.EnableDevice(iMachineNumber11, True)

        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub LinkSettings11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkSynchronizeTime11_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Repaints the form before the modal checks run.
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        FrmConnection.ShowDialog()
        ' The time is set only when the shared Checker flag is True after the FrmConnection dialog
        ' closes. Otherwise the method returns without a message.
        If Not Checker Then
            Exit Sub

        End If

        Cursor = Cursors.WaitCursor
        If axCZKEM11.SetDeviceTime(iMachineNumber11) Then 'uploading the Computer time into the device
            axCZKEM11.RefreshData(iMachineNumber11) 'the data in the device should be refreshed
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM11.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub axCZKEM12_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM12_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user id of -1 is treated as a failed verification; any other value is logged as the
        ' verified user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString())

        Else
            lbRTShow.Items.Add("Verified Failed... ")

        End If
    End Sub

End Class
