' Twelve link handlers on the main form each remove every administrator privilege from one
' connected device. The Nth handler uses only its own set of form state: connection flag
' bIsConnectedN, device control axCZKEMN, machine number iMachineNumberN and row N-1 of
' ListDevicesConnection. The first set has no number suffix on its names. Every handler runs the
' same order: check the flag, show FrmConnection modally and stop if Checker is False, ask for a
' yes/no confirmation, then call ClearAdministrators. On success it refreshes the device data,
' shows a message and calls Write_Mch with "SUPP PRV" and the row's third column. On failure it
' shows the device's last error code.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears administrator privileges on the first device. Nothing reaches the device unless
    ''' bIsConnected is True, Checker is True after the connection dialog and the user answers Yes.
    ''' Each refusal path returns with no device call and no Write_Mch call.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forces an immediate repaint, so the form is drawn before the modal boxes below take over
        ' the UI thread.
        Me.Refresh()
        ' Holds the error code for the failure message. It starts at 0 and is read from the device
        ' only when ClearAdministrators returns False.
        Dim idwErrorCode As Integer
        ' Without a connection the handler only shows a warning asking to connect the machine
        ' first, then falls through to End Sub.
        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            ' ShowDialog blocks until FrmConnection closes, so the Checker test below runs only
            ' after that dialog has finished.
            FrmConnection.ShowDialog()
            ' This return happens before the cursor is changed, so the cursor needs no reset on
            ' this path.
            If Checker = False Then
                Exit Sub
            End If
            ' Adding Question and YesNo combines the icon and the two buttons. Any answer other
            ' than Yes leaves the device untouched.
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                ' The wait cursor covers the blocking device calls. It is put back to Default
                ' after both the success and the failure branch.
                Me.Cursor = Cursors.WaitCursor

                ' A True result from axCZKEM1 for iMachineNumber is the only path that leads to
                ' the refresh, the success message and the Write_Mch call.
                If axCZKEM1.ClearAdministrators(iMachineNumber) = True Then
                    axCZKEM1.RefreshData(iMachineNumber) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Runs only on success. It passes the third column of row 0, since SubItems(0)
                    ' is the row's own text. That row must exist, or the ListView indexer throws
                    ' ArgumentOutOfRangeException.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(0).SubItems(2).Text)
                Else
                    ' The code is read from the same control that failed, so it describes this
                    ' call and not another device's.
                    axCZKEM1.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                ' Answering No returns before the wait cursor is set.
                Exit Sub
            End If
            ' Reached after either branch of the device call, restoring the cursor set before it.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the first handler, using the second set: bIsConnected2, axCZKEM2,
    ''' iMachineNumber2 and list row 1. Taking a field from another set would act on, or log for, a
    ''' different device.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        ' Only bIsConnected2 gates this handler. The other devices' flags have no effect here.
        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' The removal and the refresh below both go through axCZKEM2 with iMachineNumber2,
                ' so they target the same device.
                If axCZKEM2.ClearAdministrators(iMachineNumber2) = True Then
                    axCZKEM2.RefreshData(iMachineNumber2) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' The row index is the handler number minus one: handler 2 passes Items(1), so
                    ' the list must hold at least two rows.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(1).SubItems(2).Text)
                Else
                    ' idwErrorCode stays 0 unless this read fills it.
                    axCZKEM2.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Third device: bIsConnected3, axCZKEM3 and iMachineNumber3 gate and perform the removal.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected3 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' On False the else branch reports axCZKEM3's last error. Nothing is passed to
                ' Write_Mch.
                If axCZKEM3.ClearAdministrators(iMachineNumber3) = True Then
                    axCZKEM3.RefreshData(iMachineNumber3) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 3 passes column three of Items(2), so the list needs at least three
                    ' rows.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(2).SubItems(2).Text)
                Else
                    axCZKEM3.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Fourth device: same checks and confirmation, then the removal through axCZKEM4 with
    ''' iMachineNumber4.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected4 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' Success depends only on this call's result. The refresh after it is not checked.
                If axCZKEM4.ClearAdministrators(iMachineNumber4) = True Then
                    axCZKEM4.RefreshData(iMachineNumber4) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 4 maps to Items(3), which is 4 minus 1.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(3).SubItems(2).Text)
                Else
                    axCZKEM4.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Fifth device: bIsConnected5, axCZKEM5 and iMachineNumber5 are used together.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges5_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected5 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' A Yes answer is required before this line, so the wait cursor is already showing
                ' while it blocks.
                If axCZKEM5.ClearAdministrators(iMachineNumber5) = True Then
                    axCZKEM5.RefreshData(iMachineNumber5) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 5 passes the third column of Items(4).
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(4).SubItems(2).Text)
                Else
                    axCZKEM5.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sixth device: the same gate, dialog and confirmation order, then axCZKEM6 with
    ''' iMachineNumber6.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected6 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' On False the error is read from axCZKEM6, the control that failed.
                If axCZKEM6.ClearAdministrators(iMachineNumber6) = True Then
                    axCZKEM6.RefreshData(iMachineNumber6) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 6 maps to Items(5), so the list needs at least six rows.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(5).SubItems(2).Text)
                Else
                    axCZKEM6.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Seventh device: bIsConnected7, axCZKEM7 and iMachineNumber7 form this handler's set.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected7 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' The removal and the later refresh share iMachineNumber7.
                If axCZKEM7.ClearAdministrators(iMachineNumber7) = True Then
                    axCZKEM7.RefreshData(iMachineNumber7) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 7 passes the third column of Items(6).
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(6).SubItems(2).Text)
                Else
                    axCZKEM7.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Eighth device: every field used carries the suffix 8, and the list row is 7.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected8 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' Only a True result reaches Write_Mch. A failure shows the code and returns
                ' without it.
                If axCZKEM8.ClearAdministrators(iMachineNumber8) = True Then
                    axCZKEM8.RefreshData(iMachineNumber8) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 8 maps to Items(7).
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(7).SubItems(2).Text)
                Else
                    axCZKEM8.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Ninth device: bIsConnected9, axCZKEM9 and iMachineNumber9.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges9_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected9 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' The cursor is restored below whichever way this call returns.
                If axCZKEM9.ClearAdministrators(iMachineNumber9) = True Then
                    axCZKEM9.RefreshData(iMachineNumber9) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 9 passes the third column of Items(8), so the list needs at least
                    ' nine rows.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(8).SubItems(2).Text)
                Else
                    axCZKEM9.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Tenth device: the suffix becomes two digits, but the mapping is unchanged, with set 10 and
    ''' list row 9.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected10 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' The removal goes through axCZKEM10 for iMachineNumber10.
                If axCZKEM10.ClearAdministrators(iMachineNumber10) = True Then
                    axCZKEM10.RefreshData(iMachineNumber10) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 10 maps to Items(9).
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(9).SubItems(2).Text)
                Else
                    axCZKEM10.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Eleventh device: bIsConnected11, axCZKEM11 and iMachineNumber11.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges11_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected11 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' The Checker test and the Yes answer must both pass before this call is made.
                If axCZKEM11.ClearAdministrators(iMachineNumber11) = True Then
                    axCZKEM11.RefreshData(iMachineNumber11) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 11 passes the third column of Items(10).
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(10).SubItems(2).Text)
                Else
                    axCZKEM11.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Twelfth and last device: set 12 and list row 11.
    ''' </summary>
    Private Sub LinkClearAdminsPrivileges12_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer
        If bIsConnected12 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            FrmConnection.ShowDialog()
            If Checker = False Then
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les privilèges d'administrateurs ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                ' The removal goes through axCZKEM12 for iMachineNumber12. On False the error code
                ' from that same control is shown.
                If axCZKEM12.ClearAdministrators(iMachineNumber12) = True Then
                    axCZKEM12.RefreshData(iMachineNumber12) 'the data in the device should be  refreshed
                    MsgBox("Tous les privilèges d'administrateurs ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Handler 12 reads Items(11), so all twelve rows must exist for this handler
                    ' to log.
                    Write_Mch("SUPP PRV", ListDevicesConnection.Items(11).SubItems(2).Text)
                Else
                    axCZKEM12.GetLastError(idwErrorCode)
                    MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
            Else
                Exit Sub
            End If
            ' Restores the cursor after either outcome, as every handler does before End If.
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
