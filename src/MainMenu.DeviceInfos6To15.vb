' Fills the shared device-information dialog for connection slots 6 through 15, with one click
' handler per slot. Each handler checks its slot's connection flag, writes the slot's row from
' ListDevicesConnection into the device box, then asks that slot's zkemkeeper control for product
' code, vendor, platform, SDK version and serial number. Each answer, or "Non disponible", goes
' into a text box on FrmDeviceInfos before the dialog is shown. The handlers differ only in the
' flag, control, machine number and row they use, and the row index is always the slot number
' minus one. All handlers write into the same dialog instance, so each call overwrites what the
' previous slot left there.
Imports System.Data.OracleClient
Imports Microsoft.Win32
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Windows control "



#End Region

#Region " Fields "


#End Region

#Region " Appareil 6 "

    ''' <summary>
    ''' Handler for slot 6, tied to bIsConnected6, axCZKEM6, iMachineNumber6 and row 5 of
    ''' ListDevicesConnection.
    ''' </summary>
    Private Sub LinkDeviceInfos6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When the slot is not connected, the handler always returns without querying the device.
        ' GetMessageBox only decides whether the user first sees a warning titled with the
        ' application name.
        If (bIsConnected6 = False) Then
            ' The inline Exit Sub runs on the warning path and the next line handles the silent
            ' path, so both paths end the handler before the dialog is touched.
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' The device label is column 2, a slash, then column 0 of row 5; for example, cells
        ' holding X and Y give X/Y. Row 5 must exist, or the ListView indexer throws before any
        ' device call is made.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(5).SubItems(2).Text & "/" & ListDevicesConnection.Items(5).SubItems(0).Text
        ' Each buffer starts empty and is passed by reference so the control can write its answer
        ' into it.
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        ' The wait cursor covers the five device round trips that follow.
        Me.Cursor = Cursors.WaitCursor
        ' Each query stands alone. A False result replaces only that one box with "Non
        ' disponible", and the later queries still run.
        If (axCZKEM6.GetProductCode(iMachineNumber6, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        ' Vendor and SDK version are read from the control without a machine number, unlike the
        ' other three queries.
        If (axCZKEM6.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM6.GetPlatform(iMachineNumber6, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM6.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        ' Every box is written on both branches, so no value from an earlier slot can stay on the
        ' shared dialog.
        If (axCZKEM6.GetSerialNumber(iMachineNumber6, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' ShowDialog blocks until the user closes the dialog, so the default cursor returns only
        ' after that.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 7 "

    ''' <summary>
    ''' Same steps as slot 6, bound to bIsConnected7, axCZKEM7 and iMachineNumber7.
    ''' </summary>
    Private Sub LinkDeviceInfos7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An unconnected slot 7 never reaches the list lookup or the device.
        If (bIsConnected7 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' Slot 7 maps to row 6, because rows are numbered from zero and slots from one.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(6).SubItems(2).Text & "/" & ListDevicesConnection.Items(6).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Product code, platform and serial number pass iMachineNumber7, so that value must match
        ' the device reached through axCZKEM7.
        If (axCZKEM7.GetProductCode(iMachineNumber7, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM7.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM7.GetPlatform(iMachineNumber7, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM7.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        ' A failed serial read leaves strSerialNumber empty and shows "Non disponible" instead.
        If (axCZKEM7.GetSerialNumber(iMachineNumber7, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The dialog shows whatever the five queries produced, whether values or placeholders.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 8 "

    ''' <summary>
    ''' Handler for slot 8, tied to bIsConnected8, axCZKEM8, iMachineNumber8 and row 7.
    ''' </summary>
    Private Sub LinkDeviceInfos8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (bIsConnected8 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' With cells A in column 2 and B in column 0 of row 7, the device box reads A/B.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(7).SubItems(2).Text & "/" & ListDevicesConnection.Items(7).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Queries run in a fixed order: product code, vendor, platform, SDK version, then serial
        ' number. Each result fills only its own box.
        If (axCZKEM8.GetProductCode(iMachineNumber8, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM8.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM8.GetPlatform(iMachineNumber8, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM8.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM8.GetSerialNumber(iMachineNumber8, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The handler stays on this call until the dialog closes.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 9 "

    ''' <summary>
    ''' Handler for slot 9, tied to bIsConnected9, axCZKEM9, iMachineNumber9 and row 8.
    ''' </summary>
    Private Sub LinkDeviceInfos9_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The message box appears only when GetMessageBox is True; otherwise the click does
        ' nothing.
        If (bIsConnected9 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' Row 8 must already be present in ListDevicesConnection when slot 9 is connected.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(8).SubItems(2).Text & "/" & ListDevicesConnection.Items(8).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' The machine number passed here is iMachineNumber9, not a literal, so it follows whatever
        ' value the connection step stored.
        If (axCZKEM9.GetProductCode(iMachineNumber9, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM9.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM9.GetPlatform(iMachineNumber9, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM9.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM9.GetSerialNumber(iMachineNumber9, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The wait cursor set above stays in place while the modal dialog is open.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 10 "

    ''' <summary>
    ''' Handler for slot 10, tied to bIsConnected10, axCZKEM10, iMachineNumber10 and row 9.
    ''' </summary>
    Private Sub LinkDeviceInfos10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (bIsConnected10 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' Slot 10 reads index 9, which is the tenth row of the list.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(9).SubItems(2).Text & "/" & ListDevicesConnection.Items(9).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Only the Boolean result of each call picks between the returned text and "Non
        ' disponible". An empty string returned with True is shown as it is.
        If (axCZKEM10.GetProductCode(iMachineNumber10, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM10.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM10.GetPlatform(iMachineNumber10, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM10.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM10.GetSerialNumber(iMachineNumber10, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' Opening the dialog after all boxes are set means it never shows a half-filled state.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 11 "

    ''' <summary>
    ''' Handler for slot 11, tied to bIsConnected11, axCZKEM11, iMachineNumber11 and row 10.
    ''' </summary>
    Private Sub LinkDeviceInfos11_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (bIsConnected11 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' Row 10, columns 2 and 0, joined by a slash, identifies slot 11 in the dialog.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(10).SubItems(2).Text & "/" & ListDevicesConnection.Items(10).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Every box is assigned through FrmDeviceInfos, the same form all slot handlers fill.
        If (axCZKEM11.GetProductCode(iMachineNumber11, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM11.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM11.GetPlatform(iMachineNumber11, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM11.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM11.GetSerialNumber(iMachineNumber11, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The default cursor returns only when the dialog closes.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 12 "

    ''' <summary>
    ''' Handler for slot 12, tied to bIsConnected12, axCZKEM12, iMachineNumber12 and row 11.
    ''' </summary>
    Private Sub LinkDeviceInfos12_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (bIsConnected12 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' The list must hold at least 12 rows for this lookup to succeed.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(11).SubItems(2).Text & "/" & ListDevicesConnection.Items(11).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' A False result from any of the five calls affects only its own box, never the others.
        If (axCZKEM12.GetProductCode(iMachineNumber12, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM12.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM12.GetPlatform(iMachineNumber12, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM12.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM12.GetSerialNumber(iMachineNumber12, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The dialog opens modally over the main menu.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 13 "

    ''' <summary>
    ''' Handler for slot 13, tied to bIsConnected13, axCZKEM13, iMachineNumber13 and row 12.
    ''' </summary>
    Private Sub LinkDeviceInfos13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (bIsConnected13 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' Slot 13 uses index 12, following the slot-minus-one rule shared by all these handlers.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(12).SubItems(2).Text & "/" & ListDevicesConnection.Items(12).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Product code, platform and serial number are addressed with iMachineNumber13, while
        ' vendor and SDK version use the control alone.
        If (axCZKEM13.GetProductCode(iMachineNumber13, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM13.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM13.GetPlatform(iMachineNumber13, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM13.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM13.GetSerialNumber(iMachineNumber13, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' Control returns here only after the user closes the dialog.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 14 "

    ''' <summary>
    ''' Handler for slot 14, tied to bIsConnected14, axCZKEM14, iMachineNumber14 and row 13.
    ''' </summary>
    Private Sub LinkDeviceInfos14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (bIsConnected14 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' With cells A and B in columns 2 and 0 of row 13, the label reads A/B.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(13).SubItems(2).Text & "/" & ListDevicesConnection.Items(13).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Each query is tried even if an earlier one failed, so partial information is still
        ' shown.
        If (axCZKEM14.GetProductCode(iMachineNumber14, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM14.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM14.GetPlatform(iMachineNumber14, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM14.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        If (axCZKEM14.GetSerialNumber(iMachineNumber14, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The wait cursor ends only after the modal dialog is dismissed.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Appareil 15 "

    ''' <summary>
    ''' Works the same as slot 6, for slot 15. It reads row 14.
    ''' </summary>
    Private Sub LinkDeviceInfos15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The slot 15 flag gates everything below, so a disconnected device is never queried.
        If (bIsConnected15 = False) Then
            If GetMessageBox = True Then MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub
            Exit Sub
        End If
        ' Row 14 must exist in ListDevicesConnection, meaning the list needs at least 15 rows for
        ' this slot.
        FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(14).SubItems(2).Text & "/" & ListDevicesConnection.Items(14).SubItems(0).Text
        Dim strProductCode As String = ""
        Dim strVender As String = ""
        Dim strPlatform As String = ""
        Dim strSDKVersion As String = ""
        Dim strSerialNumber As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' The five calls all go to axCZKEM15, and three of them pass iMachineNumber15.
        If (axCZKEM15.GetProductCode(iMachineNumber15, strProductCode)) Then
            FrmDeviceInfos.TxtProductCode.Text = strProductCode
        Else
            FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
        End If
        If (axCZKEM15.GetVendor(strVender)) Then
            FrmDeviceInfos.TxtVender.Text = strVender
        Else
            FrmDeviceInfos.TxtVender.Text = "Non disponible"
        End If
        If (axCZKEM15.GetPlatform(iMachineNumber15, strPlatform)) Then
            FrmDeviceInfos.TxtPlatform.Text = strPlatform
        Else
            FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
        End If
        If (axCZKEM15.GetSDKVersion(strSDKVersion)) Then
            FrmDeviceInfos.TxtSDKVersion.Text = strSDKVersion
        Else
            FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
        End If
        ' The serial number is read last, and a failure still leaves the earlier results in place.
        If (axCZKEM15.GetSerialNumber(iMachineNumber15, strSerialNumber)) Then
            FrmDeviceInfos.TxtSerialNumber.Text = strSerialNumber
        Else
            FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
        End If
        ' The dialog shows the values gathered for slot 15, replacing whatever another slot wrote
        ' before.
        FrmDeviceInfos.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
