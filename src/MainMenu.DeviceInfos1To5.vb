' Enforces per-user menu permissions, writes audit lines and downloaded log rows to text files,
' and shows identity details for up to five connected devices. Privileges disables commands from
' the permission flags in ClassCon, Write_Mch appends one line per call to AppLog.log, and
' Auto_Log_Data copies the rows of lvLogs into a new file under LOGDATA. The five LinkDeviceInfos
' handlers are identical apart from their index: handler N checks its own connection flag, reads
' row N-1 of ListDevicesConnection, and queries the matching axCZKEM control with its machine
' number. They all fill the same FrmDeviceInfos instance before showing it modally, so that form's
' text boxes act as shared state, and a change to one handler has to be repeated in the other
' four.
Imports System.IO
Imports System.Data.OracleClient
Imports System.Drawing.Printing
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports CloudToolkitN6
Imports Microsoft.Office.Interop

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Public Shared Checker As Boolean = False
    Public Shared blCheck As Boolean = False

    ''' <summary>
    ''' Applies restrictions only when the role label reads "Utilisateur"; any other role keeps the
    ''' controls' current state. Each flag must be exactly "T" to keep its command enabled, so an
    ''' empty or null flag disables it. The method only ever disables controls, so calling it again
    ''' after permissions change will not re-enable anything.
    ''' </summary>
    Private Sub Privileges()
        If LblRole.Text = "Utilisateur" Then
            If ClassCon.UPconfig <> "T" Then CmdConfig.Enabled = False
            If ClassCon.UPctrl <> "T" Then CmdControl.Enabled = False
            If ClassCon.UPrpt <> "T" Then CmdReport.Enabled = False
            If ClassCon.UPsettings <> "T" Then CmdSettings.Enabled = False
            If ClassCon.UPoptions <> "T" Then CmdOptions.Enabled = False
            If ClassCon.UPtools <> "T" Then CMDTools.Enabled = False
            If ClassCon.UPcnx <> "T" Then SplitCMSConnect.Enabled = False
            ' One permission gates both log-download entries, by plain download and by date range.
            If ClassCon.UPenroll <> "T" Then
                CMSGeneralLogData.Enabled = False
                CMSGeneralLogDataDate.Enabled = False
            End If
            If ClassCon.UPdel <> "T" Then CMSClearGLog.Enabled = False
            If ClassCon.UPdownload <> "T" Then CMSPersInfos.Enabled = False
            If ClassCon.UPupload <> "T" Then CMSUploadPersInfos.Enabled = False
            If ClassCon.UPusb <> "T" Then CMSGeneralLogDataFromUSB.Enabled = False
            If ClassCon.UPtime <> "T" Then CMSSynchronizeTime.Enabled = False
            If ClassCon.UPparam <> "T" Then Me.DevicesToolStripMenuItem.Enabled = False
            If ClassCon.UPPrvAdmins <> "T" Then CMSClearAdminsPrivileges.Enabled = False
            If ClassCon.UPManualPnt <> "T" Then ToolStripMenuItem23.Enabled = False
            If ClassCon.UPmdb <> "T" Then CMSGeneralLogDataFromMdb.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds a pipe-separated line: caller label, current short date, short time, the device text
    ''' in sPnt, this computer's name and the logged-in user name. For example, Write_Mch("A", "B")
    ''' yields "A | &lt;date&gt; | &lt;time&gt; | MACHINE : B | TERMINAL : &lt;pc&gt; | USER :
    ''' &lt;user&gt;".
    ''' </summary>
    Private Sub Write_Mch(ByVal sLib As String, ByVal sPnt As String)

        Dim logs As String = sLib & " | " & Microsoft.VisualBasic.Today.ToShortDateString & " | " & TimeOfDay.ToShortTimeString & " | MACHINE : " & sPnt & " | TERMINAL : " & _
    Environment.MachineName & " | USER : " & LblUsername.Text
        Dim file As System.IO.StreamWriter
        ' The True argument opens AppLog.log in append mode, creating it next to the executable on
        ' first use, so earlier entries are kept.
        file = New System.IO.StreamWriter((System.AppDomain.CurrentDomain.BaseDirectory & "AppLog.log"), True)
        file.Write(logs & System.Environment.NewLine)
        file.Close()
    End Sub

    ''' <summary>
    ''' Runs only when the setting differs from the literal "str_auto_logdata" and the list view has
    ''' at least one row; otherwise no file is produced.
    ''' </summary>
    Private Sub Auto_Log_Data()
        If My.Settings.str_auto_logdata <> "str_auto_logdata" Then
            If lvLogs.Items.Count <> 0 Then
                Try
                    ' Creates LOGDATA on first use so that opening the StreamWriter below does not
                    ' fail on a missing folder.
                    If Not System.IO.Directory.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "LOGDATA") Then System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "LOGDATA")
                    ' Name pattern: PNT-company-YYYY.MM.DD-lastRowText(2)-rowCount(5)-HH.MM.SS,
                    ' with each part zero-padded on the left. For example, with 37 rows, a last
                    ' row whose text is "3", and a time of 9:05:07, the tail becomes
                    ' "-03-00037-09.05.07". PadLeft never truncates, so longer values keep their
                    ' full length.
                    Dim logFileName As String = "PNT-" & LblCompany.Text & "-" & Microsoft.VisualBasic.Today.Year & "." & Microsoft.VisualBasic.Today.Month.ToString.PadLeft(2, "0") & "." & Microsoft.VisualBasic.Today.Day.ToString.PadLeft(2, "0") & "-" & lvLogs.Items.Item(lvLogs.Items.Count - 1).Text.PadLeft(2, "0") & "-" & lvLogs.Items.Count.ToString.PadLeft(5, "0") & "-" & Microsoft.VisualBasic.TimeOfDay.Hour.ToString.PadLeft(2, "0") & "." & Microsoft.VisualBasic.TimeOfDay.Minute.ToString.PadLeft(2, "0") & "." & Microsoft.VisualBasic.TimeOfDay.Second.ToString.PadLeft(2, "0")


                    ' The writer is opened without append, so a name that already exists is
                    ' overwritten; the seconds in the name make this possible only within the same
                    ' second with the same row data.
                    Using file As System.IO.StreamWriter = New System.IO.StreamWriter((System.AppDomain.CurrentDomain.BaseDirectory & "LOGDATA\" & logFileName & ".log"))
                    For Each item As ListViewItem In lvLogs.Items
                        ' Writes one '#'-joined line per row from columns 0, 1, 2, 5, 6 and 7,
                        ' skipping columns 3 and 4. Every row needs at least eight subitems; if it
                        ' has fewer, the indexer throws and the catch below ends the export,
                        ' leaving the rows already written in the file.
                        file.WriteLine(item.Text & "#" & item.SubItems.Item(1).Text & "#" & item.SubItems.Item(2).Text & "#" & item.SubItems.Item(5).Text & "#" & item.SubItems.Item(6).Text & "#" & item.SubItems.Item(7).Text)
                    Next
                    End Using

                Catch ex As Exception

                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows identity details for the first device slot, using bIsConnected, axCZKEM1,
    ''' iMachineNumber and row 0 of the connection list.
    ''' </summary>
    Private Sub LinkDeviceInfos_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected = False Then
            ' When disconnected, the warning appears only if GetMessageBox is set; otherwise the
            ' click silently does nothing.
            If GetMessageBox = True Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            ' Displays subitem 2 and subitem 0 of the connection row, joined by "/". Row 0 must
            ' exist, or Items.Item throws.
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items.Item(0).SubItems(2).Text + "/" + ListDevicesConnection.Items.Item(0).SubItems(0).Text
            Dim sPrdCode, sVendor, sPlatform, sSDKVersion, snsSerialNumber As String

            ' The five strings start empty because each is passed by reference to a query call
            ' that fills it in.
            sPrdCode = ""
            sVendor = ""
            sPlatform = ""
            sSDKVersion = ""
            snsSerialNumber = ""
            ' The wait cursor covers the device queries and stays on until the modal dialog below
            ' is closed.
            Me.Cursor = Cursors.WaitCursor
            ' Each query is independent: a False return shows "Non disponible" for that field
            ' alone, and the later queries still run. The product code, platform and serial number
            ' calls take the machine number; the vendor and SDK version calls do not.
            If (axCZKEM1.GetProductCode(iMachineNumber, sPrdCode)) Then
                FrmDeviceInfos.TxtProductCode.Text = sPrdCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If

            If (axCZKEM1.GetVendor(sVendor)) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If

            If (axCZKEM1.GetPlatform(iMachineNumber, sPlatform)) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If

            If (axCZKEM1.GetSDKVersion(sSDKVersion)) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If

            If (axCZKEM1.GetSerialNumber(iMachineNumber, snsSerialNumber)) Then
                FrmDeviceInfos.TxtSerialNumber.Text = snsSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If

            ' The form's default instance is reused on every call, and all five fields are
            ' overwritten first, so no value from an earlier device can carry over into the
            ' dialog.
            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Same steps as the first handler, but for the second slot: bIsConnected2, axCZKEM2,
    ''' iMachineNumber2 and row 1 of the connection list, which must exist.
    ''' </summary>
    Private Sub LinkDeviceInfos2_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected2 = False Then
            If GetMessageBox = True Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items.Item(1).SubItems(2).Text + "/" + ListDevicesConnection.Items.Item(1).SubItems(0).Text
            Dim sPrdCode, sVendor, sPlatform, sSDKVersion, snsSerialNumber As String

            sPrdCode = ""
            sVendor = ""
            sPlatform = ""
            sSDKVersion = ""
            snsSerialNumber = ""
            Me.Cursor = Cursors.WaitCursor
            If (axCZKEM2.GetProductCode(iMachineNumber2, sPrdCode)) Then
                FrmDeviceInfos.TxtProductCode.Text = sPrdCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If

            If (axCZKEM2.GetVendor(sVendor)) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If

            If (axCZKEM2.GetPlatform(iMachineNumber2, sPlatform)) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If

            If (axCZKEM2.GetSDKVersion(sSDKVersion)) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If

            If (axCZKEM2.GetSerialNumber(iMachineNumber2, snsSerialNumber)) Then
                FrmDeviceInfos.TxtSerialNumber.Text = snsSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If

            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Third slot: uses bIsConnected3, axCZKEM3, iMachineNumber3 and row 2 of the connection list.
    ''' </summary>
    Private Sub LinkDeviceInfos3_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected3 = False Then
            If GetMessageBox = True Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items.Item(2).SubItems(2).Text + "/" + ListDevicesConnection.Items.Item(2).SubItems(0).Text
            Dim sPrdCode, sVendor, sPlatform, sSDKVersion, snsSerialNumber As String

            sPrdCode = ""
            sVendor = ""
            sPlatform = ""
            sSDKVersion = ""
            snsSerialNumber = ""
            Me.Cursor = Cursors.WaitCursor
            If (axCZKEM3.GetProductCode(iMachineNumber3, sPrdCode)) Then
                FrmDeviceInfos.TxtProductCode.Text = sPrdCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If

            If (axCZKEM3.GetVendor(sVendor)) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If

            If (axCZKEM3.GetPlatform(iMachineNumber3, sPlatform)) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If

            If (axCZKEM3.GetSDKVersion(sSDKVersion)) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If

            If (axCZKEM3.GetSerialNumber(iMachineNumber3, snsSerialNumber)) Then
                FrmDeviceInfos.TxtSerialNumber.Text = snsSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If

            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Fourth slot: uses bIsConnected4, axCZKEM4, iMachineNumber4 and row 3 of the connection list.
    ''' </summary>
    Private Sub LinkDeviceInfos4_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected4 = False Then
            If GetMessageBox = True Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items.Item(3).SubItems(2).Text + "/" + ListDevicesConnection.Items.Item(3).SubItems(0).Text
            Dim sPrdCode, sVendor, sPlatform, sSDKVersion, snsSerialNumber As String

            sPrdCode = ""
            sVendor = ""
            sPlatform = ""
            sSDKVersion = ""
            snsSerialNumber = ""
            Me.Cursor = Cursors.WaitCursor
            If (axCZKEM4.GetProductCode(iMachineNumber4, sPrdCode)) Then
                FrmDeviceInfos.TxtProductCode.Text = sPrdCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If

            If (axCZKEM4.GetVendor(sVendor)) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If

            If (axCZKEM4.GetPlatform(iMachineNumber4, sPlatform)) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If

            If (axCZKEM4.GetSDKVersion(sSDKVersion)) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If

            If (axCZKEM4.GetSerialNumber(iMachineNumber4, snsSerialNumber)) Then
                FrmDeviceInfos.TxtSerialNumber.Text = snsSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If

            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Fifth slot: uses bIsConnected5, axCZKEM5, iMachineNumber5 and row 4, so the connection list
    ''' needs at least five rows for this handler to work.
    ''' </summary>
    Private Sub LinkDeviceInfos5_LinkClicked(sender As Object, e As EventArgs)
        If bIsConnected5 = False Then
            If GetMessageBox = True Then
                MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
        Else
            FrmDeviceInfos.TxtDevice.Text = ListDevicesConnection.Items.Item(4).SubItems(2).Text + "/" + ListDevicesConnection.Items.Item(4).SubItems(0).Text
            Dim sPrdCode, sVendor, sPlatform, sSDKVersion, snsSerialNumber As String

            sPrdCode = ""
            sVendor = ""
            sPlatform = ""
            sSDKVersion = ""
            snsSerialNumber = ""
            Me.Cursor = Cursors.WaitCursor
            If (axCZKEM5.GetProductCode(iMachineNumber5, sPrdCode)) Then
                FrmDeviceInfos.TxtProductCode.Text = sPrdCode
            Else
                FrmDeviceInfos.TxtProductCode.Text = "Non disponible"
            End If

            If (axCZKEM5.GetVendor(sVendor)) Then
                FrmDeviceInfos.TxtVender.Text = sVendor
            Else
                FrmDeviceInfos.TxtVender.Text = "Non disponible"
            End If

            If (axCZKEM5.GetPlatform(iMachineNumber5, sPlatform)) Then
                FrmDeviceInfos.TxtPlatform.Text = sPlatform
            Else
                FrmDeviceInfos.TxtPlatform.Text = "Non disponible"
            End If

            If (axCZKEM5.GetSDKVersion(sSDKVersion)) Then
                FrmDeviceInfos.TxtSDKVersion.Text = sSDKVersion
            Else
                FrmDeviceInfos.TxtSDKVersion.Text = "Non disponible"
            End If

            If (axCZKEM5.GetSerialNumber(iMachineNumber5, snsSerialNumber)) Then
                FrmDeviceInfos.TxtSerialNumber.Text = snsSerialNumber
            Else
                FrmDeviceInfos.TxtSerialNumber.Text = "Non disponible"
            End If

            FrmDeviceInfos.ShowDialog()
            Me.Cursor = Cursors.Default

        End If
    End Sub


End Class
