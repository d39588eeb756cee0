' Handles the tenth time-attendance terminal for the MainMenu form through the zkemkeeper SDK
' object axCZKEM10. It downloads the terminal's users into FrmPersInfos, adding staff details from
' the V_PERS view, and uploads rows from FrmSendPersInfos to the terminal. It also sets the
' terminal clock from the PC and logs real-time finger and verify events. Every device action
' first checks bIsConnected10, and each one addresses the device by iMachineNumber10. The database
' lookup uses the shared mycommand, sqlcon and SQLread objects, so their parameters and reader are
' reset around each query.
Imports MyUsb.Classes.Global.Enums
Imports System.Data.OleDb
Imports System.IO.Ports
Imports zkemkeeper
Imports System
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports CloudToolkitN6
Imports System.String
Imports System.Security.Cryptography
Imports System.DateTime
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports AxMSTSCLib
Imports MSTSCLib
Imports System.Runtime.InteropServices.RegistrationServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.OracleClient
Imports StaffManager.ClassCon
Imports StaffManager.MainMenu

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


    Public Sub Download_Pers_Infos10()
        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dim dwEnrollNumber As String = ""
        Dim dwName As String = ""
        Dim dwPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim CardNum As String = ""
        Dim matricule_pers As String = Nothing
        Dim sexe As String = Nothing
        Dim cin As String = Nothing
        Dim cod_dep As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim dayoff As String = Nothing
        Dim societe As String = Nothing
        ' Clearing first and batching with BeginUpdate means a download replaces the list rather
        ' than appending to it, and the list repaints only once.
        FrmPersInfos.lvPersInfos.Items.Clear() 'on efface les données precedente avant de télecharger une nouvelle 
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor
        ' The terminal is disabled while its user table is read, and it is re-enabled on the
        ' failure path below and in the Finally block.
        axCZKEM10.EnableDevice(iMachineNumber10, False)
        ' ReadAllUserID loads the user table into the SDK buffer, and SSR_GetAllUserInfo then
        ' walks that buffer, so the order of these calls matters.
        If axCZKEM10.ReadAllUserID(iMachineNumber10) = False Then
            Dim idwErrorCode As Integer
            axCZKEM10.GetLastError(idwErrorCode)
            axCZKEM10.EnableDevice(iMachineNumber10, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        Try
        ' Each call fills the ByRef variables with the next user and returns False when none
        ' remain. Only users for whom GetStrCardNumber returns True get a row.
        While axCZKEM10.SSR_GetAllUserInfo(iMachineNumber10, dwEnrollNumber, dwName, dwPassword, iPrivilege, bEnabled)
            If axCZKEM10.GetStrCardNumber(CardNum) Then

                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()

                ' In single-company mode the company code is a filter taken from column 7 of the
                ' tenth row in ListDevicesConnection. In multi-company mode the query drops that
                ' filter and returns COD_SOC as an eighth column instead.
                If My.Settings.multi_cmp_mode = False Then

                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF " &
                                      "from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", dwEnrollNumber.ToString())
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC " &
                                     "from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", dwEnrollNumber.ToString())
                End If


                SQLread = mycommand.ExecuteReader()
                ' These fields are reset for each user so that a user with no V_PERS match gets
                ' blank columns instead of the previous user's data.
                societe = Nothing
                matricule_pers = Nothing
                sexe = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing
                ' If several V_PERS rows share the enroll id, each read overwrites the fields, so
                ' the last row returned wins.
                While SQLread.Read()
                    matricule_pers = SQLread.Item(0).ToString
                    sexe = SQLread.Item(1).ToString
                    cin = SQLread.Item(2).ToString
                    cod_dep = SQLread.Item(3).ToString
                    cod_srv = SQLread.Item(4).ToString
                    cod_shift = SQLread.Item(5).ToString
                    dayoff = SQLread.Item(6).ToString
                    ' Column 7 exists only in the multi-company query, and reading it in the other
                    ' mode would fail.
                    If My.Settings.multi_cmp_mode = True Then
                        societe = SQLread.Item(7).ToString
                    End If

                End While
                SQLread.Close()
                mycommand.Parameters.Clear()

                Dim Listitems As New ListViewItem
                ' The first column shows the company, which comes from the query in multi-company
                ' mode and from the device list otherwise.
                If My.Settings.multi_cmp_mode = True Then
                    Listitems.Text = societe
                Else
                    Listitems.Text = ListDevicesConnection.Items(9).SubItems(7).Text
                End If
                Listitems.SubItems.Add(matricule_pers)
                Listitems.SubItems.Add(dwEnrollNumber.ToString())
                Listitems.SubItems.Add(dwName)
                Listitems.SubItems.Add(sexe)
                Listitems.SubItems.Add(cin)
                Listitems.SubItems.Add(CardNum)
                Listitems.SubItems.Add(cod_dep)
                Listitems.SubItems.Add(cod_srv)
                Listitems.SubItems.Add(cod_shift)
                Listitems.SubItems.Add(dayoff)
                Listitems.SubItems.Add(iPrivilege.ToString())
                Listitems.SubItems.Add(dwPassword)
                ' The enabled flag is shown as "Oui" or "Non", and Send_Pers_Infos10 reads that
                ' same text back from its grid.
                If bEnabled = True Then
                    Listitems.SubItems.Add("Oui")
                Else
                    Listitems.SubItems.Add("Non")
                End If
                Listitems.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(Listitems)
            End If
        End While

        Finally
        ' The Finally block runs even if a query throws partway through the loop, so the reader is
        ' closed, the terminal is re-enabled and the cursor is restored.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM10.EnableDevice(iMachineNumber10, True)
        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub LinkUploadPersInfos10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' CheckDevice holds "10" while the modal upload dialog is open.
        CheckDevice = "10"
        FrmSendPersInfos.ShowDialog()
    End Sub


    ''' <summary>
    ''' Pushes each grid row of FrmSendPersInfos to the terminal. It reads the enroll number from
    ''' cell 3, name from 4, card from 6, privilege from 7, password from 9 and enabled text from
    ''' 10, and it writes True or False into cell 11 to show whether that row's upload worked.
    ''' </summary>
    Public Sub Send_Pers_Infos10()
        Dim dwEnrollNumber As Integer
        Dim dwName As String
        Dim dwPassword As String
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean
        Dim dwCardNumber As String
        Dim iRow As Integer

        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim iTot = 0
        For iRow = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' In VB, comparing a String to Nothing with = is True for an empty string, so rows
            ' with a blank enroll number or privilege are skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If
            ' The enroll number and privilege text are converted implicitly to Integer when
            ' assigned, so these cells must hold numeric text.
            dwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(3).Value.ToString
            dwName = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(4).Value.ToString
            dwCardNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(6).Value.ToString
            iPrivilege = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(7).Value.ToString
            dwPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(9).Value.ToString
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If
            axCZKEM10.EnableDevice(iMachineNumber10, False)
            ' The card number is staged with SetStrCardNumber before SSR_SetUserInfo, which writes
            ' it together with the rest of the user record.
            axCZKEM10.SetStrCardNumber(dwCardNumber)
            If axCZKEM10.SSR_SetUserInfo(iMachineNumber10, dwEnrollNumber, dwName, dwPassword, iPrivilege, bEnabled) Then
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(11).Value = True
            Else
                Dim idwErrorCode As Integer
                axCZKEM10.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(iRow).Cells(11).Value = False
            End If

            ' The percentage counts skipped rows too, and assigning it to the Integer Value rounds
            ' it. For example, with 4 rows the second row gives (2/4)*100 = 50.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = ((iRow + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100
            ' RefreshData makes the terminal apply the new record, and EnableDevice then unlocks
            ' it again after each row.
            axCZKEM10.RefreshData(iMachineNumber10)
            axCZKEM10.EnableDevice(iMachineNumber10, True)
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LinkSynchronizeTime10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Refresh()
        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        ' The operation continues only if FrmConnection leaves Checker set to True.
        FrmConnection.ShowDialog()
        If Checker = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim idwErrorCode As Integer

        ' SetDeviceTime copies the PC's current clock to the terminal, and RefreshData then makes
        ' the terminal apply the change.
        If axCZKEM10.SetDeviceTime(iMachineNumber10) = True Then
            axCZKEM10.RefreshData(iMachineNumber10)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM10.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString(), MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub axCZKEM11_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub


    Private Sub axCZKEM11_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' An iUserID of -1 marks a failed verification, and any other value is the matched user's
        ' ID.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " & iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

End Class
