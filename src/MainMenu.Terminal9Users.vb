' Moves user records between attendance device 9 and the application through the zkemkeeper
' control axCZKEM9, and syncs its clock. Download_Pers_Infos9 reads every user from the device
' buffer, looks up each enroll number in V_PERS over the shared sqlcon connection, and fills
' FrmPersInfos.lvPersInfos. The upload path is in two steps: the link handler sets CheckDevice and
' opens FrmSendPersInfos, and Send_Pers_Infos9 pushes that dialog's grid rows back to the device.
' Every device action first checks bIsConnected9 and, for batch work, disables the device during
' the transfer.
Imports System.Data.OleDb
Imports zkemkeeper
Imports CloudToolkitN6
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " "


#Region " 9"

    Public Sub Download_Pers_Infos9() 'download all the users' information(are not including fingerprint templates) from the device(s).
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dim sDwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer ' the user privilege of the user 
        Dim bEnabled As Boolean ' the enabled sign of the user 
        Dim sCardNumbers As String = "" ' the all card number(s) that the user enrolled
        Dim imat_pers As String = Nothing
        Dim icod_dep As String = Nothing
        Dim icod_srv As String = Nothing
        Dim icin As String = Nothing
        Dim isexe As String = Nothing
        Dim icod_shift As String = Nothing
        Dim idayoff As String = Nothing
        Dim icod_soc As String = Nothing

        FrmPersInfos.lvPersInfos.Items.Clear()

        FrmPersInfos.lvPersInfos.BeginUpdate()

        Cursor = Cursors.WaitCursor
        axCZKEM9.EnableDevice(iMachineNumber9, False) 'disable the device 
        ' Failure here happens before the Try, so the Finally does not run; this branch must
        ' re-enable the device, end the list update and reset the cursor itself.
        If axCZKEM9.ReadAllUserID(iMachineNumber9) = False Then '(machinenumber as integer) as boolean :read all the user information from the memory into the program, after executing this function, any other related functions indicates reading data from the buffer, not the actual memory. The function returns False if failed,returns true if successful
            Dim idwErrorCode As Integer
            axCZKEM9.GetLastError(idwErrorCode)
            axCZKEM9.EnableDevice(iMachineNumber9, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each successful call advances through the buffer filled by ReadAllUserID and overwrites
        ' the ByRef variables with the next user; the loop ends when the buffer is exhausted.
        While axCZKEM9.SSR_GetAllUserInfo(iMachineNumber9, sDwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) = True 'get all the users' information from the memory
            ' A user is listed only when the card-number read succeeds; if it fails, that user is
            ' skipped entirely.
            If axCZKEM9.GetStrCardNumber(sCardNumbers) = True Then

                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()

                ' In single-company mode the company code is taken from the ninth row, eighth
                ' column of ListDevicesConnection and used as an extra filter; in multi-company
                ' mode only the enroll number filters and COD_SOC is read back as column 7.
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(8).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", sDwEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", sDwEnrollNumber.ToString)
                End If

                SQLread = mycommand.ExecuteReader() '".Execute method" or ".ExecuteReader method" return a Data Reader that contains the results
                mycommand.Parameters.Clear()
                ' Resetting the fields keeps a user with no database match from inheriting the
                ' previous user's values.
                icod_soc = Nothing
                imat_pers = Nothing
                icod_srv = Nothing
                icin = Nothing
                isexe = Nothing
                icod_dep = Nothing
                icod_shift = Nothing
                idayoff = Nothing

                ' If several rows match, the last one wins; if none match, the item is still added
                ' with empty database columns.
                While SQLread.Read
                    imat_pers = SQLread(0).ToString
                    isexe = SQLread(1).ToString
                    icin = SQLread(2).ToString
                    icod_dep = SQLread(3).ToString
                    icod_srv = SQLread(4).ToString
                    icod_shift = SQLread(5).ToString
                    idayoff = SQLread(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        icod_soc = SQLread(7).ToString
                    End If
                End While


                SQLread.Close()
                Dim LstVueItem As New ListViewItem

                ' The first column shows the company code, from the device list in single-company
                ' mode or from the query in multi-company mode.
                If My.Settings.multi_cmp_mode = False Then
                    LstVueItem.Text = ListDevicesConnection.Items(8).SubItems(7).Text
                Else
                    LstVueItem.Text = icod_soc
                End If

                LstVueItem.SubItems.Add(imat_pers)
                LstVueItem.SubItems.Add(sDwEnrollNumber.ToString)
                LstVueItem.SubItems.Add(sName)
                LstVueItem.SubItems.Add(isexe)
                LstVueItem.SubItems.Add(icin)
                LstVueItem.SubItems.Add(sCardNumbers)
                LstVueItem.SubItems.Add(icod_dep)
                LstVueItem.SubItems.Add(icod_srv)
                LstVueItem.SubItems.Add(icod_shift)
                LstVueItem.SubItems.Add(idayoff)
                ' The privilege, password and enabled flag come from the device, not from the
                ' database.
                LstVueItem.SubItems.Add(iPrivilege.ToString)
                LstVueItem.SubItems.Add(sPassword)


                If bEnabled = True Then
                    LstVueItem.SubItems.Add("Oui")
                Else
                    LstVueItem.SubItems.Add("Non")
                End If
                LstVueItem.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(LstVueItem)

            End If
        End While


        Finally
        ' SQLread is a shared field, so an exception thrown between ExecuteReader and Close would
        ' leave it open for the next query; it is closed here before the device is re-enabled.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM9.EnableDevice(iMachineNumber9, True)

        FrmPersInfos.lvPersInfos.EndUpdate()

        Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos9_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' CheckDevice is shared state set to "9" before the dialog opens.
        CheckDevice = "9"
        FrmSendPersInfos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the rows of FrmSendPersInfos.V_PERSDEPDataGridView, so that dialog must already be
    ''' loaded with data.
    ''' </summary>
    Public Sub Send_Pers_Infos9()
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Dim sDwEnrollNumber As Integer
        Dim sName As String
        Dim sPassword As String
        Dim sCardnumber As String
        Dim uid As Integer
        Dim idayoff As Integer
        Dim icod_shift As Integer
        Dim bEnabled As Boolean 'the enabled sign of the user

        Cursor = Cursors.WaitCursor

        Dim i As Integer = 0
        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1 ' all line in data grid view enrolled
            ' With String comparison, = Nothing matches an empty string, so rows whose enroll cell
            ' (3) or cell 7 is empty are skipped and get no result mark.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If

            ' The cell text is converted implicitly to Integer, so the enroll number cell must
            ' hold a numeric value.
            sDwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString()
            sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString()
            sCardnumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString()
            uid = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString()
            sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            ' Only the exact text "Oui" enables the user, matching the value the download writes;
            ' any other text disables it.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If

            ' The device is disabled and re-enabled around each row, so it is active again between
            ' uploads.
            axCZKEM9.EnableDevice(iMachineNumber9, False) 'disable the device 
            ' The card number is staged first so that the following SSR_SetUserInfo call stores it
            ' with this user.
            axCZKEM9.SetStrCardNumber(sCardnumber)
            If axCZKEM9.SSR_SetUserInfo(iMachineNumber9, sDwEnrollNumber, sName, sPassword, uid, bEnabled) Then 'upload user information to the device
                ' Cell 11 records the per-row outcome, True on success and False on failure.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                Dim idwErrorCode As Integer
                axCZKEM9.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
            End If
            ' The percentage is converted to the bar's integer Value; for 3 rows, the first row
            ' gives 1/3*100 = 33.3, stored as 33, and the last gives 100.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = (i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count * 100
            ' RefreshData makes the device apply the newly written user data.
            axCZKEM9.RefreshData(iMachineNumber9)
            axCZKEM9.EnableDevice(iMachineNumber9, True)
        Next i
        Cursor = Cursors.Default

    End Sub

    Private Sub LinkSynchronizeTime9_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()

        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' FrmConnection must set the shared Checker flag to True for the synchronisation to
        ' proceed; otherwise the method returns without touching the device.
        FrmConnection.ShowDialog()
        If Checker = False Then
            Return
        End If

        Dim dwErrorCode As Integer

        Cursor = Cursors.WaitCursor

        ' SetDeviceTime writes the PC's current time to the device.
        If axCZKEM9.SetDeviceTime(iMachineNumber9) = True Then
            axCZKEM9.RefreshData(iMachineNumber9) 'the data in the device should be refreshed
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)

        Else
            axCZKEM9.GetLastError(dwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + dwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Logs each finger-press event from the device to lbRTShow.
    ''' </summary>
    Private Sub axCZKEM10_OnFinger() 'Press your finger on the sensor of the device, this event will be triggered 
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    ''' <summary>
    ''' The handler reports the outcome in lbRTShow, showing the user ID on success.
    ''' </summary>
    Private Sub axCZKEM10_OnVerify(ByVal iUserID As Integer) 'Verify success, the return value is UserEnrollNumber, or return value is -1 
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        If iUserID = -1 Then 'Verified failed
            lbRTShow.Items.Add("Verified Failed... ")
        Else 'verify success
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString)
        End If
    End Sub

#End Region

#End Region
End Class
