' Moves staff records between the attendance terminal driven by axCZKEM20 and the application, and
' starts an import from an Access file. Download reads every user stored on the terminal, joins
' each one to V_PERS by enroll id through the shared ClassCon command and reader, and fills
' FrmPersInfos. Send goes the other way: it writes the rows of the FrmSendPersInfos grid to the
' terminal and marks each row's result. Every terminal action first checks bIsConnected20, and the
' terminal is switched off with EnableDevice while data is transferred.
Imports System.IO
Imports zkemkeeper

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "variable"

#End Region

#Region "ZK20"

    Public Sub Download_Pers_Infos20()
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        Dim sCardnumber As String = ""
        ' These buffers are filled once per terminal user and cleared again after each query, so
        ' they hold only the current user's database values.
        Dim strMatriculeDB As String = Nothing
        Dim strCodShift As String = Nothing
        Dim strSex As String = Nothing
        Dim strCin As String = Nothing
        Dim strCodDep As String = Nothing
        Dim strCodSce As String = Nothing
        Dim intDayoff As String = Nothing
        Dim strCodCmp As String = Nothing

        FrmPersInfos.lvPersInfos.Items.Clear()

        FrmPersInfos.lvPersInfos.BeginUpdate()

        Cursor = Cursors.WaitCursor

        ' The terminal stays disabled for the whole read and is re-enabled on every exit path: the
        ' error branch below, or the Finally block.
        axCZKEM20.EnableDevice(iMachineNumber20, False)
        ' ReadAllUserID loads the user table into the SDK, and SSR_GetAllUserInfo then walks it
        ' one user per call. This early return comes before the Try, so it must undo EnableDevice,
        ' BeginUpdate and the wait cursor itself.
        If axCZKEM20.ReadAllUserID(iMachineNumber20) = False Then
            Dim idwErrorCode As Integer
            axCZKEM20.GetLastError(idwErrorCode)
            axCZKEM20.EnableDevice(iMachineNumber20, True)
            FrmPersInfos.lvPersInfos.EndUpdate()
            Me.Cursor = Cursors.Default
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        Try
        While axCZKEM20.SSR_GetAllUserInfo(iMachineNumber20, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled)
            ' A user appears in the list only when GetStrCardNumber succeeds; a user whose call
            ' returns False is skipped entirely.
            If axCZKEM20.GetStrCardNumber(sCardnumber) Then
                ClassCon.mycommand.Connection = ClassCon.sqlcon
                ClassCon.mycommand.Parameters.Clear()
                ' In single-company mode the company code is taken from row 19 (the twentieth row)
                ' of ListDevicesConnection, column 7. In multi-company mode the code comes from
                ' V_PERS instead. The "?" parameters are bound by position, so the order in which
                ' they are added must match the SQL.
                If My.Settings.multi_cmp_mode = False Then
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("?", ListDevicesConnection.Items.Item(19).SubItems.Item(7).Text)
                    ClassCon.mycommand.Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                Else
                    ClassCon.mycommand.CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF,COD_SOC from V_PERS where enroll_id =?"
                    ClassCon.mycommand.Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                End If

                ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                ' The values are cleared before reading, so a user with no V_PERS match shows
                ' empty cells instead of the previous user's data.
                strMatriculeDB = Nothing
                strCodShift = Nothing
                strSex = Nothing
                strCin = Nothing
                strCodDep = Nothing
                strCodSce = Nothing
                intDayoff = Nothing
                strCodCmp = Nothing
                ' If several rows match the enroll id, the last row read wins.
                While ClassCon.SQLread.Read
                    strMatriculeDB = ClassCon.SQLread(0).ToString
                    strSex = ClassCon.SQLread(1).ToString
                    strCin = ClassCon.SQLread(2).ToString
                    strCodDep = ClassCon.SQLread(3).ToString
                    strCodSce = ClassCon.SQLread(4).ToString
                    strCodShift = ClassCon.SQLread(5).ToString
                    intDayoff = ClassCon.SQLread(6).ToString
                    If My.Settings.multi_cmp_mode Then strCodCmp = ClassCon.SQLread(7).ToString
                End While
                ClassCon.SQLread.Close()
                ClassCon.mycommand.Parameters.Clear()

                ' The column order must match lvPersInfos: company, matricule, enroll id, name,
                ' sex, CIN, card, department, service, shift, day off, privilege, password,
                ' enabled, and a blank last column.
                Dim itmX As New ListViewItem

                If My.Settings.multi_cmp_mode = False Then
                    itmX.Text = ListDevicesConnection.Items.Item(19).SubItems.Item(7).Text
                Else
                    itmX.Text = strCodCmp
                End If
                itmX.SubItems.Add(strMatriculeDB)
                itmX.SubItems.Add(sdwEnrollNumber.ToString)
                itmX.SubItems.Add(sName)
                itmX.SubItems.Add(strSex)
                itmX.SubItems.Add(strCin)
                itmX.SubItems.Add(sCardnumber)
                itmX.SubItems.Add(strCodDep)
                itmX.SubItems.Add(strCodSce)
                itmX.SubItems.Add(strCodShift)
                itmX.SubItems.Add(intDayoff)
                itmX.SubItems.Add(iPrivilege.ToString)
                itmX.SubItems.Add(sPassword)
                If bEnabled Then
                    itmX.SubItems.Add("Oui")
                Else
                    itmX.SubItems.Add("Non")
                End If
                itmX.SubItems.Add("")

                FrmPersInfos.lvPersInfos.Items.Add(itmX)
            End If
        End While

        Finally
        ' The Finally block also runs if a query throws mid-loop. It closes a reader left open, so
        ' the shared ClassCon connection can be used again, and it always re-enables the terminal.
        If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
        axCZKEM20.EnableDevice(iMachineNumber20, True)

        FrmPersInfos.lvPersInfos.EndUpdate()

        Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LinkUploadPersInfos20_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' CheckDevice is set before the modal dialog opens, so the shared value reads "20" while
        ' the dialog runs.
        CheckDevice = "20"
        FrmSendPersInfos.ShowDialog()
    End Sub

    Public Sub Send_Pers_Infos20()
        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        For index = 0 To FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count - 1

            ' Rows with an empty enroll id (cell 3) or privilege (cell 7) are skipped. In VB,
            ' comparing a string with Nothing treats Nothing as "", so empty cells match.
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(3).Value.ToString = Nothing Or FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(7).Value.ToString = Nothing Then
                Continue For
            End If

            ' Cell 3 text is converted to Integer implicitly and turned back into a string by CStr
            ' for SSR_SetUserInfo.
            Dim liEnrollNumber As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(3).Value.ToString
            Dim strName As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(4).Value.ToString
            Dim strCardnumber As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(6).Value.ToString
            Dim iPrivilege As Integer = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(7).Value.ToString
            Dim strPassword As String = FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(9).Value.ToString
            Dim bEnabled As Boolean
            If FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(10).Value.ToString = "Oui" Then
                bEnabled = True
            Else
                bEnabled = False
            End If

            ' The terminal is disabled and re-enabled around each row, not once for the whole
            ' batch.
            axCZKEM20.EnableDevice(iMachineNumber20, False)

            ' SetStrCardNumber stages the card, and the following SSR_SetUserInfo call stores it
            ' together with the user's other fields.
            axCZKEM20.SetStrCardNumber(strCardnumber)

            If axCZKEM20.SSR_SetUserInfo(iMachineNumber20, CStr(liEnrollNumber), strName, strPassword, iPrivilege, bEnabled) = True Then
                ' Cell 11 records per row whether the terminal accepted the user.
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(11).Value = True
            Else
                Dim iErrorCode As Integer
                axCZKEM20.GetLastError(iErrorCode)
                FrmSendPersInfos.V_PERSDEPDataGridView.Rows(index).Cells.Item(11).Value = False
            End If

            ' The progress bar shows the percentage of rows done. For example, index 4 of 10 rows
            ' gives (4+1)/10*100 = 50.
            FrmSendPersInfos.SendPersInfosProgressBar.Value = CInt((index + 1) / FrmSendPersInfos.V_PERSDEPDataGridView.Rows.Count * 100)

            ' RefreshData makes the terminal apply the user just written before it is re-enabled.
            axCZKEM20.RefreshData(iMachineNumber20)
            axCZKEM20.EnableDevice(iMachineNumber20, True)

        Next

        Cursor = Cursors.Default
    End Sub

    Private Sub LinkSettings20_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub LinkSynchronizeTime20_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Me.Refresh()

        Dim idwErrorCode As Integer

        If bIsConnected20 = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ' FrmConnection must leave Checker True, or the clock is not touched.
        FrmConnection.ShowDialog()

        If Not Checker Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' SetDeviceTime copies the PC clock to the terminal, and RefreshData applies it.
        If axCZKEM20.SetDeviceTime(iMachineNumber20) Then
            axCZKEM20.RefreshData(iMachineNumber20)
            MsgBox("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            axCZKEM20.GetLastError(idwErrorCode)
            MsgBox("L'opération a échoué,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        Cursor = Cursors.Default
    End Sub

#End Region

#Region "MDB"

    Private Sub CMSGeneralLogDataFromMdb_Click(sender As Object, e As EventArgs) Handles CMSGeneralLogDataFromMdb.Click
        Me.Refresh()

        Try
            ' These values come from the selected device row: company (column 7), device id
            ' (column 2), and column 8 minus one. For example, "3" becomes 2. With no row
            ' selected, SelectedIndices(0) throws, and the message box ends the handler.
            strIdCmp = ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems.Item(7).Text
            strIdDev = ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(2).Text
            strCountDev = CInt(CDbl(ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems.Item(8).Text) - 1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End Try

        ' blCheck is reset before the dialog, so the import goes on only if the dialog sets it
        ' True.
        blCheck = False

        FrmImportFromMdb.ShowDialog()

        If Not blCheck Then
            Exit Sub
        End If

        ' An unset path (empty or Nothing) and a path to a missing file each stop the import with
        ' their own message.
        If My.Settings.str_mdb_att = "" Or My.Settings.str_mdb_att = Nothing Then
            MsgBox("Svp sélectionner un fichier base de données.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        ElseIf File.Exists(My.Settings.str_mdb_att) = False Then
            MsgBox("Fichier base de données introuvable.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        ClassCon.Product_Activation()

        ' Product_Activation runs before any import, and a True ClassCon.BlCheck afterwards
        ' cancels it.
        If ClassCon.BlCheck Then Exit Sub

        ' The loading indicators and both counters are reset before the worker starts, so no
        ' values from a previous import remain.
        Pic1Loading.Image = My.Resources.Resources.arrowright24
        Pic2Loading.Image = Nothing

        Pic1A.Image = My.Resources.Resources.waitgif24

        Pic2B.Image = Nothing

        LblReadCount.Text = "0 ligne(s)"
        LblWriteCount.Text = "0/0 ligne(s)"

        ' The worker gets 0 as its argument. The toolbar stays disabled and the loading panel
        ' stays visible while the import runs in the background.
        BackgroundWorkerImportMdb.RunWorkerAsync(0)

        ToolStrip2.Enabled = False
        PnlLoading.Show()

    End Sub

#End Region

End Class
