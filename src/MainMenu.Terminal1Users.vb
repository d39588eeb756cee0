' Moves user records between a connected attendance terminal, driven through the zkemkeeper object
' axCZKEM1, and the application's forms and database. Download_Pers_Infos reads every user stored
' on the device, looks up each one's personnel data in V_PERS by enroll ID, and fills
' FrmPersInfos.lvPersInfos. Send_Pers_Infos walks the grid on FrmSendPersInfos, writes each row to
' the device and records the result in that row. The download, upload and time-sync routines first
' require bIsConnected, and the download and upload disable the device while they work. They share
' iMachineNumber and, for the download, the command and reader held on ClassCon; the two real-time
' handlers only log events to lbRTShow.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.IO.StringReader
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Windows.Forms.Application
Imports zkemkeeper


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Public Sub Download_Pers_Infos()
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", vbExclamation, My.Application.Info.Title)
            Exit Sub
        End If


        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""

        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim sCardnumber As String = ""
        Dim mat_pers2 As String = Nothing
        Dim sexe2 As String = Nothing
        Dim cin2 As String = Nothing
        Dim cod_dep2 As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim DAYOFF2 As String = Nothing
        Dim cod_soc2 As String = Nothing

        ' BeginUpdate suspends redrawing until EndUpdate, which both the early-failure branch and
        ' the Finally block call, so every exit path must keep that pairing.
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()


        Me.Cursor = Cursors.WaitCursor
        ' The terminal stays disabled while its user table is read, and it is re-enabled on both
        ' the failure branch and in Finally.
        axCZKEM1.EnableDevice(iMachineNumber, False)
        ' ReadAllUserID loads the user list into the SDK so that SSR_GetAllUserInfo can iterate
        ' it; on failure the error code is read before the device is re-enabled.
        If axCZKEM1.ReadAllUserID(iMachineNumber) = False Then
            Dim idwErrorCode As Integer
            axCZKEM1.GetLastError(idwErrorCode)
            axCZKEM1.EnableDevice(iMachineNumber, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each call returns the next user through its ByRef arguments and returns False once the
        ' list is exhausted; any user whose card number GetStrCardNumber cannot read is left out
        ' of the list.
        Do While axCZKEM1.SSR_GetAllUserInfo(iMachineNumber, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled)
            If axCZKEM1.GetStrCardNumber(sCardnumber) = True Then

                Dim lvPersInfos As ListViewItem


                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()

                    ' In single-company mode the company code is taken from subitem 7 of the first
                    ' row of ListDevicesConnection and used as a filter; in multi-company mode it
                    ' is read back as the eighth result column instead.
                    If My.Settings.multi_cmp_mode = False Then
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("COD_SOC", ListDevicesConnection.Items(0).SubItems(7).Text)
                        .Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString)
                    Else
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("enroll_id", sdwEnrollNumber.ToString)
                    End If


                End With
                ' SQLread is a shared field, so it must be closed before the command is reused for
                ' the next user.
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                ' Resetting these values gives a user with no matching V_PERS row empty cells
                ' instead of the previous user's data.
                cod_soc2 = Nothing
                mat_pers2 = Nothing
                sexe2 = Nothing
                cin2 = Nothing
                cod_dep2 = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                DAYOFF2 = Nothing


                ' If several rows match an enroll ID, the values from the last row read are the
                ' ones kept.
                Do While ClassCon.SQLread.Read
                    mat_pers2 = ClassCon.SQLread.Item(0).ToString
                    sexe2 = ClassCon.SQLread.Item(1).ToString
                    cin2 = ClassCon.SQLread.Item(2).ToString
                    cod_dep2 = ClassCon.SQLread.Item(3).ToString
                    cod_srv = ClassCon.SQLread.Item(4).ToString
                    cod_shift = ClassCon.SQLread.Item(5).ToString
                    DAYOFF2 = ClassCon.SQLread.Item(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        cod_soc2 = ClassCon.SQLread.Item(7).ToString
                    End If


                Loop
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()


                ' The subitem order fixes the list's column layout: company, mat_pers, enroll ID,
                ' name, sex, cin, card, department, service, shift, day off, privilege, password,
                ' enabled as "Oui"/"Non", then a blank cell.
                lvPersInfos = New ListViewItem
                If My.Settings.multi_cmp_mode = False Then
                    lvPersInfos.Text = ListDevicesConnection.Items(0).SubItems(7).Text
                Else
                    lvPersInfos.Text = cod_soc2
                End If

                lvPersInfos.SubItems.Add(mat_pers2)
                lvPersInfos.SubItems.Add(sdwEnrollNumber.ToString)
                lvPersInfos.SubItems.Add(sName)
                lvPersInfos.SubItems.Add(sexe2)
                lvPersInfos.SubItems.Add(cin2)
                lvPersInfos.SubItems.Add(sCardnumber)
                lvPersInfos.SubItems.Add(cod_dep2)
                lvPersInfos.SubItems.Add(cod_srv)
                lvPersInfos.SubItems.Add(cod_shift)
                lvPersInfos.SubItems.Add(DAYOFF2)
                lvPersInfos.SubItems.Add(iPrivilege.ToString)
                lvPersInfos.SubItems.Add(sPassword)
                If bEnabled = True Then
                    lvPersInfos.SubItems.Add("Oui")

                Else : lvPersInfos.SubItems.Add("Non")
                End If
                lvPersInfos.SubItems.Add("")


                FrmPersInfos.lvPersInfos.Items.Add(lvPersInfos)

            End If

        Loop

        Finally
        ' Finally closes a reader left open by an exception, re-enables the device, ends the list
        ' update and restores the cursor, whether the loop finished or threw.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM1.EnableDevice(iMachineNumber, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", vbExclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' CheckDevice is set to "1" before the dialog opens modally, so the value is already in
        ' place while the dialog runs.
        CheckDevice = "1"
        FrmSendPersInfos.ShowDialog()

    End Sub

    Public Sub Send_Pers_Infos()
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", vbExclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Dim idwErrorCode As Integer
        Dim bEnabled As Boolean
        Dim sName As String
        Dim iPrivilege As Integer
        Dim sPassword As String
        Dim idwEnrollNumber As Integer
        Dim sCardnumber As String


        Me.Cursor = Cursors.WaitCursor

        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1

            ' In Visual Basic a String compared with Nothing equals the empty string, so rows
            ' whose enroll ID (cell 3) or privilege (cell 7) is blank are skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If

            ' Cell text is converted implicitly to Integer here and for the privilege value, so
            ' non-numeric text throws; the name comes from cell 4, the card from cell 6 and the
            ' password from cell 9, and only the text "Oui" in cell 10 enables the user.
            idwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
            sCardnumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString

            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If

            ' The device is disabled and re-enabled around each row rather than once around the
            ' whole loop.
            axCZKEM1.EnableDevice(iMachineNumber, False)

            ' SetStrCardNumber stages the card number that the following SSR_SetUserInfo call
            ' stores with the user.
            axCZKEM1.SetStrCardNumber(sCardnumber)
            If axCZKEM1.SSR_SetUserInfo(iMachineNumber, idwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) = True Then

                ' Cell 11 holds the per-row outcome: True when the write succeeded, False
                ' otherwise.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True


            Else


                axCZKEM1.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False


            End If
            ' Progress is the share of rows handled so far; with 4 rows, after i = 1 the value is
            ' 2 / 4 * 100 = 50.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = (i + 1) / CDbl(FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100
            axCZKEM1.RefreshData(iMachineNumber)
            axCZKEM1.EnableDevice(iMachineNumber, True)
        Next

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Time sync runs only when the device is connected and the connection dialog leaves Checker
    ''' True.
    ''' </summary>
    Private Sub LinkSynchronizeTime_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer

        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", vbExclamation, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' SetDeviceTime sets the terminal's clock to the PC's current time, and RefreshData
        ' follows only on success.
        If axCZKEM1.SetDeviceTime(iMachineNumber) = True Then
            axCZKEM1.RefreshData(iMachineNumber)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", vbInformation, My.Application.Info.Title)
        Else
            axCZKEM1.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, vbExclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AxCZKEM2_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    ''' <summary>
    ''' An iUserID of -1 is treated as a failed verification; any other value is logged as the
    ''' verified user.
    ''' </summary>
    Private Sub AxCZKEM2_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

End Class
