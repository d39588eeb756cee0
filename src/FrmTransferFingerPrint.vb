' Connects to a fingerprint terminal over TCP/IP through the zkemkeeper CZKEM client and moves
' users and fingerprint templates between the device and the lvDownload list. The list is the
' shared buffer in every flow. Download and import fill it with nine-column rows: ID, name, finger
' index, template, privilege, password, "Oui"/"Non" enabled, flag and card number. Upload and
' export read back only the checked rows. The connect button sets bIsConnected and iMachineNumber,
' which download and upload need first, and each device transfer disables the terminal before it
' starts and enables it again when it ends.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class FrmTransferFingerPrint

    ' the machine's client api has to be delegated at first
    Public axCZKEM1 As New zkemkeeper.CZKEM
    ''' <summary>
    ''' Set only from Connect_Net's result and cleared on disconnect; download and upload refuse to
    ''' run while it is False.
    ''' </summary>
    Private bIsConnected = False '   the return value of the device connected
    ''' <summary>
    ''' Stays 0 until a successful connect sets it to 1, and every later device call passes this
    ''' value.
    ''' </summary>
    Private iMachineNumber As Integer '   the serial number of the device, which should be unique.

    ''' <summary>
    ''' Works as a toggle whose state lives in the button text. "Connectée" means disconnect, and
    ''' any other text means connect. The IP, port, company-code and ping checks run first in both
    ''' directions, so a disconnect is also blocked when any of them fails.
    ''' </summary>
    Private Sub SplitBtnConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SplitBtnConnect.Click
        If TxtIP.Text = "" Or TxtPort.Text = "" Then
            MsgBox("Adresse IP et le port ne peut pas être nulle", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        '______________________________________________
        If MainMenu.ListDevicesConnection.Items(0).SubItems(2).Text = "" Or MainMenu.ListDevicesConnection.Items(0).SubItems(2).Text.Trim = "" Then
            ' Reads the first row of MainMenu.ListDevicesConnection, so that list must hold at
            ' least one item with three columns.
            MsgBox("Code Société et Code Machine ne peut pas être nulle", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' If Ping throws, for example on a malformed address, the exception is swallowed and the
        ' code goes on to try the connection anyway; only a ping that returns False stops it here.
        Try
            If My.Computer.Network.Ping(TxtIP.Text) Then
            Else
                MsgBox("S'il vous plaît vérifier la connexion réseau ou allumer la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Return
            End If
        Catch ex As Exception
        End Try


        Me.Cursor = Cursors.WaitCursor

        ' Disconnecting changes only the local flag and the button look; iMachineNumber keeps its
        ' last value.
        If SplitBtnConnect.Text = "Connectée" Then
            axCZKEM1.Disconnect()
            bIsConnected = False
            SplitBtnConnect.Text = "Déconnectée"
            SplitBtnConnect.Image = My.Resources.offline16
            SplitBtnConnect.ForeColor = Color.Red
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            ' The port text holds only digits because of TxtPort_KeyPress, and Convert.ToInt32
            ' turns it into the port number, e.g. "4370" becomes 4370.
            bIsConnected = axCZKEM1.Connect_Net(TxtIP.Text, Convert.ToInt32(TxtPort.Text))
            If bIsConnected = True Then

                '____________________ 
                SplitBtnConnect.Text = "Connectée"
                SplitBtnConnect.Image = My.Resources.online16
                SplitBtnConnect.ForeColor = Color.Green
                '_____________
                iMachineNumber = 1 '    In fact, when you are using the tcp/ip communication,this parameter will be ignored,that is any integer will all right.Here we use 1.

                If axCZKEM1.RegEvent(iMachineNumber, 65535) Then '   Here you can register the realtime events that you want to be triggered(the parameters 65535 means registering all)

                End If
            Else
                ' The code is read right after the failed Connect_Net, so it describes that
                ' failure.
                Dim idwErrorCode As Integer
                axCZKEM1.GetLastError(idwErrorCode) '   If the connection failed, you can ask the reason why by this way
                MsgBox("Pas de connexion avec la machine,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub btnDownloadTmp9_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub btnUpload9_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub


    Private Sub TxtIP_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtIP.KeyPress
        Dim intKey As Int16
        If e.KeyChar = Chr(1) Then ' Control-A?
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        intKey = Asc(e.KeyChar)
        ' InStr returns 0 when the character is not in the allowed set, e.g. typing "x" gives 0
        ' and the key is swallowed.
        If InStr("0123456789." & vbBack, Chr(intKey)) = 0 Then e.Handled = True
    End Sub

    Private Sub TxtPort_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPort.KeyPress
        Dim intKey As Int16
        If e.KeyChar = Chr(1) Then ' Control-A?
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        intKey = Asc(e.KeyChar)
        ' Same filter as the IP box but without '.', so the port can only be whole digits.
        If InStr("0123456789" & vbBack, Chr(intKey)) = 0 Then e.Handled = True
    End Sub

    Private Sub LinkPort_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPort.LinkClicked
        ' Fills in the default port so the user does not have to type it.
        TxtPort.Text = "4370"
    End Sub

    ''' <summary>
    ''' Rebuilds lvDownload from the device. It emits one row per user and finger that has a
    ''' template, so a user enrolled on fingers 0 and 6 yields two rows. A user with no template and
    ''' a card number yields one row only when the combo's second entry is chosen.
    ''' </summary>
    Private Sub BtnDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDownload.Click

        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If

        ' For production in mass, disable/enable the device is strongly advised.
        Dim iLastError As Integer    '   Record the errors occur in the pratice
        Dim idwErrorCode As Integer  '   Record the errors occur in reading/writing data/buffer
        '   From the memory or the flash.
        Dim sdwEnrollNumber As String = ""
        Dim sName As String = ""
        Dim sPassword As String = ""
        Dim iPrivilege As Integer
        Dim bEnabled As Boolean = False
        '_________________________________
        Dim iBackupNumber As Integer
        Dim iFlag As Integer
        '________________
        Dim sTmpData As String = ""
        Dim iTmpLength As Integer
        Dim iFingerIndex As Integer
        Dim iActive As Integer
        Dim sCardnumber As String = ""

        '____________________________________
        Dim Item As New ListViewItem("Items", 0)

        ' The list is cleared before reading, so a download always replaces imported or earlier
        ' rows rather than appending to them.
        lvDownload.Items.Clear()

        ' BeginUpdate and EndUpdate stop the list from repainting for each of the many rows added
        ' inside the loop.
        lvDownload.BeginUpdate()

        ' The device stays disabled from here until the re-enable after the loop; nothing between
        ' them leaves the method early.
        axCZKEM1.EnableDevice(iMachineNumber, False)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        axCZKEM1.ReadAllUserID(iMachineNumber) '   read all the users' information to the memory
        axCZKEM1.ReadAllTemplate(iMachineNumber) '   read all the users' fingerprint templates to the memory

        ' Each call moves to the next user in the buffer loaded above and returns False after the
        ' last one, which ends the loop.
        While axCZKEM1.SSR_GetAllUserInfo(iMachineNumber, sdwEnrollNumber, sName, sPassword, iPrivilege, bEnabled) '    gets all the users' information from the memory
            '________________________________________________________________________________ 
            For idwFingerIndex = 0 To 9    ' fingerprint index from 0 to 9
                sTmpData = "" : iFlag = 0    ' a finger without a template keeps none of the last template read
                ' Returns False for a finger with no template, and that case falls to the Else
                ' branch.
                If axCZKEM1.GetUserTmpExStr(iMachineNumber, sdwEnrollNumber, idwFingerIndex, iFlag, sTmpData, iTmpLength) Then   ' get the corresponding templates string and length from the memory
                    '_________________________________________________________
                    Item = lvDownload.Items.Add(sdwEnrollNumber.ToString)     ' iduser
                    Item.SubItems.Add(sName)                                   ' namepers
                    Item.SubItems.Add(idwFingerIndex.ToString)                                ' fingerprint
                    Item.SubItems.Add(sTmpData)                                ' fingerprint code
                    Item.SubItems.Add(iPrivilege.ToString)                     ' Privilège
                    Item.SubItems.Add(sPassword)                               ' Mot de passe
                    If bEnabled = True Then                                    ' Disponibilité
                        Item.SubItems.Add("Oui")
                    Else
                        Item.SubItems.Add("Non")
                    End If
                    Item.SubItems.Add(iFlag.ToString)                          ' l'index du fichier d'empreintes

                    ' Upload and export both read column 8 of every row, so each row added here
                    ' gets all nine columns in the order of the lvDownload headers, with an empty
                    ' card number when none is returned.
                    If axCZKEM1.GetStrCardNumber(sCardnumber) Then             ' numcarte
                        Item.SubItems.Add(sCardnumber)
                    Else
                        Item.SubItems.Add("")
                    End If

                Else
                    ' With the second option chosen, a user gets a row here only at finger index 0
                    ' and only when a card number is returned. Card- or password-only users then
                    ' appear once, with an empty template and flag 0, even if they also have
                    ' templates at other fingers.
                    If CmbUsersInfos.SelectedIndex = 1 Then
                        ' AndAlso checks the card number first and the finger index after it, and
                        ' only finger 0 can add a row, so such a user is listed once and not ten
                        ' times.
                        If axCZKEM1.GetStrCardNumber(sCardnumber) AndAlso idwFingerIndex = 0 Then
                            Item = lvDownload.Items.Add(sdwEnrollNumber.ToString)     ' idpers 
                            Item.SubItems.Add(sName)                                   ' namepers
                            Item.SubItems.Add(idwFingerIndex.ToString)                                ' fingerprint
                            Item.SubItems.Add(sTmpData)                                ' fingerprint code
                            Item.SubItems.Add(iPrivilege.ToString)                     ' Privilège
                            Item.SubItems.Add(sPassword)                               ' Mot de passe
                            If bEnabled = True Then                                    ' Disponibilité
                                Item.SubItems.Add("Oui")
                            Else
                                Item.SubItems.Add("Non")
                            End If
                            Item.SubItems.Add(iFlag.ToString)                          ' l'index du fichier d'empreintes
                            Item.SubItems.Add(sCardnumber)
                        End If
                    End If

                End If
            Next

        End While

        ' EndUpdate comes before the device is re-enabled, and the rows then show all at once.
        lvDownload.EndUpdate()

        axCZKEM1.EnableDevice(iMachineNumber, True)

        ' Every row starts checked, so a following upload or export takes all of them unless the
        ' user unchecks some.
        If Not lvDownload.Items.Count = 0 Then
            For Each Ele As ListViewItem In lvDownload.Items
                Ele.Checked = True
            Next
        End If
        ' The group title shows the row count, e.g. 12 rows gives "Les empreintes(12)"; rows are
        ' counted, not distinct users.
        GroupBox3.Text = "Les empreintes" & "(" & lvDownload.Items.Count & ")"
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Writes each checked row back to the connected device as a user plus one template. A user
    ''' listed on several rows is written once per row, and each write adds that row's finger. Any
    ''' failure stops at that row and leaves the earlier rows already written.
    ''' </summary>
    Private Sub BtnUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnUpload.Click

        If bIsConnected = False Then
            MsgBox("S'il vous plaît connecter d'abord la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        '____________________________________________
        If lvDownload.Items.Count = 0 Then
            MsgBox("Pas de données", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return
        End If
        '_______________________________________________

        Dim Item As ListViewItem

        Dim vdwEnrollNumber As String
        Dim vName As String = ""
        Dim vPassword As String = ""
        Dim vTmpData As String = ""
        Dim vFingerIndex As Integer
        Dim vPrivilege As Integer
        Dim vActivation As String = ""
        Dim vEnabled As Boolean = False

        Dim vFlag As Integer
        Dim sCardnumber As String = ""


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        axCZKEM1.EnableDevice(iMachineNumber, False)

        ' Add New User to the memory
        Item = New ListViewItem

        Dim TotalFP As Integer
        ' Unchecked rows are skipped entirely and are neither parsed nor counted.
        For Each Item In lvDownload.Items
            ' with device is 1_index template base
            ' with database  is 0_index template base



            If Item.Checked = True Then
                ' The count goes up before the row is parsed or written, and it is shown only when
                ' the whole loop finishes.
                TotalFP += 1
                ' The ID is sent as its text, as SSR_SetUserInfo takes it, so "007" stays "007".
                ' A finger index, privilege or flag that is not a number stops the loop at that
                ' row like a failed write below: the error is shown and the device re-enabled.
                Try
                    vdwEnrollNumber = Item.SubItems(0).Text.Trim
                    vName = Item.SubItems(1).Text.Trim
                    vFingerIndex = Convert.ToInt32(Item.SubItems(2).Text.Trim)
                    vTmpData = Item.SubItems(3).Text.Trim
                    vPrivilege = Convert.ToInt32(Item.SubItems(4).Text.Trim)
                    vPassword = Item.SubItems(5).Text.Trim
                    vActivation = Item.SubItems(6).Text.Trim
                    vFlag = Convert.ToInt32(Item.SubItems(7).Text.Trim)
                    sCardnumber = Item.SubItems(8).Text.Trim
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                    axCZKEM1.EnableDevice(iMachineNumber, True)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Return
                End Try

                ' Only the exact text "Oui" enables the user; "Non", blank or any other value
                ' uploads the user as disabled.
                If vActivation = "Oui" Then
                    vEnabled = True
                Else
                    vEnabled = False
                End If

                ' Runs before SSR_SetUserInfo on every row, so the card number is set ahead of
                ' each user write; an empty card column passes an empty string.
                axCZKEM1.SetStrCardNumber(sCardnumber)            ' SimpleEnroll-Upadate-1

                ' The template is written only when the user write succeeds, and the result of
                ' SetUserTmpExStr is not checked, so a rejected template does not stop the loop.
                If axCZKEM1.SSR_SetUserInfo(iMachineNumber, vdwEnrollNumber, vName, vPassword, vPrivilege, vEnabled) Then
                    axCZKEM1.SetUserTmpExStr(iMachineNumber, vdwEnrollNumber, vFingerIndex, vFlag, vTmpData)
                Else
                    Dim dwErrorCode As Integer
                    axCZKEM1.GetLastError(dwErrorCode) '   If the operation failed, you can ask the reason why by this way
                    MsgBox("L'opération a échoué,Code d'erreur = " & dwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    axCZKEM1.EnableDevice(iMachineNumber, True)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Return
                End If
            End If

        Next

        '_______________________________________
        axCZKEM1.RefreshData(iMachineNumber)
        ' Re-enabled only after RefreshData, so the device applies the written data before it is
        ' back in use.
        axCZKEM1.EnableDevice(iMachineNumber, True)
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' The total counts the checked rows, e.g. 5 checked rows gives "Total : 5", whether or not
        ' each template write was accepted.
        MsgBox("Empreintes envoyées avec succès," & " Total : " & TotalFP.ToString, MsgBoxStyle.Information, My.Application.Info.Title)

    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reuses the connect handler to disconnect when the form closes while connected; sender and e
    ''' are Nothing, which that handler never reads.
    ''' </summary>
    Private Sub FrmTransferFingerPrint_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If SplitBtnConnect.Text = "Connectée" Then
            SplitBtnConnect_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Runs on both activation and deactivation, and any exception is ignored so focus changes
    ''' never raise an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads a '#'-separated .log file into lvDownload, one line per row. It accepts only files
    ''' whose name starts with "FP", which matches the names BtnExport_Click writes. All rows are
    ''' checked afterward, just as after a download.
    ''' </summary>
    Private Sub BtnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnImport.Click

        Dim dlg As New OpenFileDialog()

        dlg.Title = "Ajouter un fichier log"
        dlg.FileName = ""
        dlg.Filter = "Fichiers log (*.log)|*.log"
        dlg.RestoreDirectory = True

        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The prefix check is case-sensitive and ignores the extension, e.g. "FP-x.log"
                ' passes and "fp-x.log" is refused.
                If Path.GetFileNameWithoutExtension(dlg.FileName).StartsWith("FP") Then

                    Dim Item As New ListViewItem("Items", 0)

                    ' The list is cleared before the file is checked, so a missing file leaves it
                    ' empty.
                    lvDownload.Items.Clear()

                    If File.Exists(dlg.FileName) Then
                        Dim vLines As String() = File.ReadAllLines(dlg.FileName)


                        For Each vLine As String In vLines


                            ' A line must give at least nine fields, and fields past the ninth are
                            ' ignored. A '#' inside a name or template adds an extra field and
                            ' shifts every later column.
                            Dim vItems() As String = vLine.Split(New Char() {"#"c})

                            With lvDownload

                                ' A blank or short line makes a missing vItems index throw. The
                                ' Catch below shows the message, and the rows read before that
                                ' line stay in the list.
                                .Items.Add(vItems(0))
                                With .Items(.Items.Count - 1).SubItems
                                    .Add(vItems(1))
                                    .Add(vItems(2))
                                    .Add(vItems(3))
                                    .Add(vItems(4))
                                    .Add(vItems(5))
                                    .Add(vItems(6))
                                    .Add(vItems(7))
                                    .Add(vItems(8))

                                End With
                            End With

                        Next

                    End If

                Else
                    MsgBox("Ajouter seulement les fichiers d'empreintes", MsgBoxStyle.Critical, "Attention")
                End If

            Catch ex As Exception
                ' Rows added before the error are kept and are still checked and counted below.
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)

            End Try
        End If

        ' Also runs when the dialog is cancelled, so the rows already in the list are rechecked
        ' and the count is refreshed.
        If Not lvDownload.Items.Count = 0 Then
            For Each Ele As ListViewItem In lvDownload.Items
                Ele.Checked = True
            Next
        End If
        GroupBox3.Text = "Les empreintes" & "(" & lvDownload.Items.Count & ")"
    End Sub

    ''' <summary>
    ''' Writes the checked rows to a new file in the chosen folder, one line per row with the nine
    ''' columns joined by '#', in the same layout BtnImport_Click reads back.
    ''' </summary>
    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExport.Click
        If lvDownload.Items.Count = 0 Then
            MessageBox.Show("Pas de données", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Dim dlg As New FolderBrowserDialog
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The name is "FP-", the company label, then the date as year.month.day and the
                ' time as hour.minute.second. PadLeft makes every part after the year two digits,
                ' e.g. month 3 is written "03" and second 7 is written "07".
                Dim vFN As String = "FP-" & MainMenu.LblCompany.Text & "-" & Today.Year & "." & Today.Month.ToString.PadLeft(2, "0") & "." & Today.Day.ToString.PadLeft(2, "0") & "-" & TimeOfDay.Hour.ToString.PadLeft(2, "0") & "." & TimeOfDay.Minute.ToString.PadLeft(2, "0") & "." & TimeOfDay.Second.ToString.PadLeft(2, "0")
                ' The full path is kept in ClassCon.myExportFile as well as being used for the
                ' writer here.
                ClassCon.myExportFile = dlg.SelectedPath & "\" & vFN & ".log"
                Dim sw As New StreamWriter(ClassCon.myExportFile)
                For Each itemx As ListViewItem In lvDownload.Items
                    If itemx.Checked = True Then
                        ' Column 0 comes from itemx.Text and columns 1 to 8 from SubItems, so
                        ' every row must have all nine columns, as download and import create
                        ' them.
                        sw.WriteLine(itemx.Text & "#" & itemx.SubItems(1).Text & "#" & itemx.SubItems(2).Text & "#" & itemx.SubItems(3).Text & "#" & itemx.SubItems(4).Text & "#" & itemx.SubItems(5).Text & "#" & itemx.SubItems(6).Text & "#" & itemx.SubItems(7).Text & "#" & itemx.SubItems(8).Text)
                    End If
                Next
                ' An exception inside the loop skips this Close and goes straight to the Catch
                ' message.
                sw.Close()
                MessageBox.Show("Empreintes exportés avec succès", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Index 1 makes the download also list card users without templates unless the user picks
    ''' another entry.
    ''' </summary>
    Private Sub FrmTransferFingerPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CmbUsersInfos.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Checks every row, so the next upload or export takes the whole list.
    ''' </summary>
    Private Sub LinkSelectAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSelectAll.LinkClicked
        If Not lvDownload.Items.Count = 0 Then
            For Each Ele As ListViewItem In lvDownload.Items
                Ele.Checked = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every row; an upload then sends nothing but still reports "Total : 0".
    ''' </summary>
    Private Sub LinkSelectNone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSelectNone.LinkClicked
        If Not lvDownload.Items.Count = 0 Then
            For Each Ele As ListViewItem In lvDownload.Items
                Ele.Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Holds the header currently marked with a "&gt; " or "&lt; " prefix, which lets the next
    ''' click know the column and direction of the last sort.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader
    ''' <summary>
    ''' Sorts by the clicked column and flips direction on repeated clicks. The arrow prefix in the
    ''' header text records the current direction.
    ''' </summary>
    Private Sub lvDownload_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDownload.ColumnClick
        If lvDownload.Items.Count = 0 Then Return
        '_______________________
        Dim new_sorting_column As ColumnHeader = lvDownload.Columns(e.Column)
        Dim sort_order As SortOrder

        ' Determine what the last sort order was and
        ' sort in the opposite order.    
        If m_SortingColumn Is Nothing Then
            sort_order = SortOrder.Ascending
        Else
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' The old header's two-character prefix is removed before the new one is added.
                ' For example, clicking "Nom" gives "> Nom" and an ascending sort, clicking it
                ' again sees "> " and gives "< Nom" descending, and clicking a third time goes
                ' back to ascending.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                ' A new column. Sort ascending.
                sort_order = SortOrder.Ascending
            End If
            '____________________________________
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        ' Save the new sort column.
        m_SortingColumn = new_sorting_column
        '___________________________________________________
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' ListViewItemComparer gets the column index and direction, and Sort then reorders the
        ' rows at once.
        lvDownload.ListViewItemSorter = New ListViewItemComparer(e.Column, sort_order)
        lvDownload.Sort()
    End Sub

    ''' <summary>
    ''' Digits only, because the search matches either the ID column or the finger index column.
    ''' </summary>
    Private Sub TxtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSearch.KeyPress
        Dim intKey As Int16
        If e.KeyChar = Chr(1) Then ' Control-A?
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        intKey = Asc(e.KeyChar)
        If InStr("0123456789" & vbBack, Chr(intKey)) = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' In VB an empty string equals Nothing, so clearing the box disables the search link and
    ''' removes any earlier "introuvable" error.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If Not TxtSearch.Text = Nothing Then
            LinkSearch.Enabled = True
        Else
            LinkSearch.Enabled = False
            ErrorProvider1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Enter starts a search only when the box holds text, which is the same condition that enables
    ''' the link.
    ''' </summary>
    Private Sub TxtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter

                If LinkSearch.Enabled = True Then
                    LinkSearch_LinkClicked(Nothing, Nothing)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' FindItem returns the first matching row index, or -1 to show the error beside the search
    ''' box.
    ''' </summary>
    Private Sub LinkSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSearch.LinkClicked
        Dim n As Integer = FindItem(lvDownload, TxtSearch.Text) ' recherche

        If Not n = -1 Then
            lvDownload.Items(n).Selected = True
            lvDownload.Focus()
            lvDownload.SelectedItems(0).EnsureVisible()
            ErrorProvider1.Clear()
        Else
            ErrorProvider1.SetError(TxtSearch, "ID Personnel introuvable")
        End If
    End Sub

    ''' <summary>
    ''' Compares the trimmed search text against the trimmed ID column and then the finger index
    ''' column of each row in order. It returns the first match, so searching "3" returns the first
    ''' row whose ID is "3" or whose finger index is 3.
    ''' </summary>
    Private Function FindItem(ByVal LV As ListView, ByVal TextToFind As String) As Integer
        Dim myItem As Integer = 0


        For i As Integer = 0 To LV.Items.Count - 1
            If Trim(LV.Items(i).Text) = Trim(TextToFind) Then Return i

            ' The loop runs only for index 2, the finger index column, so no other sub-item is
            ' searched.
            For e As Integer = 2 To 2
                If Trim(LV.Items(i).SubItems(e).Text) = Trim(TextToFind) Then Return i
            Next
        Next
        Return -1
    End Function
End Class
