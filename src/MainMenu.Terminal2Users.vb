' Drives the second attendance terminal through the axCZKEM2 control: it clears the terminal's
' attendance log, downloads its user list merged with personnel data from the database, uploads
' users from a grid, sets its clock and shows realtime events. Each device operation first checks
' bIsConnected2 and stops with a message if the terminal is not connected. Row 1 of
' ListDevicesConnection identifies this terminal: SubItems(2) is matched against log rows and
' passed to Write_Mch, and SubItems(7) is used as the company code. The link handlers set the
' shared CheckDevice to "2" before showing FrmPersInfos or FrmSendPersInfos, whose grids the
' download and upload methods fill and read.
Option Explicit On
Imports System.Net.Sockets
Imports CloudToolkitN6
Imports System.Data.OracleClient
Imports Microsoft.SqlServer
Imports Microsoft.Office.Interop
Imports System.Windows
Imports System.Data.OleDb
Imports System.Security.Cryptography

Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Shell

Imports AxMSTSCLib
Imports System.Reflection.Assembly
Imports Microsoft.Reporting.WinForms


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Vider pointage du Device"


    ''' <summary>
    ''' Deletion goes ahead only after three gates: the terminal is connected, FrmConnection leaves
    ''' the shared Checker flag True, and the user answers Yes.
    ''' </summary>
    Private Sub LinkClearGLog2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' The dialog's result is read only through Checker; any value other than True aborts
        ' before lvLogs or the device is touched.
        FrmConnection.ShowDialog()


        If Checker <> True Then
            Exit Sub
        End If


        If MsgBox("Êtes-vous sûr que vous voulez supprimer les pointages ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then

            Dim lv As ListViewItem

            If lvLogs.Items.Count <> 0 Then
                ' Iterating over a ToArray snapshot lets rows be removed without disturbing the
                ' enumeration of the live Items collection.
                For Each lv In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    ' Only log rows whose column 7 holds this terminal's identifier are removed,
                    ' so rows from other terminals stay. They are removed before ClearGLog runs,
                    ' so they disappear even if the device call later fails.
                    If lv.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then
                        lv.Remove()
                    End If
                Next
            End If

            ' Resets the realtime panel to its idle state: event list emptied, default image,
            ' label hidden, photo cleared.
            lbRTShow.Items.Clear()

            PnlRealTime.BackgroundImage = My.Resources.realtime128
            TxtLbl.Hide()
            PicPers.Image = Nothing

            Dim idwErrorCode As Integer
            ' The terminal is disabled while its log is cleared and re-enabled afterwards on both
            ' the success and the failure branch.
            axCZKEM2.EnableDevice(iMachineNumber2, False)

            If (axCZKEM2.ClearGLog(iMachineNumber2)) Then
                ' RefreshData makes the terminal reload its data after the clear, and Write_Mch
                ' records the action against this terminal's identifier.
                axCZKEM2.RefreshData(iMachineNumber2)
                MsgBox("Tous les pointages ont été supprimés de la machine", MsgBoxStyle.Information, My.Application.Info.Title)
                Write_Mch("SUPP PNT", ListDevicesConnection.Items(1).SubItems(2).Text)
            Else
                ' GetLastError fills idwErrorCode by reference; the code is only shown to the
                ' user.
                axCZKEM2.GetLastError(idwErrorCode)
                MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            axCZKEM2.EnableDevice(iMachineNumber2, True)
            Exit Sub

        Else
            Exit Sub

        End If
    End Sub

#End Region




#Region "Download Pers Infos"

    Private Sub LinkPersInfos2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub

        End If

        CheckDevice = "2"
        FrmPersInfos.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reads every user stored on the terminal and fills FrmPersInfos.lvPersInfos. ReadAllUserID
    ''' loads the users into the SDK's buffer, then each SSR_GetAllUserInfo call returns the next
    ''' user until it returns False. A user whose card number cannot be read with GetStrCardNumber
    ''' is skipped and gets no row.
    ''' </summary>
    Public Sub Download_Pers_Infos2()

        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub

        End If


        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim idwCardNumber As String = ""


        ' These fields are reset for every user so that values from the previous user never carry
        ' over when V_PERS has no matching row.
        Dim mat_pers As String = Nothing
        Dim sexe As String = Nothing
        Dim cin As String = Nothing
        Dim cod_dep As String = Nothing
        Dim cod_srv As String = Nothing
        Dim cod_shift As String = Nothing
        Dim dayoff As String = Nothing
        Dim ss9 As String = Nothing


        FrmPersInfos.lvPersInfos.Items.Clear()

        ' BeginUpdate is matched by EndUpdate on the early failure return and in the Finally
        ' block.
        FrmPersInfos.lvPersInfos.BeginUpdate()
        Me.Cursor = Cursors.WaitCursor


        axCZKEM2.EnableDevice(iMachineNumber2, False)
        ' If the buffer cannot be loaded, the device, the list and the cursor are restored before
        ' the error code is reported.
        If axCZKEM2.ReadAllUserID(iMachineNumber2) = False Then
            Dim idwErrorCode As Integer
            axCZKEM2.GetLastError(idwErrorCode)
            axCZKEM2.EnableDevice(iMachineNumber2, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If


        ' The Finally block closes the shared reader and re-enables the terminal even when a query
        ' throws partway through the loop.
        Try
        While (axCZKEM2.SSR_GetAllUserInfo(iMachineNumber2, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled))
            If (axCZKEM2.GetStrCardNumber(idwCardNumber)) Then


                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .Parameters.Clear()
                    ' In single-company mode the lookup is filtered by this terminal's company
                    ' code. In multi-company mode only the enroll id is used, and the company is
                    ' read back as an eighth column.
                    If Not My.Settings.multi_cmp_mode Then

                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                        .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(1).SubItems(7).Text)
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    Else
                        .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                        .Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                    End If
                End With

                ' ClassCon's command and reader are shared, so the reader must be closed before
                ' the next user's ExecuteReader.
                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                Dim cmp As String = Nothing
                mat_pers = Nothing
                sexe = Nothing
                cin = Nothing
                cod_dep = Nothing
                cod_srv = Nothing
                cod_shift = Nothing
                dayoff = Nothing

                ' If several rows match, the last one wins. If none match, the fields stay
                ' Nothing, and in multi-company mode the row's first column is empty.
                While ClassCon.SQLread.Read

                    mat_pers = ClassCon.SQLread(0).ToString
                    sexe = ClassCon.SQLread(1).ToString
                    cin = ClassCon.SQLread(2).ToString
                    cod_dep = ClassCon.SQLread(3).ToString
                    cod_srv = ClassCon.SQLread(4).ToString
                    cod_shift = ClassCon.SQLread(5).ToString
                    dayoff = ClassCon.SQLread(6).ToString

                    If My.Settings.multi_cmp_mode Then
                        cmp = ClassCon.SQLread(7).ToString
                    End If

                End While

                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()

                Dim itm As ListViewItem
                itm = New ListViewItem
                ' Resulting column order: company, mat_pers, enroll id, name, sex, cin, card,
                ' department, service, shift, day off, privilege, password, enabled, then one
                ' blank column.
                If Not My.Settings.multi_cmp_mode Then
                    itm.Text = ListDevicesConnection.Items(1).SubItems(7).Text
                Else
                    itm.Text = cmp
                End If


                itm.SubItems.Add(mat_pers)
                itm.SubItems.Add(sdwEnrollNumber.ToString)
                itm.SubItems.Add(sName)
                itm.SubItems.Add(sexe)
                itm.SubItems.Add(cin)
                itm.SubItems.Add(idwCardNumber)
                itm.SubItems.Add(cod_dep)
                itm.SubItems.Add(cod_srv)
                itm.SubItems.Add(cod_shift)
                itm.SubItems.Add(dayoff)
                itm.SubItems.Add(iPrivilege.ToString)
                itm.SubItems.Add(sPassword)

                ' The enabled flag is shown as French yes/no text; Send_Pers_Infos2 also tests for
                ' "Oui" when reading its own grid.
                If bEnabled = True Then
                    itm.SubItems.Add("Oui")
                Else
                    itm.SubItems.Add("Non")
                End If
                itm.SubItems.Add("")

                FrmPersInfos.lvPersInfos.Items.Add(itm)


            End If
        End While

        Finally
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM2.EnableDevice(iMachineNumber2, True)

        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region


#Region "Up Pers Infos"


    Private Sub LinkUploadPersInfos2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub

        End If
        CheckDevice = "2"
        FrmSendPersInfos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Uploads each row of FrmSendPersInfos.V_PERSDEPDataGridView to the terminal and writes True
    ''' or False into column 11 to record the outcome. The terminal is disabled, written, refreshed
    ''' and re-enabled for every row rather than once for the batch.
    ''' </summary>
    Public Sub Send_Pers_Infos2()

        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        For i As Integer = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1

            ' In Visual Basic a string compared with Nothing is equal when it is empty, so rows
            ' with an empty enroll id (column 3) or an empty privilege (column 7) are skipped.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
                Continue For
            End If


            ' The enroll id and the privilege are converted from text to Integer implicitly, so
            ' these cells must hold numbers.
            Dim sdwEnrollNumber As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
            Dim sName As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
            Dim idwCardNumber As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
            Dim iPrivilege As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString


            Dim sPassword As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
            Dim bEnabled As Boolean

            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If

            axCZKEM2.EnableDevice(iMachineNumber2, False)

            ' The card number is staged with SetStrCardNumber before SSR_SetUserInfo so that the
            ' write stores it with this user.
            axCZKEM2.SetStrCardNumber(idwCardNumber)

            If axCZKEM2.SSR_SetUserInfo(iMachineNumber2, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) Then ' upload user information to the device
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
            Else
                Dim idwErrorCode As Integer
                axCZKEM2.GetLastError(idwErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
            End If

            ' Progress is based on row position, including skipped rows. For example, with 4 rows,
            ' finishing index 1 gives (2 / 4) * 100 = 50.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = ((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100

            axCZKEM2.RefreshData(iMachineNumber2)
            axCZKEM2.EnableDevice(iMachineNumber2, True)

        Next
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

#End Region


#Region "Synchronisation"
    ''' <summary>
    ''' Uses the same connection check and Checker gate as the log clear. SetDeviceTime sets the
    ''' terminal clock to the PC's current time, without disabling the device first.
    ''' </summary>
    Private Sub LinkSynchronizeTime2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
        Dim idwErrorCode As Integer

        If bIsConnected2 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()

        If Checker <> True Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor


        If axCZKEM2.SetDeviceTime(iMachineNumber2) Then
            axCZKEM2.RefreshData(iMachineNumber2)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM2.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)

        End If
        Cursor = Cursors.Default


    End Sub

#End Region

#Region "realtimeEvent"
    ''' <summary>
    ''' The realtime handlers only append text to lbRTShow.
    ''' </summary>
    Private Sub axCZKEM3_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM3_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")

        ' An iUserID of -1 means verification failed; any other value is the matched user's id.
        If (iUserID <> -1) Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

#End Region

End Class
