' Eight near-identical click handlers let an operator remove every administrator privilege from
' one of the devices numbered 13 to 20, each bound to its own device object, connection flag and
' machine number. Each handler runs the same gated sequence: require the device's connection flag,
' show the modal FrmConnection dialog and require the shared Checker flag once it closes, ask for
' a Yes/No confirmation, then clear administrators, refresh the device's data and log the action
' with text from that device's row in ListDevicesConnection. Two small handlers for device 9
' append real-time finger and verification events to the lbRTShow list.
Imports System.Math
Imports System.data.OleDb
Imports System.Data.SqlClient
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler for device 13. The other seven differ only in device object, flag, machine number
    ''' and list row, so any change to this flow must be copied into all eight.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Repaints the form synchronously so it is fully drawn before a message box or the modal
        ' dialog covers it.
        Refresh()
        ' Filled by GetLastError only on the failure branch; otherwise it keeps its default of 0
        ' and is never shown.
        Dim idwErrorCode As Integer
        ' Checked first, so an unconnected device never brings up the FrmConnection dialog; the
        ' user is told to connect the machine first.
        If bIsConnected13 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        ' ShowDialog blocks until the dialog closes, so Checker is read only after that; when it
        ' is False the handler returns without any message.
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        ' The destructive call runs only on an explicit Yes; the other answer leaves through the
        ' Else branch.
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' Set just before the blocking device call. The No path exits before this point, so
            ' there is no cursor to restore on that path.
            Me.Cursor = Cursors.WaitCursor
            ' ClearAdministrators returns True on success; on False the device's own error number
            ' is fetched instead.
            If axCZKEM13.ClearAdministrators(iMachineNumber13) Then
                ' Runs only after a successful clear, so the device refreshes its data after the
                ' change has been made.
                axCZKEM13.RefreshData(iMachineNumber13)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Logs the action code "SUPP PRV" with the third subitem of row 12, the thirteenth
                ' row. Handler N reads row N−1, so the list's row order must match device
                ' numbering. Failed clears are not logged.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(12).SubItems(2).Text)
            Else
                ' Read immediately after the failed call, before any other device call, so the
                ' number shown belongs to this failure.
                axCZKEM13.GetLastError(idwErrorCode)
                ' The & operator turns the integer into text, so an error value of 5 appears as
                ' "Code d'erreur = 5".
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        ' Reached after both success and failure, restoring the normal cursor once the message box
        ' has been dismissed.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected14, axCZKEM14 and iMachineNumber14.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM14.ClearAdministrators(iMachineNumber14) Then
                axCZKEM14.RefreshData(iMachineNumber14)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 13 of ListDevicesConnection, one less than the device number.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(13).SubItems(2).Text)
            Else
                axCZKEM14.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected15, axCZKEM15 and iMachineNumber15.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected15 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM15.ClearAdministrators(iMachineNumber15) Then
                axCZKEM15.RefreshData(iMachineNumber15)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 14, one less than the device number.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(14).SubItems(2).Text)
            Else
                axCZKEM15.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected16, axCZKEM16 and iMachineNumber16.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges16_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected16 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM16.ClearAdministrators(iMachineNumber16) Then
                axCZKEM16.RefreshData(iMachineNumber16)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 15, one less than the device number.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(15).SubItems(2).Text)
            Else
                axCZKEM16.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected17, axCZKEM17 and iMachineNumber17.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected17 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM17.ClearAdministrators(iMachineNumber17) Then
                axCZKEM17.RefreshData(iMachineNumber17)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 16, one less than the device number.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(16).SubItems(2).Text)
            Else
                axCZKEM17.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected18, axCZKEM18 and iMachineNumber18.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges18_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected18 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM18.ClearAdministrators(iMachineNumber18) Then
                axCZKEM18.RefreshData(iMachineNumber18)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 17, one less than the device number.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(17).SubItems(2).Text)
            Else
                axCZKEM18.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected19, axCZKEM19 and iMachineNumber19.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected19 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM19.ClearAdministrators(iMachineNumber19) Then
                axCZKEM19.RefreshData(iMachineNumber19)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 18, one less than the device number.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(18).SubItems(2).Text)
            Else
                axCZKEM19.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as device 13, bound to bIsConnected20, axCZKEM20 and iMachineNumber20; Checker is
    ''' the same shared flag used by every handler.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If
        If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If axCZKEM20.ClearAdministrators(iMachineNumber20) Then
                axCZKEM20.RefreshData(iMachineNumber20)
                MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                ' Row 19, the twentieth and highest row these handlers read, so
                ' ListDevicesConnection needs at least twenty rows for this line.
                Write_Mch("SUPP PRV", ListDevicesConnection.Items(19).SubItems(2).Text)
            Else
                axCZKEM20.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End If
        Else
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds one fixed line each time it runs; it takes no arguments and reads nothing from the
    ''' device.
    ''' </summary>
    Private Sub axCZKEM9_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    ''' <summary>
    ''' An iUserID of -1 is treated as a failed verification; any other value, including 0, is
    ''' reported as a success with that ID.
    ''' </summary>
    Private Sub axCZKEM9_OnVerify(ByVal iUserID As Integer)
        ' Added before the outcome check, so every call produces two list entries.
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        If iUserID <> -1 Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString)
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

End Class
