' Reads and writes the user records of terminal 12 through the zkemkeeper device object axCZKEM12,
' and shows real-time events. Download_Pers_Infos12 pulls every user from the device, adds company
' and staff details from the V_PERS view, and fills FrmPersInfos.lvPersInfos. Send_Pers_Infos12
' pushes the rows of FrmSendPersInfos' grid to the device, which the upload link opens after
' setting CheckDevice. Every device action first needs bIsConnected12 and must re-enable the
' device after disabling it.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.IO.Ports
Imports Microsoft.Win32
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.Common
Imports zkemkeeper
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form
    'Variables for Real_Time Monitoring
    Public Sub Download_Pers_Infos12()
        ' The connection flag for terminal 12 is shared state; without it every device call below
        ' would fail, so the method stops before touching the list or the cursor.
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim strCardNumber As String = ""
        Dim Cod_Soc As String = Nothing
        Dim Mat_Pers As String = Nothing
        Dim SexePers As String = Nothing
        Dim CinPers As String = Nothing
        Dim CodDepPers As String = Nothing
        Dim CodSrvPers As String = Nothing
        Dim codShift As String = Nothing
        Dim DayOff As String = Nothing
        Dim item As ListViewItem 'item pour ajouter à la ListView
        ' The list is cleared before the read, so a failed read leaves it empty rather than stale.
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        ' The terminal is disabled during the bulk read, and every exit path below turns it back
        ' on.
        axCZKEM12.EnableDevice(iMachineNumber12, False) 'disabled the device 
        ' ReadAllUserID loads all users into the SDK's memory, and SSR_GetAllUserInfo then walks
        ' that copy; on failure the error code is fetched and the device, list and cursor are
        ' restored before returning.
        If axCZKEM12.ReadAllUserID(iMachineNumber12) = False Then 'read all the user information to the memory
            Dim idwErrorCode As Integer
            axCZKEM12.GetLastError(idwErrorCode)
            axCZKEM12.EnableDevice(iMachineNumber12, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each call fills the ByRef variables with the next user and returns False once all users
        ' have been read.
        While axCZKEM12.SSR_GetAllUserInfo(iMachineNumber12, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) 'get all the users' information from the memory
            'get the card number from the memory
            If (axCZKEM12.GetStrCardNumber(strCardNumber)) Then   'get the card number from the memory
                'enrollnumber is one of the return values from GetAllUserInfo
                mycommand.Connection = sqlcon
                ' The shared mycommand and sqlcon are reused for every user, so old parameters
                ' must be cleared before new ones are added.
                mycommand.Parameters.Clear()
                ' In single-company mode the company is the text in column 7 of row 11 of
                ' ListDevicesConnection, the row for this terminal. In multi-company mode the
                ' company is read from V_PERS as an eighth column.
                If (My.Settings.multi_cmp_mode = False) Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(11).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                End If
                SQLread = mycommand.ExecuteReader
                ' The fields are reset for each user, so a device user with no V_PERS row shows
                ' empty cells, not the previous user's details.
                Mat_Pers = Nothing
                SexePers = Nothing
                CinPers = Nothing
                CodDepPers = Nothing
                CodSrvPers = Nothing
                codShift = Nothing
                DayOff = Nothing
                Cod_Soc = Nothing
                ' If several V_PERS rows match, the values of the last row are kept.
                While SQLread.Read
                    Mat_Pers = SQLread(0).ToString
                    SexePers = SQLread(1).ToString
                    CinPers = SQLread(2).ToString
                    CodDepPers = SQLread(3).ToString
                    CodSrvPers = SQLread(4).ToString
                    codShift = SQLread(5).ToString
                    DayOff = SQLread(6).ToString
                    If (My.Settings.multi_cmp_mode = True) Then
                        Cod_Soc = SQLread(7).ToString
                    End If
                End While
                ' The reader is closed before the next user's query, because the shared command is
                ' executed again on the same connection.
                SQLread.Close()
                mycommand.Parameters.Clear()
                ' The subitems are added in the order of the lvPersInfos columns, so that order
                ' must not change.
                item = New ListViewItem
                If (My.Settings.multi_cmp_mode = False) Then
                    item.Text = ListDevicesConnection.Items(11).SubItems(7).Text.ToString() 'La société dans laquelle se trouve la machine
                Else
                    item.Text = Cod_Soc
                End If
                item.SubItems.Add(Mat_Pers) 'le matricule de la personne
                item.SubItems.Add(sdwEnrollNumber.ToString) 'L'enroll_id
                item.SubItems.Add(sName) 'Nom et Prénom
                item.SubItems.Add(SexePers) 'Le sexe
                item.SubItems.Add(CinPers) 'Le numéro CIN. Numéro PASSPORT, Numéro carte d'identité etc.
                item.SubItems.Add(strCardNumber) 'Le numéro carte
                item.SubItems.Add(CodDepPers) 'Le Département
                item.SubItems.Add(CodSrvPers) 'Le service
                item.SubItems.Add(codShift) 'Le numéro du shift de la personne
                item.SubItems.Add(DayOff) 'Le numéro du DaysOff de la personne
                item.SubItems.Add(iPrivilege.ToString) 'Le privilège dans la machine : User par défaut ou superUser(Ayant tous les privilèges (administrateur) etc
                item.SubItems.Add(sPassword) 'Le Mot de passe
                ' The enabled flag is shown as "Oui" or "Non", the same values Send_Pers_Infos12
                ' reads back from its grid.
                If (bEnabled = True) Then
                    item.SubItems.Add("Oui") 'Si le user est activé ou désactivé
                Else
                    item.SubItems.Add("Non") 'Si le user est activé ou désactivé
                End If
                item.SubItems.Add("") 'Observations
                FrmPersInfos.lvPersInfos.Items.Add(item)
            End If
        End While
        Finally
        ' The Finally block restores the device, the list and the cursor even when the SQL or a
        ' device call throws, and it closes the reader only if it is still open.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM12.EnableDevice(iMachineNumber12, True)  're-enable the device
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The terminal is recorded in the shared CheckDevice as "12" before FrmSendPersInfos is opened
    ''' as a modal dialog.
    ''' </summary>
    Private Sub LinkUploadPersInfos12_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        CheckDevice = "12"
        FrmSendPersInfos.ShowDialog()
    End Sub
    ''' <summary>
    ''' Each grid row is sent as one device user, and the result of each send goes back into that
    ''' row.
    ''' </summary>
    Public Sub Send_Pers_Infos12()
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Dim iLastPerror As Integer
        Dim sdwEnrollNumber As Integer
        Dim sName As String
        Dim iPrivilege As Integer
        Dim Matricule As String
        Dim CardNumber As String
        Dim bEnabled As Boolean
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            'cette condition pour traiter le matricule et la carte non exportés avec des valeurs vides
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
            Else
                ' The cell text is converted implicitly to Integer, both here for the enroll id
                ' and below for the privilege.
                sdwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
                sName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
                CardNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
                iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
                ' The matricule is passed as the password argument of SSR_SetUserInfo.
                Matricule = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
                ' Only the exact text "Oui" enables the user; any other value disables it.
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                    bEnabled = True
                Else
                    bEnabled = False
                End If
                ' The device is disabled and re-enabled around each row, not around the whole
                ' loop.
                axCZKEM12.EnableDevice(iMachineNumber12, False)
                ' The card number is set just before SSR_SetUserInfo, so it is stored with this
                ' user.
                axCZKEM12.SetStrCardNumber(CardNumber)
                If (axCZKEM12.SSR_SetUserInfo(iMachineNumber12, sdwEnrollNumber, sName, Matricule, iPrivilege, bEnabled)) Then 'upload user information to the device
                    ' Cell 11 records whether the upload of this row succeeded.
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
                Else
                    axCZKEM12.GetLastError(iLastPerror)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
                End If
                ' The percentage counts rows by position, including skipped ones; for example,
                ' with 4 rows, i = 2 gives 3/4*100 = 75.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = (((i + 1) / CInt(FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count)) * 100)
                ' RefreshData makes the device apply the uploaded data.
                axCZKEM12.RefreshData(iMachineNumber12)
                axCZKEM12.EnableDevice(iMachineNumber12, True)
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub LinkSettings12_LinkClicked(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' The form is repainted first, so it is drawn cleanly before the connection dialog opens.
    ''' </summary>
    Private Sub LinkSynchronizeTime12_LinkClicked(sender As Object, e As EventArgs)
        Me.Refresh()
        Dim iLastPerror As Integer
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' FrmConnection sets the shared Checker flag; the time is only synchronized when that
        ' dialog leaves it True.
        FrmConnection.ShowDialog()
        If Checker = False Then : Return : End If
        Me.Cursor = Cursors.WaitCursor

        ' SetDeviceTime sets the terminal's clock to the PC's current time.
        If axCZKEM12.SetDeviceTime(iMachineNumber12) Then
            axCZKEM12.RefreshData(iMachineNumber12) 'the cache in the buffer
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM12.GetLastError(iLastPerror)
            MsgBox("L'opération a échoué,Code d'erreur = " & iLastPerror.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' This real-time event handler for terminal 13 only logs the event in lbRTShow.
    ''' </summary>
    Private Sub axCZKEM13_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM13_OnVerify(iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' A user id of -1 means the verification failed; any other value is the id of the user who
        ' was verified.
        If Not iUserID = -1 Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub
End Class
