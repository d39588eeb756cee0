' Handles events of the main menu form: five link handlers read identity details from the devices
' in slots 16 to 20 through their SDK objects and show them in the shared device-info dialog, and
' the other handlers manage the tray icon, closing and keyboard shortcuts. Each link handler first
' needs its slot's connection flag to be true. It then reads row slot-minus-one of
' ListDevicesConnection and fills every field of FrmDeviceInfos before showing it modally. Closing
' either hides the form to the tray or, when Checker is true, saves global parameters to a log and
' exits. A tray-icon click reverses the hiding.
Imports System.IO
Imports System.IO.Ports
Imports StaffManager.Enumeration
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Security.AccessControl
Imports System.Data.OracleClient
Imports StaffManager.ClassSMS
Imports Microsoft.Office.Interop

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Declare variables"

    ''' <summary>
    ''' Shows the details of slot 16, using axCZKEM16, iMachineNumber16 and row 15 of the connection
    ''' list; the handlers for slots 17 to 20 repeat these steps with their own objects and rows.
    ''' </summary>
    Private Sub LinkDeviceInfos16_LinkClicked(sender As Object, e As EventArgs)
        ' bIsConnected16 is declared As Object; until something assigns it, it is
        ' Nothing, which compares equal to False here, so a clock never connected takes this
        ' branch.
        If bIsConnected16 = False Then
            ' When GetMessageBox is false, a click on an unconnected slot ends with no feedback at
            ' all.
            If GetMessageBox Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            ' Items is zero-based, so slot 16 reads row 15; the label joins subitem 2, a slash and
            ' subitem 0, so cells "A" and "B" give "A/B".
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(15).SubItems(2).Text + "/" + ListDevicesConnection.Items(15).SubItems(0).Text
            ' Each SDK getter fills its string ByRef and returns whether it succeeded; on failure
            ' the string is not shown, because the Else branch writes "Non disponible" instead.
            Dim sProductCode As String = ""
            Dim sVendor As String = ""
            Dim sPlatform As String = ""
            Dim sSDKVersion As String = ""
            Dim sSerialNumber As String = ""

            ' The wait cursor covers the device queries, which can take time.
            Me.Cursor = Cursors.WaitCursor
            ' The five queries run in a fixed order and each is checked on its own, so one failure
            ' does not stop the next and the dialog can mix real values with "Non disponible".
            ' Every field is written on both branches, so nothing from a device shown earlier
            ' stays in the shared FrmDeviceInfos.
            If axCZKEM16.GetProductCode(iMachineNumber16, sProductCode) Then
                FrmDeviceInfos.TxtProductCode.Text = sProductCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If
            ' GetVendor and GetSDKVersion take no machine number, unlike the product code,
            ' platform and serial number calls.
            If axCZKEM16.GetVendor(sVendor) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If
            If axCZKEM16.GetPlatform(iMachineNumber16, sPlatform) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If
            If axCZKEM16.GetSDKVersion(sSDKVersion) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If
            If axCZKEM16.GetSerialNumber(iMachineNumber16, sSerialNumber) Then
                FrmDeviceInfos.TxtSerialNumber.Text = sSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If
            ' ShowDialog blocks until the user closes the dialog, so the wait cursor stays on this
            ' form until then and is reset only afterwards.
            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Slot 17: same steps as slot 16, with axCZKEM17, iMachineNumber17 and row 16.
    ''' </summary>
    Private Sub LinkDeviceInfos17_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected17 = False Then
            If GetMessageBox Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(16).SubItems(2).Text + "/" + ListDevicesConnection.Items(16).SubItems(0).Text
            Dim sProductCode As String = ""
            Dim sVendor As String = ""
            Dim sPlatform As String = ""
            Dim sSDKVersion As String = ""
            Dim sSerialNumber As String = ""

            Me.Cursor = Cursors.WaitCursor
            If axCZKEM17.GetProductCode(iMachineNumber17, sProductCode) Then
                FrmDeviceInfos.TxtProductCode.Text = sProductCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If
            If axCZKEM17.GetVendor(sVendor) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If
            If axCZKEM17.GetPlatform(iMachineNumber17, sPlatform) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If
            If axCZKEM17.GetSDKVersion(sSDKVersion) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If
            If axCZKEM17.GetSerialNumber(iMachineNumber17, sSerialNumber) Then
                FrmDeviceInfos.TxtSerialNumber.Text = sSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If
            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Slot 18: same steps, with axCZKEM18, iMachineNumber18 and row 17.
    ''' </summary>
    Private Sub LinkDeviceInfos18_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected18 = False Then
            If GetMessageBox Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(17).SubItems(2).Text + "/" + ListDevicesConnection.Items(17).SubItems(0).Text
            Dim sProductCode As String = ""
            Dim sVendor As String = ""
            Dim sPlatform As String = ""
            Dim sSDKVersion As String = ""
            Dim sSerialNumber As String = ""

            Me.Cursor = Cursors.WaitCursor
            If axCZKEM18.GetProductCode(iMachineNumber18, sProductCode) Then
                FrmDeviceInfos.TxtProductCode.Text = sProductCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If
            If axCZKEM18.GetVendor(sVendor) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If
            If axCZKEM18.GetPlatform(iMachineNumber18, sPlatform) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If
            If axCZKEM18.GetSDKVersion(sSDKVersion) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If
            If axCZKEM18.GetSerialNumber(iMachineNumber18, sSerialNumber) Then
                FrmDeviceInfos.TxtSerialNumber.Text = sSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If
            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Slot 19: same steps, with axCZKEM19, iMachineNumber19 and row 18.
    ''' </summary>
    Private Sub LinkDeviceInfos19_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected19 = False Then
            If GetMessageBox Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(18).SubItems(2).Text + "/" + ListDevicesConnection.Items(18).SubItems(0).Text
            Dim sProductCode As String = ""
            Dim sVendor As String = ""
            Dim sPlatform As String = ""
            Dim sSDKVersion As String = ""
            Dim sSerialNumber As String = ""

            Me.Cursor = Cursors.WaitCursor
            If axCZKEM19.GetProductCode(iMachineNumber19, sProductCode) Then
                FrmDeviceInfos.TxtProductCode.Text = sProductCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If
            If axCZKEM19.GetVendor(sVendor) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If
            If axCZKEM19.GetPlatform(iMachineNumber19, sPlatform) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If
            If axCZKEM19.GetSDKVersion(sSDKVersion) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If
            If axCZKEM19.GetSerialNumber(iMachineNumber19, sSerialNumber) Then
                FrmDeviceInfos.TxtSerialNumber.Text = sSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If
            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Slot 20, the last slot here: same steps, with axCZKEM20, iMachineNumber20 and row 19.
    ''' </summary>
    Private Sub LinkDeviceInfos20_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected20 = False Then
            If GetMessageBox Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items(19).SubItems(2).Text + "/" + ListDevicesConnection.Items(19).SubItems(0).Text
            Dim sProductCode As String = ""
            Dim sVendor As String = ""
            Dim sPlatform As String = ""
            Dim sSDKVersion As String = ""
            Dim sSerialNumber As String = ""

            Me.Cursor = Cursors.WaitCursor
            If axCZKEM20.GetProductCode(iMachineNumber20, sProductCode) Then
                FrmDeviceInfos.TxtProductCode.Text = sProductCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If
            If axCZKEM20.GetVendor(sVendor) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If
            If axCZKEM20.GetPlatform(iMachineNumber20, sPlatform) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If
            If axCZKEM20.GetSDKVersion(sSDKVersion) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If
            If axCZKEM20.GetSerialNumber(iMachineNumber20, sSerialNumber) Then
                FrmDeviceInfos.TxtSerialNumber.Text = sSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If
            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Undoes the hiding done in FormClosing by bringing the form back maximized and into the
    ''' taskbar. When the product_key setting has no value, the click does nothing and the form
    ''' stays hidden.
    ''' </summary>
    Private Sub NotifyIcon1_Click(sender As Object, e As EventArgs) Handles NotifyIcon1.Click
        If My.Settings.product_key <> Nothing Then
            Me.WindowState = FormWindowState.Maximized
            Me.ShowInTaskbar = True
        End If
    End Sub

    Private Sub MainMenu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While Checker is false, closing never ends the program: the close is cancelled and the
        ' form is minimized and removed from the taskbar, so only the tray icon can bring it back.
        If Checker = False Then
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
        Else
            'sauvegarder les parametres 
            Try
                ' Global parameters are saved first, and then the text gathered in strSauveParam
                ' is written to SauveParam.log in the application folder. The StreamWriter
                ' constructor used here replaces any earlier file rather than appending to it.
                ClassCon.Sauve_Param_Global()
                ' If anything in this block throws, the exception is caught and dropped, so the
                ' exit below still runs even when saving fails.
                Dim aFichier As New StreamWriter(String.Concat(AppDomain.CurrentDomain.BaseDirectory, "SauveParam.log"))
                aFichier.Write(ClassCon.strSauveParam.ToString & Environment.NewLine)
                aFichier.Close()
            Catch ex As Exception

            End Try
            ' Mono's Application.Exit raises FormClosing again on this form, without the guard
            ' against re-entry that Windows has, so the exit is asked only once.
            If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
        End If
    End Sub

    Private Sub MainMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' While the loading panel is visible, or when the plat_form setting is anything but 0,
        ' every shortcut is ignored.
        If Me.PnlLoading.Visible = True Or My.Settings.plat_form <> 0 Then

        Else
            ' The two key checks are independent and neither one excludes other modifiers, so
            ' Ctrl+Alt+T also opens the export dialog.
            If e.Control = True And e.KeyCode = Keys.T Then
                FrmExportPointagesBrutToDB.ShowDialog()
            End If
            If e.Control = True And e.Alt = True And e.KeyCode = Keys.O Then
#Region "open file log"
                ' Process.Start on a file path opens AppLog.log with the program the system links
                ' to .log files. When the file is missing, the shortcut does nothing.
                If File.Exists(System.AppDomain.CurrentDomain.BaseDirectory + "AppLog.log") Then
                    System.Diagnostics.Process.Start(AppDomain.CurrentDomain.BaseDirectory + "AppLog.log")
                End If
#End Region
            End If
        End If
    End Sub

End Class
