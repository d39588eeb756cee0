Imports System.Data.OleDb
Imports CloudToolkit
Imports System.Runtime.InteropServices

Partial Public Class MainMenu
    Inherits Form

    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Turns off the check that throws when a control is touched from a thread other than the
        ' one that created it, so code running off the UI thread can set these controls directly.
        Control.CheckForIllegalCrossThreadCalls = False
        PnlLoading.Dock = DockStyle.Fill
        PnlVirtualDevice.Height = 50
        Me.Text = My.Application.Info.Title
        TxtTitle.Text = My.Application.Info.Title & " " & String.Format("Version {0}", "{" & My.Application.Info.Version.ToString(2) & "}")
        TxtCopyright.Text = My.Application.Info.Copyright
        NotifyIcon1.Text = My.Application.Info.Title & " " & String.Format("Version {0}", "{" & My.Application.Info.Version.ToString(2) & "}") & " " & My.Application.Info.Copyright
        ' Long date in capitals on the first line and short time on the second; rtTimer_Tick
        ' rebuilds the same text each minute.
        LblDateTime.Text = Today.ToLongDateString.ToUpper & vbCrLf & TimeOfDay.ToShortTimeString

        ' Fills the TblSociete table of EnrollPntDataSet through its table adapter before any
        ' company-dependent text is read further down.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)

        ' Contains is case-sensitive and matches anywhere in the key, so a key with "TR" in any
        ' position takes the beta branch and a lowercase "tr" does not.
        If My.Settings.product_key.Contains("TR") = True Then
            Me.PicBeta.Image = Global.StaffManager.My.Resources.Resources.Vbeta
            LinkActivate.Show() : PicBetaActivation.Show()
        Else
            Me.PicBeta.Image = Global.StaffManager.My.Resources.Resources.Logo_Priteno_new
            ' Only the non-beta branch lets the title picture fill its panel; the beta branch
            ' instead shows the activation link and picture.
            Me.PicPanelTitle.Dock = DockStyle.Fill
        End If


        ' For a String, = Nothing is true for both Nothing and "", so an empty setting is also
        ' replaced. In a single-line If the colon-joined Save belongs to the If, so settings are
        ' saved only when a default was written.
        If My.Settings.str_speed_screensaver = Nothing Then My.Settings.str_speed_screensaver = "60" : My.Settings.Save()

        ' Three modes are handled: 0 enables the attendance features, while 1 and 2 disable the
        ' same five configuration and personnel items. Any other value leaves these controls as
        ' the designer set them but still hides the items below.
        If My.Settings.plat_form = 0 Then
            '/* Controled Access
            LinkLabel1.Enabled = True
            ' Mode 0 sets these items to enabled explicitly; no later line in this method disables
            ' them again, though Privileges runs afterwards.
            ToolStripMenuItem22.Enabled = True
            ToolStripMenuItem2.Enabled = True
            ToolStripMenuItem24.Enabled = True
            ToolStripMenuItem23.Enabled = True
            CmdTransferToDB.Enabled = True
            BordereauMensuelDePrésenceToolStripMenuItem.Enabled = True
            FichecollectivedepointageToolStripMenuItem.Enabled = True
            RécapitulatifMensuelDePrésenceToolStripMenuItem.Enabled = True
            RapportDétailléDePonctualitéToolStripMenuItem.Enabled = True
            FicheIndividuelleDePointageToolStripMenuItem.Enabled = True
            AvertissementToolStripMenuItem.Enabled = True
            CmdPointagesBrut.Enabled = True

        ElseIf My.Settings.plat_form = 1 Then
            '/* Only Time Conter 
            CmdConfig.Enabled = False
            ToolStripMenuItem21.Enabled = False
            CMSPersInfos.Enabled = False
            CMSUploadPersInfos.Enabled = False
            LinkLabel1.Enabled = False
        ElseIf My.Settings.plat_form = 2 Then
            '/* Only Visitor Log
            CmdConfig.Enabled = False
            ToolStripMenuItem21.Enabled = False
            CMSPersInfos.Enabled = False
            CMSUploadPersInfos.Enabled = False
            LinkLabel1.Enabled = False
        End If

        ' Any non-zero plat_form hides the attendance report items and their separator, not only
        ' modes 1 and 2.
        If My.Settings.plat_form <> 0 Then
            '/* hide button pointage 
            BordereauMensuelDePrésenceToolStripMenuItem.Visible = False
            FichecollectivedepointageToolStripMenuItem.Visible = False
            RécapitulatifMensuelDePrésenceToolStripMenuItem.Visible = False
            RapportDétailléDePonctualitéToolStripMenuItem.Visible = False
            FicheIndividuelleDePointageToolStripMenuItem.Visible = False
            CmdPointagesBrut.Visible = False
            ToolStripSeparator7.Visible = False
            ToolStripMenuItem14.Visible = False
        End If
        ' Starts the idle counter that TmrScreensaver_Tick increments; the counter itself lives in
        ' ClassCon.intInc and is not reset here.
        TmrScreensaver.Start()

        ' Same Nothing-or-empty default rule as the screensaver speed: 15 devices and a matricule
        ' length of 4, each saved only when written.
        If My.Settings.str_devices_count = Nothing Then My.Settings.str_devices_count = "15" : My.Settings.Save()
        If My.Settings.matricule_length = Nothing Then My.Settings.matricule_length = "4" : My.Settings.Save()

        ' Repaints the form synchronously before the device connection calls that follow.
        Me.Refresh()

        ' Each row below is handled the same way. Subitem 9 equal to "True" selects the row and
        ' calls its connect handler. Subitem 10 also "True" starts real-time monitoring. The match
        ' is exact and case-sensitive, so "true" is ignored. Row n uses the handlers numbered n+1,
        ' and only the first 20 rows are handled. Connect handlers receive Nothing for both sender and
        ' e; log handlers get the CMSGeneralLogData item, whose Name picks the whole-log read.
        If ListDevicesConnection.Items.Count >= 1 Then

            If ListDevicesConnection.Items(0).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(0).Selected = True
                ' The row is selected just before its connect handler is called, and the selection
                ' is left in place afterwards.
                SplitBtnConnect_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(0).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(0).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 2 Then

            If ListDevicesConnection.Items(1).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(1).Selected = True
                SplitBtnConnect2_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(1).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(1).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData2_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 3 Then

            If ListDevicesConnection.Items(2).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(2).Selected = True
                SplitBtnConnect3_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(2).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(2).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData3_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 4 Then

            If ListDevicesConnection.Items(3).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(3).Selected = True
                SplitBtnConnect4_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(3).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(3).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData4_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 5 Then

            If ListDevicesConnection.Items(4).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(4).Selected = True
                SplitBtnConnect5_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(4).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(4).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData5_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 6 Then

            If ListDevicesConnection.Items(5).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(5).Selected = True
                SplitBtnConnect6_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(5).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(5).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData6_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 7 Then

            If ListDevicesConnection.Items(6).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(6).Selected = True
                SplitBtnConnect7_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(6).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(6).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData7_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 8 Then

            If ListDevicesConnection.Items(7).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(7).Selected = True
                SplitBtnConnect8_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(7).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(7).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData8_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 9 Then

            If ListDevicesConnection.Items(8).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(8).Selected = True
                SplitBtnConnect9_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(8).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(8).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData9_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 10 Then

            If ListDevicesConnection.Items(9).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(9).Selected = True
                SplitBtnConnect10_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(9).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(9).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData10_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 11 Then

            If ListDevicesConnection.Items(10).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(10).Selected = True
                SplitBtnConnect11_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(10).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(10).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData11_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 12 Then

            If ListDevicesConnection.Items(11).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(11).Selected = True
                SplitBtnConnect12_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(11).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(11).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData12_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 13 Then

            If ListDevicesConnection.Items(12).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(12).Selected = True
                SplitBtnConnect13_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(12).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(12).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData13_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 14 Then

            If ListDevicesConnection.Items(13).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(13).Selected = True
                SplitBtnConnect14_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(13).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(13).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData14_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 15 Then

            If ListDevicesConnection.Items(14).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(14).Selected = True
                SplitBtnConnect15_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(14).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(14).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData15_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 16 Then

            If ListDevicesConnection.Items(15).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(15).Selected = True
                SplitBtnConnect16_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(15).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(15).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData16_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 17 Then

            If ListDevicesConnection.Items(16).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(16).Selected = True
                SplitBtnConnect17_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(16).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(16).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData17_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 18 Then

            If ListDevicesConnection.Items(17).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(17).Selected = True
                SplitBtnConnect18_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(17).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(17).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData18_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 19 Then

            If ListDevicesConnection.Items(18).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(18).Selected = True
                SplitBtnConnect19_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(18).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(18).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData19_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        If ListDevicesConnection.Items.Count >= 20 Then

            If ListDevicesConnection.Items(19).SubItems(9).Text = "True" Then
                ListDevicesConnection.Items(19).Selected = True
                SplitBtnConnect20_Click(Nothing, Nothing)
            End If

            If ListDevicesConnection.Items(19).SubItems(9).Text = "True" AndAlso ListDevicesConnection.Items(19).SubItems(10).Text = "True" Then  'RealTimeMonitor
                LinkGeneralLogData20_LinkClicked(CMSGeneralLogData, Nothing)
            End If
        End If

        ' Set only after every auto-connect and log call above has returned, so those handlers run
        ' with GetMessageBox at its earlier value.
        GetMessageBox = True
        ' Called last, so any control that Privileges changes ends with its setting rather than
        ' the plat_form settings made above.
        Privileges()
        ' Uses whatever LblCompany shows at the end of Load; a label reading Main gives
        ' "RPT-ERRORS-Main".
        strPath = "RPT-ERRORS" & "-" & LblCompany.Text

    End Sub

    Private Sub LinkCancelAsync_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCancelAsync.LinkClicked
        ' Asks for confirmation first; a No answer leaves the import running.
        If MsgBox("Êtes-vous sûr que vous voulez annuler l'opération ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
            ' CancelAsync is requested only when the worker is running and allows cancellation. It
            ' only sets CancellationPending, so the import stops only where its DoWork code checks
            ' that flag.
            If ImportFromFileBackgroundWorker.IsBusy = True AndAlso ImportFromFileBackgroundWorker.WorkerSupportsCancellation = True Then ImportFromFileBackgroundWorker.CancelAsync()
        End If
    End Sub
    ''' <summary>
    ''' The sort direction is stored in the header text: "&gt; " marks ascending and "&lt; " marks
    ''' descending. m_SortingColumn keeps the header that holds the marker between clicks.
    ''' </summary>
    Private Sub lvLogs_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvLogs.ColumnClick

        ' For an Integer, = Nothing means zero, so clicks on an empty list change neither headers
        ' nor sorting.
        If lvLogs.Items.Count = Nothing Then Exit Sub
        Dim clickedCol As ColumnHeader = lvLogs.Columns(e.Column)
        Dim newSortOrder As SortOrder

        ' The first click on any column always sorts ascending.
        If m_SortingColumn Is Nothing Then
            newSortOrder = SortOrder.Ascending
        Else
            If clickedCol.Equals(m_SortingColumn) Then
                ' A second click on the same column toggles it. "> Date" becomes descending, while
                ' "< Date" goes back to ascending.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    newSortOrder = SortOrder.Descending
                Else
                    newSortOrder = SortOrder.Ascending
                End If
            Else
                newSortOrder = SortOrder.Ascending
            End If
            ' Strips the two-character marker from the previous header before the marker moves.
            ' Without this, headers would collect prefixes such as "> > Date".
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        m_SortingColumn = clickedCol

        If newSortOrder = SortOrder.Ascending Then
            ' Example sequence: click Date gives "> Date"; click it again gives "< Date"; then
            ' click Name, which turns Date back to "Date" and Name to "> Name".
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If


        ' The comparer gets the clicked column index and the new direction, then Sort reorders the
        ' items with it.
        lvLogs.ListViewItemSorter = New ListViewItemComparer(e.Column, newSortOrder)
        lvLogs.Sort()
    End Sub
    ''' <summary>
    ''' The posted delegate calls the base OnShown, which raises Shown, on a later pass of the
    ''' message loop. As a result the MainMenu_Shown handler only runs once Load and the Show call
    ''' have completed.
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        ' Shown is raised once the code that showed the form has returned (as Windows does; Mono
        ' raises it inside Show).
        BeginInvoke(New Action(Sub() MyBase.OnShown(e)))
    End Sub

    Private Sub MainMenu_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The calendar check applies only to mode 0, matching the attendance features enabled in
        ' Load.
        If My.Settings.plat_form = 0 Then

            Dim CountRes As Integer
            ' Runs on the command and connection shared through ClassCon, so this query and any
            ' other user of them take turns on the same objects.
            ClassCon.mycommand.Connection = ClassCon.sqlcon
            ' Integer & "001" concatenates as text, giving the year's digits followed by 001 as
            ' the day code, which is then compared to COD_JOUR.
            ClassCon.mycommand.CommandText = "select COUNT(MAT_PERS) from TblCalendar where COD_JOUR=" & Today.Year & "001"
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            While ClassCon.SQLread.Read
                ' COUNT returns a single row; the string is converted back to Integer on
                ' assignment, so CountRes ends up holding that count.
                CountRes = ClassCon.SQLread(0).ToString
            End While
            ' Closes the reader so the shared command and connection can run the next query.
            ClassCon.SQLread.Close()

            ' Compares the Integer with the string "0" after conversion, so this is true when no
            ' calendar row exists for the year's first day code.
            If CountRes = "0" Then
                If MsgBox("Calendrier manqué pour l'année actuelle voulez-vous l'initialiser maintenant ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Initialisation calendrier") = MsgBoxResult.Yes Then
                    ' Opens modally, so the main menu stays blocked until the calendar dialog
                    ' closes.
                    FrmInitialCalendar.ShowDialog()
                Else
                    Exit Sub
                End If
            End If

        End If

    End Sub
    Private Sub rtTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtTimer.Tick
        ' Updates the label only on a tick that lands in second 00, so the shown time changes once
        ' per minute rather than on every tick.
        If TimeOfDay.Second.ToString("00") = "00" Then
            LblDateTime.Text = Today.ToLongDateString.ToUpper & vbCrLf & TimeOfDay.ToShortTimeString
        End If
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' The exit dialog runs first; Checker, read after it closes, decides whether the
        ' application closes or the menu stays open.
        FrmConnection.ShowDialog()
        If Checker = False Then
            Exit Sub
        Else
            ' Hides the tray icon before closing so it is removed together with the form.
            NotifyIcon1.Visible = False
            Me.Close()
        End If
    End Sub

    Private Sub TmrScreensaver_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrScreensaver.Tick
        ' An empty or Nothing screensaver setting turns the idle counter off completely; no ticks
        ' are counted.
        If My.Settings.str_screensaver = Nothing Then
            Exit Sub
        Else
            If FrmScreensaver.Visible = False Then
                ' Counts ticks only while the screensaver is hidden, so the count resumes after it
                ' is closed.
                ClassCon.intInc += 1
                ' The string setting is converted for the comparison. With speed "60" the 60th
                ' counted tick resets the counter and shows the screensaver.
                If ClassCon.intInc = My.Settings.str_speed_screensaver Then
                    ClassCon.intInc = 0
                    FrmScreensaver.Show()
                End If
            End If
        End If

    End Sub

    Private Sub UsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersToolStripMenuItem.Click
        FrmUsers.ShowDialog()
    End Sub

    Private Sub ExporterPointagesBrutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExporterPointagesBrutToolStripMenuItem.Click
        FrmExportPointagesBrut.ShowDialog()
    End Sub

    Private Sub DevicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevicesToolStripMenuItem.Click

        ' For an Integer, <> Nothing means a non-zero count; an empty list goes straight to the
        ' device dialog.
        If ListDevicesConnection.Items.Count <> Nothing Then
            For Each item As ListViewItem In ListDevicesConnection.Items
                ' Any row whose status column reads exactly "Connectée" blocks the device dialog,
                ' and one warning is shown before leaving.
                If item.SubItems(1).Text = "Connectée" Then
                    MsgBox("S'il vous plaît déconnecter d'abord tous les machines", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Exit Sub
                End If
            Next
        End If
        FrmDevice.ShowDialog()

    End Sub

    Private Sub CmdScreesaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdScreesaver.Click
        ' To determine which screens exist, use the AllScreens property. This returns a collection of Screen objects that you can access by index and iterate through:
        Try
            ' /* Set the second screen index */
            Dim targetScreen As Screen = Screen.AllScreens(1)

            FrmScreensaver.StartPosition = FormStartPosition.Manual
            ' Places the window 100 pixels right and 100 pixels down from the second screen's
            ' top-left corner; Manual start position makes Location take effect.
            FrmScreensaver.Location = targetScreen.Bounds.Location + CType(New Point(100, 100), Size)
            ' Shown modelessly on the second screen, so the main menu stays usable behind it.
            FrmScreensaver.Show()

        Catch ex As Exception
            ' /* select just one screen */
            FrmScreensaver.ShowDialog()
        End Try

    End Sub

    Private Sub SociétésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SociétésToolStripMenuItem.Click
        ' Like the other menu handlers here, opens the form's default instance modally, so the
        ' main menu waits until it closes.
        FrmCompany.ShowDialog()
    End Sub

    Private Sub PersonnelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonnelsToolStripMenuItem.Click
        FrmPersonnel.ShowDialog()
    End Sub

    Private Sub DépartementsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DépartementsToolStripMenuItem.Click
        FrmDepartement.ShowDialog()
    End Sub

    Private Sub ServicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServicesToolStripMenuItem.Click
        FrmService.ShowDialog()
    End Sub


End Class
