Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Connexion des machines"

    ''' <summary>
    ''' Connects or disconnects the terminal of row iRow of ListDevicesConnection (slot iRow + 1),
    ''' whose address is sub-item 4 and port sub-item 5, through that slot's SDK object. On connect
    ''' it sets the slot's state and machine number, the row's state text ("Connectée") and icon,
    ''' and joins the slot's real-time event handlers; on disconnect it undoes all of it. When the
    ''' "Ping contrainte" setting is on (str_ctr_ping empty), the address must answer a ping first,
    ''' as in FrmTransferFingerPrint. Messages are shown only when GetMessageBox is True, so the
    ''' automatic connections made at start-up stay silent.
    ''' </summary>
    Private Sub Connect_Device(ByVal iRow As Integer, ByVal axCZKEM As zkemkeeper.CZKEM, ByRef bConnected As Object, ByRef iMachine As Integer, _
                               ByVal hAttTransactionEx As CZKEM.OnAttTransactionExEventHandler, ByVal hVerify As CZKEM.OnVerifyEventHandler, _
                               ByVal hFinger As CZKEM.OnFingerEventHandler, ByVal hFingerFeature As CZKEM.OnFingerFeatureEventHandler, _
                               ByVal hDeleteTemplate As CZKEM.OnDeleteTemplateEventHandler, ByVal hNewUser As CZKEM.OnNewUserEventHandler, _
                               ByVal hHIDNum As CZKEM.OnHIDNumEventHandler, ByVal hEnrollFingerEx As CZKEM.OnEnrollFingerExEventHandler, _
                               ByVal hAlarm As CZKEM.OnAlarmEventHandler, ByVal hDoor As CZKEM.OnDoorEventHandler, _
                               ByVal hEmptyCard As CZKEM.OnEmptyCardEventHandler, ByVal hWriteCard As CZKEM.OnWriteCardEventHandler)
        If ListDevicesConnection.Items.Count <= iRow Then Exit Sub
        Dim Row As ListViewItem = ListDevicesConnection.Items(iRow)

        ' The handlers are detached in both directions, so a reconnection never joins them twice.
        RemoveHandler axCZKEM.OnAttTransactionEx, hAttTransactionEx
        RemoveHandler axCZKEM.OnVerify, hVerify
        RemoveHandler axCZKEM.OnFinger, hFinger
        RemoveHandler axCZKEM.OnFingerFeature, hFingerFeature
        RemoveHandler axCZKEM.OnDeleteTemplate, hDeleteTemplate
        RemoveHandler axCZKEM.OnNewUser, hNewUser
        RemoveHandler axCZKEM.OnHIDNum, hHIDNum
        RemoveHandler axCZKEM.OnEnrollFingerEx, hEnrollFingerEx
        RemoveHandler axCZKEM.OnAlarm, hAlarm
        RemoveHandler axCZKEM.OnDoor, hDoor
        RemoveHandler axCZKEM.OnEmptyCard, hEmptyCard
        RemoveHandler axCZKEM.OnWriteCard, hWriteCard

        If bConnected = True Then
            Me.Cursor = Cursors.WaitCursor
            axCZKEM.Disconnect()
            bConnected = False
            Row.SubItems(1).Text = "Déconnectée"
            Row.ImageIndex = cinticonno
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim sIP As String = Row.SubItems(4).Text.Trim
        Dim sPort As String = Row.SubItems(5).Text.Trim
        If sIP = "" Or sPort = "" Or Not IsNumeric(sPort) Then
            If GetMessageBox = True Then MsgBox("Adresse IP et le port ne peut pas être nulle", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' Only an explicit False reply stops here; a ping that throws lets the attempt go ahead.
        If My.Settings.str_ctr_ping <> "str_ctr_ping" Then
            Try
                If Not My.Computer.Network.Ping(sIP) Then
                    If GetMessageBox = True Then MsgBox("S'il vous plaît vérifier la connexion réseau ou allumer la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        End If

        Me.Cursor = Cursors.WaitCursor
        bConnected = axCZKEM.Connect_Net(sIP, CInt(sPort))
        If bConnected = True Then
            Row.SubItems(1).Text = "Connectée"
            Row.ImageIndex = cinticonyes
            ' Over TCP/IP the machine number is ignored; 1 as in FrmTransferFingerPrint.
            iMachine = 1
            ' 65535 registers every real-time event.
            If axCZKEM.RegEvent(iMachine, 65535) Then
                AddHandler axCZKEM.OnAttTransactionEx, hAttTransactionEx
                AddHandler axCZKEM.OnVerify, hVerify
                AddHandler axCZKEM.OnFinger, hFinger
                AddHandler axCZKEM.OnFingerFeature, hFingerFeature
                AddHandler axCZKEM.OnDeleteTemplate, hDeleteTemplate
                AddHandler axCZKEM.OnNewUser, hNewUser
                AddHandler axCZKEM.OnHIDNum, hHIDNum
                AddHandler axCZKEM.OnEnrollFingerEx, hEnrollFingerEx
                AddHandler axCZKEM.OnAlarm, hAlarm
                AddHandler axCZKEM.OnDoor, hDoor
                AddHandler axCZKEM.OnEmptyCard, hEmptyCard
                AddHandler axCZKEM.OnWriteCard, hWriteCard
            End If
            Me.Cursor = Cursors.Default
        Else
            Me.Cursor = Cursors.Default
            Dim idwErrorCode As Integer
            axCZKEM.GetLastError(idwErrorCode)
            If GetMessageBox = True Then MsgBox("Pas de connexion avec la machine,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub

    Private Sub SplitBtnConnect_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(0, axCZKEM1, bIsConnected, iMachineNumber, AddressOf axCZKEM1_OnAttTransactionEx, AddressOf axCZKEM1_OnVerify, AddressOf axCZKEM1_OnFinger, _
                       AddressOf axCZKEM1_OnFingerFeature, AddressOf axCZKEM1_OnDeleteTemplate, AddressOf axCZKEM1_OnNewUser, AddressOf axCZKEM1_OnHIDNum, AddressOf axCZKEM1_OnEnrollFingerEx, _
                       AddressOf axCZKEM1_OnAlarm, AddressOf axCZKEM1_OnDoor, AddressOf axCZKEM1_OnEmptyCard, AddressOf axCZKEM1_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(1, axCZKEM2, bIsConnected2, iMachineNumber2, AddressOf axCZKEM2_OnAttTransactionEx, AddressOf axCZKEM2_OnVerify, AddressOf axCZKEM2_OnFinger, _
                       AddressOf axCZKEM2_OnFingerFeature, AddressOf axCZKEM2_OnDeleteTemplate, AddressOf axCZKEM2_OnNewUser, AddressOf axCZKEM2_OnHIDNum, AddressOf axCZKEM2_OnEnrollFingerEx, _
                       AddressOf axCZKEM2_OnAlarm, AddressOf axCZKEM2_OnDoor, AddressOf axCZKEM2_OnEmptyCard, AddressOf axCZKEM2_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect3_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(2, axCZKEM3, bIsConnected3, iMachineNumber3, AddressOf axCZKEM3_OnAttTransactionEx, AddressOf axCZKEM3_OnVerify, AddressOf axCZKEM3_OnFinger, _
                       AddressOf axCZKEM3_OnFingerFeature, AddressOf axCZKEM3_OnDeleteTemplate, AddressOf axCZKEM3_OnNewUser, AddressOf axCZKEM3_OnHIDNum, AddressOf axCZKEM3_OnEnrollFingerEx, _
                       AddressOf axCZKEM3_OnAlarm, AddressOf axCZKEM3_OnDoor, AddressOf axCZKEM3_OnEmptyCard, AddressOf axCZKEM3_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect4_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(3, axCZKEM4, bIsConnected4, iMachineNumber4, AddressOf axCZKEM4_OnAttTransactionEx, AddressOf axCZKEM4_OnVerify, AddressOf axCZKEM4_OnFinger, _
                       AddressOf axCZKEM4_OnFingerFeature, AddressOf axCZKEM4_OnDeleteTemplate, AddressOf axCZKEM4_OnNewUser, AddressOf axCZKEM4_OnHIDNum, AddressOf axCZKEM4_OnEnrollFingerEx, _
                       AddressOf axCZKEM4_OnAlarm, AddressOf axCZKEM4_OnDoor, AddressOf axCZKEM4_OnEmptyCard, AddressOf axCZKEM4_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect5_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(4, axCZKEM5, bIsConnected5, iMachineNumber5, AddressOf axCZKEM5_OnAttTransactionEx, AddressOf axCZKEM5_OnVerify, AddressOf axCZKEM5_OnFinger, _
                       AddressOf axCZKEM5_OnFingerFeature, AddressOf axCZKEM5_OnDeleteTemplate, AddressOf axCZKEM5_OnNewUser, AddressOf axCZKEM5_OnHIDNum, AddressOf axCZKEM5_OnEnrollFingerEx, _
                       AddressOf axCZKEM5_OnAlarm, AddressOf axCZKEM5_OnDoor, AddressOf axCZKEM5_OnEmptyCard, AddressOf axCZKEM5_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect6_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(5, axCZKEM6, bIsConnected6, iMachineNumber6, AddressOf axCZKEM6_OnAttTransactionEx, AddressOf axCZKEM6_OnVerify, AddressOf axCZKEM6_OnFinger, _
                       AddressOf axCZKEM6_OnFingerFeature, AddressOf axCZKEM6_OnDeleteTemplate, AddressOf axCZKEM6_OnNewUser, AddressOf axCZKEM6_OnHIDNum, AddressOf axCZKEM6_OnEnrollFingerEx, _
                       AddressOf axCZKEM6_OnAlarm, AddressOf axCZKEM6_OnDoor, AddressOf axCZKEM6_OnEmptyCard, AddressOf axCZKEM6_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect7_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(6, axCZKEM7, bIsConnected7, iMachineNumber7, AddressOf axCZKEM7_OnAttTransactionEx, AddressOf axCZKEM7_OnVerify, AddressOf axCZKEM7_OnFinger, _
                       AddressOf axCZKEM7_OnFingerFeature, AddressOf axCZKEM7_OnDeleteTemplate, AddressOf axCZKEM7_OnNewUser, AddressOf axCZKEM7_OnHIDNum, AddressOf axCZKEM7_OnEnrollFingerEx, _
                       AddressOf axCZKEM7_OnAlarm, AddressOf axCZKEM7_OnDoor, AddressOf axCZKEM7_OnEmptyCard, AddressOf axCZKEM7_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect8_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(7, axCZKEM8, bIsConnected8, iMachineNumber8, AddressOf axCZKEM8_OnAttTransactionEx, AddressOf axCZKEM8_OnVerify, AddressOf axCZKEM8_OnFinger, _
                       AddressOf axCZKEM8_OnFingerFeature, AddressOf axCZKEM8_OnDeleteTemplate, AddressOf axCZKEM8_OnNewUser, AddressOf axCZKEM8_OnHIDNum, AddressOf axCZKEM8_OnEnrollFingerEx, _
                       AddressOf axCZKEM8_OnAlarm, AddressOf axCZKEM8_OnDoor, AddressOf axCZKEM8_OnEmptyCard, AddressOf axCZKEM8_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect9_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(8, axCZKEM9, bIsConnected9, iMachineNumber9, AddressOf axCZKEM9_OnAttTransactionEx, AddressOf axCZKEM9_OnVerify, AddressOf axCZKEM9_OnFinger, _
                       AddressOf axCZKEM9_OnFingerFeature, AddressOf axCZKEM9_OnDeleteTemplate, AddressOf axCZKEM9_OnNewUser, AddressOf axCZKEM9_OnHIDNum, AddressOf axCZKEM9_OnEnrollFingerEx, _
                       AddressOf axCZKEM9_OnAlarm, AddressOf axCZKEM9_OnDoor, AddressOf axCZKEM9_OnEmptyCard, AddressOf axCZKEM9_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect10_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(9, axCZKEM10, bIsConnected10, iMachineNumber10, AddressOf axCZKEM10_OnAttTransactionEx, AddressOf axCZKEM10_OnVerify, AddressOf axCZKEM10_OnFinger, _
                       AddressOf axCZKEM10_OnFingerFeature, AddressOf axCZKEM10_OnDeleteTemplate, AddressOf axCZKEM10_OnNewUser, AddressOf axCZKEM10_OnHIDNum, AddressOf axCZKEM10_OnEnrollFingerEx, _
                       AddressOf axCZKEM10_OnAlarm, AddressOf axCZKEM10_OnDoor, AddressOf axCZKEM10_OnEmptyCard, AddressOf axCZKEM10_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect11_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(10, axCZKEM11, bIsConnected11, iMachineNumber11, AddressOf axCZKEM11_OnAttTransactionEx, AddressOf axCZKEM11_OnVerify, AddressOf axCZKEM11_OnFinger, _
                       AddressOf axCZKEM11_OnFingerFeature, AddressOf axCZKEM11_OnDeleteTemplate, AddressOf axCZKEM11_OnNewUser, AddressOf axCZKEM11_OnHIDNum, AddressOf axCZKEM11_OnEnrollFingerEx, _
                       AddressOf axCZKEM11_OnAlarm, AddressOf axCZKEM11_OnDoor, AddressOf axCZKEM11_OnEmptyCard, AddressOf axCZKEM11_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect12_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(11, axCZKEM12, bIsConnected12, iMachineNumber12, AddressOf axCZKEM12_OnAttTransactionEx, AddressOf axCZKEM12_OnVerify, AddressOf axCZKEM12_OnFinger, _
                       AddressOf axCZKEM12_OnFingerFeature, AddressOf axCZKEM12_OnDeleteTemplate, AddressOf axCZKEM12_OnNewUser, AddressOf axCZKEM12_OnHIDNum, AddressOf axCZKEM12_OnEnrollFingerEx, _
                       AddressOf axCZKEM12_OnAlarm, AddressOf axCZKEM12_OnDoor, AddressOf axCZKEM12_OnEmptyCard, AddressOf axCZKEM12_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect13_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(12, axCZKEM13, bIsConnected13, iMachineNumber13, AddressOf axCZKEM13_OnAttTransactionEx, AddressOf axCZKEM13_OnVerify, AddressOf axCZKEM13_OnFinger, _
                       AddressOf axCZKEM13_OnFingerFeature, AddressOf axCZKEM13_OnDeleteTemplate, AddressOf axCZKEM13_OnNewUser, AddressOf axCZKEM13_OnHIDNum, AddressOf axCZKEM13_OnEnrollFingerEx, _
                       AddressOf axCZKEM13_OnAlarm, AddressOf axCZKEM13_OnDoor, AddressOf axCZKEM13_OnEmptyCard, AddressOf axCZKEM13_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect14_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(13, axCZKEM14, bIsConnected14, iMachineNumber14, AddressOf axCZKEM14_OnAttTransactionEx, AddressOf axCZKEM14_OnVerify, AddressOf axCZKEM14_OnFinger, _
                       AddressOf axCZKEM14_OnFingerFeature, AddressOf axCZKEM14_OnDeleteTemplate, AddressOf axCZKEM14_OnNewUser, AddressOf axCZKEM14_OnHIDNum, AddressOf axCZKEM14_OnEnrollFingerEx, _
                       AddressOf axCZKEM14_OnAlarm, AddressOf axCZKEM14_OnDoor, AddressOf axCZKEM14_OnEmptyCard, AddressOf axCZKEM14_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect15_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(14, axCZKEM15, bIsConnected15, iMachineNumber15, AddressOf axCZKEM15_OnAttTransactionEx, AddressOf axCZKEM15_OnVerify, AddressOf axCZKEM15_OnFinger, _
                       AddressOf axCZKEM15_OnFingerFeature, AddressOf axCZKEM15_OnDeleteTemplate, AddressOf axCZKEM15_OnNewUser, AddressOf axCZKEM15_OnHIDNum, AddressOf axCZKEM15_OnEnrollFingerEx, _
                       AddressOf axCZKEM15_OnAlarm, AddressOf axCZKEM15_OnDoor, AddressOf axCZKEM15_OnEmptyCard, AddressOf axCZKEM15_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect16_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(15, axCZKEM16, bIsConnected16, iMachineNumber16, AddressOf axCZKEM16_OnAttTransactionEx, AddressOf axCZKEM16_OnVerify, AddressOf axCZKEM16_OnFinger, _
                       AddressOf axCZKEM16_OnFingerFeature, AddressOf axCZKEM16_OnDeleteTemplate, AddressOf axCZKEM16_OnNewUser, AddressOf axCZKEM16_OnHIDNum, AddressOf axCZKEM16_OnEnrollFingerEx, _
                       AddressOf axCZKEM16_OnAlarm, AddressOf axCZKEM16_OnDoor, AddressOf axCZKEM16_OnEmptyCard, AddressOf axCZKEM16_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect17_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(16, axCZKEM17, bIsConnected17, iMachineNumber17, AddressOf axCZKEM17_OnAttTransactionEx, AddressOf axCZKEM17_OnVerify, AddressOf axCZKEM17_OnFinger, _
                       AddressOf axCZKEM17_OnFingerFeature, AddressOf axCZKEM17_OnDeleteTemplate, AddressOf axCZKEM17_OnNewUser, AddressOf axCZKEM17_OnHIDNum, AddressOf axCZKEM17_OnEnrollFingerEx, _
                       AddressOf axCZKEM17_OnAlarm, AddressOf axCZKEM17_OnDoor, AddressOf axCZKEM17_OnEmptyCard, AddressOf axCZKEM17_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect18_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(17, axCZKEM18, bIsConnected18, iMachineNumber18, AddressOf axCZKEM18_OnAttTransactionEx, AddressOf axCZKEM18_OnVerify, AddressOf axCZKEM18_OnFinger, _
                       AddressOf axCZKEM18_OnFingerFeature, AddressOf axCZKEM18_OnDeleteTemplate, AddressOf axCZKEM18_OnNewUser, AddressOf axCZKEM18_OnHIDNum, AddressOf axCZKEM18_OnEnrollFingerEx, _
                       AddressOf axCZKEM18_OnAlarm, AddressOf axCZKEM18_OnDoor, AddressOf axCZKEM18_OnEmptyCard, AddressOf axCZKEM18_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect19_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(18, axCZKEM19, bIsConnected19, iMachineNumber19, AddressOf axCZKEM19_OnAttTransactionEx, AddressOf axCZKEM19_OnVerify, AddressOf axCZKEM19_OnFinger, _
                       AddressOf axCZKEM19_OnFingerFeature, AddressOf axCZKEM19_OnDeleteTemplate, AddressOf axCZKEM19_OnNewUser, AddressOf axCZKEM19_OnHIDNum, AddressOf axCZKEM19_OnEnrollFingerEx, _
                       AddressOf axCZKEM19_OnAlarm, AddressOf axCZKEM19_OnDoor, AddressOf axCZKEM19_OnEmptyCard, AddressOf axCZKEM19_OnWriteCard)
    End Sub

    Private Sub SplitBtnConnect20_Click(ByVal sender As Object, ByVal e As EventArgs)
        Connect_Device(19, axCZKEM20, bIsConnected20, iMachineNumber20, AddressOf axCZKEM20_OnAttTransactionEx, AddressOf axCZKEM20_OnVerify, AddressOf axCZKEM20_OnFinger, _
                       AddressOf axCZKEM20_OnFingerFeature, AddressOf axCZKEM20_OnDeleteTemplate, AddressOf axCZKEM20_OnNewUser, AddressOf axCZKEM20_OnHIDNum, AddressOf axCZKEM20_OnEnrollFingerEx, _
                       AddressOf axCZKEM20_OnAlarm, AddressOf axCZKEM20_OnDoor, AddressOf axCZKEM20_OnEmptyCard, AddressOf axCZKEM20_OnWriteCard)
    End Sub

#End Region

End Class
