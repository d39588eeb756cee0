' Reads user records from terminal 17, enriches each with employee data looked up in the V_PERS
' view, and lists them in FrmPersInfos. It also writes users edited in FrmSendPersInfos back to
' the terminal and sets the terminal clock. Separate handlers log real-time finger and verify
' events from terminal 18. Each terminal-17 operation first checks bIsConnected17 and addresses
' the device through iMachineNumber17. The download shares ClassCon's single command and reader,
' so each reader is closed before the next query runs.
Imports System.Math
Imports System.Data.OleDb
Imports System.IO.File
Imports System.Data.OracleClient
Imports System.Windows
Imports System.util
Imports System.Windows.Forms.ListViewItem
Imports System.Drawing.Color
Imports System.Data.Common
Imports System.DateTime
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports StaffManager.ReportingDocument
Imports System.Security.Cryptography
Imports System.payment
Imports Microsoft.ReportingServices
Imports Microsoft.SqlServer
Imports Microsoft.Security
Imports Microsoft.AspNet
Imports System.AddIn
Imports System.Reflection.Emit
Imports System.Reflection.Assembly
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Permissions
Imports System.Configuration.Install
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills lvPersInfos with one row per terminal user that has a card number. Each row combines
    ''' values from the device with values from the database. The terminal is disabled during the
    ''' read and re-enabled on every exit path.
    ''' </summary>
    Public Sub Download_Pers_Infos17()
        If bIsConnected17 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Dim idwEnrollNumber As String = ""
        Dim sTmpData As String = ""
        Dim idwPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim sName As String = ""
        Dim dep As String = Nothing
        Dim grp As String = Nothing
        Dim shift As String = Nothing
        Dim sx As String = Nothing
        Dim pers As String = Nothing
        Dim cin As String = Nothing
        Dim soc As String = Nothing
        Dim dayOff As String = Nothing

        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()


        Me.Cursor = Cursors.WaitCursor
        ' Disabling the terminal keeps it from changing during the bulk read; the failure branch
        ' below and the Finally block both re-enable it.
        axCZKEM17.EnableDevice(iMachineNumber17, False)
        ' ReadAllUserID loads the user table, and SSR_GetAllUserInfo then walks it. On failure,
        ' EndUpdate is called before returning so the list view is not left suspended.
        If axCZKEM17.ReadAllUserID(iMachineNumber17) = False Then
            Dim idwErrorCode As Integer
            axCZKEM17.GetLastError(idwErrorCode)
            axCZKEM17.EnableDevice(iMachineNumber17, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Try
        ' Each successful call overwrites the ByRef variables with the next user, and the loop
        ' ends when the call returns False.
        While axCZKEM17.SSR_GetAllUserInfo(iMachineNumber17, idwEnrollNumber, sName, idwPassword, iPrivilege, bEnabled)

            Dim itmX As ListViewItem

            ' Only users whose card number can be read (into sTmpData) get a list row; all others
            ' are skipped silently.
            If axCZKEM17.GetStrCardNumber(sTmpData) = True Then
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.Parameters.Clear()

                ' Parameters are positional "?" markers, so COD_SOC must be added before
                ' ENROLL_ID. In single-company mode the company code comes from row index 16,
                ' subitem 7, of ListDevicesConnection. In multi-company mode the query returns
                ' COD_SOC as an eighth column.
                If My.Settings.multi_cmp_mode = False Then
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("@COD_SOC", Me.ListDevicesConnection.Items(16).SubItems(7).Text)
                Else
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                End If
                ClassCon.mycommand.Parameters.AddWithValue("@ENROLL_ID", idwEnrollNumber.ToString)

                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                ' Resetting prevents a user with no matching V_PERS row from inheriting the
                ' previous user's values. If several rows match, the last one read wins.
                soc = Nothing
                pers = Nothing
                sx = Nothing
                cin = Nothing
                dep = Nothing
                grp = Nothing
                shift = Nothing
                dayOff = Nothing
                While ClassCon.SQLread.Read()
                    pers = ClassCon.SQLread.Item(0).ToString
                    sx = ClassCon.SQLread.Item(1).ToString
                    cin = ClassCon.SQLread.Item(2).ToString
                    dep = ClassCon.SQLread.Item(3).ToString
                    grp = ClassCon.SQLread.Item(4).ToString
                    shift = ClassCon.SQLread.Item(5).ToString
                    dayOff = ClassCon.SQLread.Item(6).ToString
                    If My.Settings.multi_cmp_mode Then
                        soc = ClassCon.SQLread.Item(7).ToString
                    End If
                End While

                ' The shared reader must be closed before the next ExecuteReader on the same
                ' command and connection.
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()
                ' A row holds 15 cells: company, then the V_PERS values and device values in the
                ' order below, then an empty trailing cell.
                itmX = New ListViewItem

                If My.Settings.multi_cmp_mode = False Then
                    itmX.Text = ListDevicesConnection.Items(16).SubItems(7).Text
                Else
                    itmX.Text = soc
                End If
                itmX.SubItems.Add(pers)
                itmX.SubItems.Add(idwEnrollNumber.ToString)
                itmX.SubItems.Add(sName)
                itmX.SubItems.Add(sx)
                itmX.SubItems.Add(cin)
                itmX.SubItems.Add(sTmpData)
                itmX.SubItems.Add(dep)
                itmX.SubItems.Add(grp)
                itmX.SubItems.Add(shift)
                itmX.SubItems.Add(dayOff)
                itmX.SubItems.Add(iPrivilege.ToString)
                itmX.SubItems.Add(idwPassword)

                ' "Oui"/"Non" is the same text Send_Pers_Infos17 compares against when reading the
                ' enabled flag back from its grid.
                If bEnabled = True Then
                    itmX.SubItems.Add("Oui")
                Else
                    itmX.SubItems.Add("Non")
                End If

                itmX.SubItems.Add("")
                FrmPersInfos.lvPersInfos.Items.Add(itmX)

            End If

        End While

        Finally
        ' This runs even if a database call throws, so the reader, terminal and cursor are always
        ' restored.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM17.EnableDevice(iMachineNumber17, True)

        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to open the send dialog unless terminal 17 is connected, and stores "17" in
    ''' CheckDevice before showing FrmSendPersInfos modally.
    ''' </summary>
    Private Sub LinkUploadPersInfos17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bIsConnected17 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        CheckDevice = "17"
        FrmSendPersInfos.ShowDialog()

    End Sub

    ''' <summary>
    ''' Pushes each row of V_PERSDEPDataGridView to terminal 17 as a card number plus user record,
    ''' and writes the per-row outcome into cell 11.
    ''' </summary>
    Public Sub Send_Pers_Infos17()
        If bIsConnected17 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        For i As Integer = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1

            ' Comparing a string to Nothing in VB also matches an empty string, so rows with a
            ' blank cell 3 or cell 7 are skipped. Those two cells are implicitly converted to
            ' Integer; for example, "12" becomes 12.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then

                Continue For
            End If
            'Data tmp
            Dim sEnrollNumber As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
            Dim sName As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
            Dim sCardnumber As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
            Dim sPrivilege As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
            Dim sPassword As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            Dim sEnabled As Boolean

            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                sEnabled = True
            Else
                sEnabled = False
            End If

            axCZKEM17.EnableDevice(iMachineNumber17, False)
            ' The card number is set immediately before SSR_SetUserInfo for the same user.
            axCZKEM17.SetStrCardNumber(sCardnumber)
            Dim Ok = axCZKEM17.SSR_SetUserInfo(iMachineNumber17, sEnrollNumber, sName, sPassword, sPrivilege, sEnabled)

            ' Cell 11 becomes True or False per row. The error code fetched on failure is not
            ' shown or stored.
            If Ok Then
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                Dim idwErrorCode As Integer
                axCZKEM17.GetLastError(idwErrorCode)

                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
            End If

            ' The percentage counts processed rows: with 10 rows, i = 4 gives (5 / 10) * 100 = 50.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = CInt(((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)
            ' The terminal is disabled and re-enabled around each row, rather than once around the
            ' whole loop.
            axCZKEM17.RefreshData(iMachineNumber17)
            axCZKEM17.EnableDevice(iMachineNumber17, True)

        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LinkSettings17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets terminal 17's clock from the PC, but only if FrmConnection leaves Checker True after
    ''' closing.
    ''' </summary>
    Private Sub LinkSynchronizeTime17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Refresh()

        If bIsConnected17 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        FrmConnection.ShowDialog()

        If Checker = False Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' RefreshData is called only after a successful time set.
        If axCZKEM17.SetDeviceTime(iMachineNumber17) = True Then

            axCZKEM17.RefreshData(iMachineNumber17)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Dim idwErrorCode As Integer
            axCZKEM17.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Logs terminal 18's finger-placed event in lbRTShow.
    ''' </summary>
    Private Sub axCZKEM18_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM18_OnVerify(ByVal iUserID As Integer)

        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")


        ' A user ID of -1 means verification failed; any other value is the verified user.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub


End Class
