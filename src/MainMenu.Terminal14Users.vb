' Moves staff records between the PC and the object axCZKEM14 (machine number iMachineNumber14)
' and sets that machine's clock. Download reads every user from the machine and joins each one to
' its V_PERS row through the shared mycommand, SQLread and sqlcon, then fills
' FrmPersInfos.lvPersInfos. Upload walks the FrmSendPersInfos grid, writes each row to the machine
' and records the result in the row. Every entry point first checks bIsConnected14. Download and
' upload disable the machine while they work and enable it again afterwards.
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.office.Interop.Excel
Imports System.Data.OleDb
Imports System.Data.OracleClient


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region " device download"

    ''' <summary>
    ''' Reads the machine's user table and builds one list-view row per user whose card number could
    ''' be read, adding the user's V_PERS fields.
    ''' </summary>
    Public Sub Download_Pers_Infos14()

        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If

        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilage As Integer
        Dim bEnabled As Boolean = False
        Dim strCardNo As String = ""

        Dim mcod_dep As String
        Dim mcod_srv As String
        Dim mmat_pers As String
        Dim msexe As String
        Dim mcin As String
        Dim mCOD_SHIFT As String
        Dim mDAYOFF As String

        Dim mycompanycode As String

        ' BeginUpdate stops repainting while rows are added, so every exit must reach EndUpdate:
        ' the failure branch below and the Finally block both call it.
        FrmPersInfos.lvPersInfos.Items.Clear()
        FrmPersInfos.lvPersInfos.BeginUpdate()


        Me.Cursor = Cursors.WaitCursor
        ' The machine stays disabled during the read; both the early return and the Finally block
        ' re-enable it.
        axCZKEM14.EnableDevice(iMachineNumber14, False)
        ' ReadAllUserID must succeed before SSR_GetAllUserInfo can walk the users; on failure the
        ' last error code is shown instead.
        If axCZKEM14.ReadAllUserID(iMachineNumber14) = False Then
            Dim idwErrorCode As Integer
            axCZKEM14.GetLastError(idwErrorCode)
            axCZKEM14.EnableDevice(iMachineNumber14, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Try
        ' Each call fills the ByRef variables with the next user and returns False after the last
        ' one, which ends the loop.
        While (axCZKEM14.SSR_GetAllUserInfo(iMachineNumber14, sdwEnrollNumber, sName, sPassword, iPrivilage, bEnabled))
            ' A user is listed only when GetStrCardNumber returns True, and strCardNo is then that
            ' user's card number.
            If axCZKEM14.GetStrCardNumber(strCardNo) = True Then
                mycommand.Connection = sqlcon
                mycommand.Parameters.Clear()

                ' In single-company mode the company code comes from row 13, subitem 7, of
                ' ListDevicesConnection. In multi-company mode it is read back as an eighth
                ' column. The ? placeholders are filled by position, so parameters must be added
                ' in that order.
                If My.Settings.multi_cmp_mode = False Then
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    mycommand.Parameters.AddWithValue("@COD_SOC", ListDevicesConnection.Items(13).SubItems(7).Text)
                    mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                Else
                    mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    mycommand.Parameters.AddWithValue("@enroll_id", sdwEnrollNumber.ToString)
                End If
                SQLread = mycommand.ExecuteReader
                ' These are reset for every user, so a user with no V_PERS match gets empty cells
                ' rather than the previous user's values.
                mycompanycode = Nothing
                mmat_pers = Nothing
                msexe = Nothing
                mcin = Nothing
                mcod_dep = Nothing
                mcod_srv = Nothing
                mCOD_SHIFT = Nothing
                mDAYOFF = Nothing
                ' If several V_PERS rows share the enroll id, the values of the last row read are
                ' kept.
                Do Until SQLread.Read = False
                    mmat_pers = SQLread.Item(0).ToString
                    msexe = SQLread.Item(1).ToString
                    mcin = SQLread.Item(2).ToString
                    mcod_dep = SQLread.Item(3).ToString
                    mcod_srv = SQLread.Item(4).ToString
                    mCOD_SHIFT = SQLread.Item(5).ToString
                    mDAYOFF = SQLread.Item(6).ToString
                    If My.Settings.multi_cmp_mode = True Then
                        mycompanycode = SQLread.Item(7).ToString
                    End If

                Loop
                ' The reader is closed before the next user's ExecuteReader runs on the same
                ' command and connection.
                SQLread.Close()
                mycommand.Parameters.Clear()

                ' Column order: company, mat_pers, enroll id, name, sexe, cin, card, cod_dep,
                ' cod_srv, COD_SHIFT, DAYOFF, privilege, password, Oui/Non for enabled, then an
                ' empty cell.
                Dim lvSendPersInfos As New ListViewItem

                If My.Settings.multi_cmp_mode = False Then
                    lvSendPersInfos.Text = ListDevicesConnection.Items(13).SubItems(7).Text
                Else
                    lvSendPersInfos.Text = mycompanycode
                End If

                lvSendPersInfos.SubItems.Add(mmat_pers)
                lvSendPersInfos.SubItems.Add(sdwEnrollNumber.ToString)
                lvSendPersInfos.SubItems.Add(sName)
                lvSendPersInfos.SubItems.Add(msexe)
                lvSendPersInfos.SubItems.Add(mcin)
                lvSendPersInfos.SubItems.Add(strCardNo)
                lvSendPersInfos.SubItems.Add(mcod_dep)
                lvSendPersInfos.SubItems.Add(mcod_srv)
                lvSendPersInfos.SubItems.Add(mCOD_SHIFT)
                lvSendPersInfos.SubItems.Add(mDAYOFF)
                lvSendPersInfos.SubItems.Add(iPrivilage.ToString)
                lvSendPersInfos.SubItems.Add(sPassword)
                If bEnabled Then
                    lvSendPersInfos.SubItems.Add("Oui")
                Else
                    lvSendPersInfos.SubItems.Add("Non")
                End If
                lvSendPersInfos.SubItems.Add("")

                FrmPersInfos.lvPersInfos.Items.Add(lvSendPersInfos)

            End If

        End While


        Finally
        ' Finally runs even if a query throws, so the reader is closed, the machine re-enabled and
        ' the list repainted in every case.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        axCZKEM14.EnableDevice(iMachineNumber14, True)

        FrmPersInfos.lvPersInfos.EndUpdate()
        Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

    'Upload Pers
#Region "Upload Pers datetimepicker View"

    ''' <summary>
    ''' Opens the upload dialog modally, and only when machine 14 is connected, after setting
    ''' CheckDevice to "14".
    ''' </summary>
    Private Sub LinkUploadPersInfos14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        CheckDevice = "14"
        FrmSendPersInfos.ShowDialog()

    End Sub

#End Region

    'Upload Pers
#Region "Upload Pers"

    ''' <summary>
    ''' Writes each usable grid row to the machine and stores True or False in cell 11 depending on
    ''' whether SSR_SetUserInfo succeeded.
    ''' </summary>
    Public Sub Send_Pers_Infos14()

        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor

        Dim idwErrorCode As Integer
        Dim sdwEnrollNumber As Integer
        Dim mcod_dep As String
        Dim strCardNo As String
        Dim sPassword As String
        Dim iPrivilage As Integer
        Dim bEnabled As Boolean
        For i = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1
            ' A row is skipped when the text of cell 3 (enroll id) or cell 7 (privilege) is empty.
            ' A skipped row gets no result flag and does not advance the progress bar.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString = Nothing Then
            Else
                ' The cell text is converted implicitly to the Integer enroll number.
                sdwEnrollNumber = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(3).Value.ToString
                ' Cell 4 is passed as the third argument of SSR_SetUserInfo, the position that
                ' SSR_GetAllUserInfo fills with the name during download.
                mcod_dep = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(4).Value.ToString
                strCardNo = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(6).Value.ToString
                iPrivilage = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(7).Value.ToString
                sPassword = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(9).Value.ToString
                If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(10).Value.ToString = "Oui" Then
                    bEnabled = True
                Else
                    bEnabled = False
                End If

                axCZKEM14.EnableDevice(iMachineNumber14, False)
                ' The card number is set before SSR_SetUserInfo so that it is stored with the user
                ' written next.
                axCZKEM14.SetStrCardNumber(strCardNo)

                If axCZKEM14.SSR_SetUserInfo(iMachineNumber14, sdwEnrollNumber, mcod_dep, sPassword, iPrivilage, bEnabled) Then
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = True
                Else
                    ' The error code is fetched but only the False flag in cell 11 reports the
                    ' failure.
                    axCZKEM14.GetLastError(idwErrorCode)
                    FrmSendPersInfos.V_PERSDEPDataGridView.Rows(i).Cells(11).Value = False
                End If

                ' Percent of rows passed, for example the 3rd row of 8 gives 3/8*100 = 37.5, and
                ' Math.Round makes that 38.
                FrmSendPersInfos.SendPersInfosProgressBar.Value = Math.Round(((i + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count) * 100)


                ' Each row is refreshed and the machine re-enabled separately, so it is disabled
                ' only while one row is being written.
                axCZKEM14.RefreshData(iMachineNumber14)

                axCZKEM14.EnableDevice(iMachineNumber14, True)
            End If

        Next i


        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Settings"

    Private Sub LinkSettings14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

    'Sycro Time
#Region "Synchronize Time"

    ''' <summary>
    ''' Sets the machine's clock after a connection check and the FrmConnection dialog. It goes on
    ''' only if Checker is True once the dialog closes.
    ''' </summary>
    Private Sub LinkSynchronizeTime14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Refresh()

        If bIsConnected14 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If

        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        End If

        Dim idwErrorCode As Integer

        Me.Cursor = Cursors.WaitCursor

        ' On success RefreshData is called before the confirmation message. On failure the last
        ' error code is shown.
        If axCZKEM14.SetDeviceTime(iMachineNumber14) Then
            axCZKEM14.RefreshData(iMachineNumber14)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            axCZKEM14.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " + idwErrorCode.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        End If

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "RTevent"
    ''' <summary>
    ''' Logs each finger event to lbRTShow.
    ''' </summary>
    Private Sub axCZKEM15_OnFinger()
        lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub axCZKEM15_OnVerify(ByVal iUserID As Integer)
        lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' An iUserID of -1 is logged as a failed verification; any other value is logged as the
        ' verified user id.
        If Not iUserID = -1 Then
            lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub
#End Region
End Class
