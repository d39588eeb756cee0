Imports System.IO
Imports System.ComponentModel
Imports System.Reflection
Imports StaffManager.My

''' <summary>
''' The fingerprint terminals of the device list and their start-up connections, through the row menu CMS of
''' MainMenu and the file terminals of stubs/zkemkeeper.
''' Row n of TblDevices is slot n, at address 127.0.0.n (the ping check is switched off).
''' </summary>
<TestFixture>
Public Class TerminalTests
    Inherits TestBase

    Private Terminals As String

    <SetUp>
    Public Sub UseFileTerminals()
        Terminals = Path.Combine(Folder, "terminals")
        Directory.CreateDirectory(Terminals)
        Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", Terminals)
        MySettings.Default.str_ctr_ping = "str_ctr_ping"
        MySettings.Default.back_report = Nothing
        MySettings.Default.matricule_length = 4
        MySettings.Default.str_auto_logdata = "str_auto_logdata"
    End Sub

    ''' <summary>The password answers leave Checker set; a set Checker makes closing MainMenu exit the application.</summary>
    <TearDown>
    Public Sub ForgetThePassword()
        MainMenu.Checker = False
        ' Each form on its own, so one that fails to close cannot leave this test's MainMenu (with its
        ' list and connections) to the next test.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Try
                f.Hide()
                f.Dispose()
            Catch
            End Try
        Next
    End Sub

    Private Function Terminal(slot As Integer, ParamArray lines() As String) As String
        Dim file = Path.Combine(Terminals, "127.0.0." & slot & ".txt")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>Slots 1..count in TblDevices for company 01 (not marked to connect or download at start), the admin user logged in, MainMenu shown.</summary>
    Private Function ShowMainMenu(count As Integer) As MainMenu
        Execute("update TblSociete set Lib_Soc='SOC'")
        Execute("insert into TblUser(User_Login,pass) values('admin','admin')")
        For i = 1 To count
            Execute("insert into TblDevices values(?,?,?,?,?,?,?,?,?)", i, "Pointeuse " & i, "TFT", "127.0.0." & i, "4370", "255128000", "False", "False", "01")
        Next
        Dim mm = Forms.MainMenu
        mm.Load_Devices()
        mm.LblUsername.Text = "admin"
        mm.LblUsername.Tag = Query("select IDUser from TblUser where User_Login='admin'")(0)
        mm.Show()
        Application.DoEvents()
        Messages.RemoveAll(Function(m) m.StartsWith("Calendrier"))
        Return mm
    End Function

    ''' <summary>Selects the slot's row, opens the row menu and clicks the item, as a user does.</summary>
    Private Shared Sub Choose(mm As MainMenu, slot As Integer, item As ToolStripItem)
        mm.ListDevicesConnection.SelectedItems.Clear()
        mm.ListDevicesConnection.Items(slot - 1).Selected = True
        GetType(ToolStripDropDown).GetMethod("OnOpening", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(mm.CMS, {New CancelEventArgs()})
        item.PerformClick()
    End Sub

    Private Shared Function State(mm As MainMenu, slot As Integer) As String
        Return mm.ListDevicesConnection.Items(slot - 1).SubItems(1).Text
    End Function

    Private Shared Sub AnswerPassword(password As String)
        WhenShown(Of FrmConnection)(Sub(f)
                                        f.TxtPassword.Text = password
                                        StartTests.Click(f.BtnValider)
                                    End Sub)
    End Sub

    Private Shared Sub AnswerYes()
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" OrElse Not Messages.Last().Contains("?") Then Return False
                      f.DialogResult = DialogResult.Yes
                      Return True
                  End Function)
    End Sub

    Private Shared Function Lines(file As String, prefix As String) As String()
        Return IO.File.ReadAllLines(file).Where(Function(l) l.StartsWith(prefix)).ToArray()
    End Function

    ''' <summary>Sends the personnel to the terminal of the slot, as Envoyer does, and returns the users it then holds.</summary>
    Private Function SentUsers(slot As Integer) As String()
        Dim file = Terminal(slot)
        Dim mm = ShowMainMenu(slot)
        Choose(mm, slot, mm.SplitCMSConnect)
        WhenShown(Of FrmSendPersInfos)(Sub(f)
                                            f.CmdSendPersInfos.PerformClick()
                                            f.Close()
                                        End Sub)
        Choose(mm, slot, mm.CMSUploadPersInfos)
        Return Lines(file, "USER|")
    End Function

    <Test>
    Public Sub SendPersonnelToSlot18WithCardAndPassword()
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,num_carte,cod_prv,pass_prv,activ_prv) values('01','0006','6','SAMI','Homme','9006','0','123','Oui')")
        Assert.That(SentUsers(18), [Is].EqualTo({"USER|6|SAMI|123|0|1|9006"}))
    End Sub

    <Test>
    Public Sub ConnectAndDisconnectSlot13FromTheRowMenu()
        Terminal(13, "SerialNumber=S13")
        Dim mm = ShowMainMenu(13)
        Choose(mm, 13, mm.SplitCMSConnect)
        Assert.That(State(mm, 13), [Is].EqualTo("Connectée"))
        Assert.That(State(mm, 12), [Is].EqualTo("Déconnectée"))
        Choose(mm, 13, mm.SplitCMSConnect)
        Assert.That(State(mm, 13), [Is].EqualTo("Déconnectée"))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub ATerminalThatIsNotThereGivesTheErrorCodeAndActionsAskForAConnection()
        Dim mm = ShowMainMenu(2)
        Choose(mm, 2, mm.SplitCMSConnect)
        Assert.That(State(mm, 2), [Is].EqualTo("Déconnectée"))
        Assert.That(Messages, Does.Contain("Pas de connexion avec la machine,Code d'erreur = -2"))
        Messages.Clear()
        Choose(mm, 2, mm.CMSRecordCount)
        Assert.That(Messages, Does.Contain("S'il vous plaît connecter d'abord la machine"))
        Messages.Clear()
        Execute("update TblDevices set PORT_DEV='' where ID_DEV=1")
        mm.Load_Devices()
        Terminal(1)
        Choose(mm, 1, mm.SplitCMSConnect)
        Assert.That(State(mm, 1), [Is].EqualTo("Déconnectée"))
        Assert.That(Messages, Does.Contain("Adresse IP et le port ne peut pas être nulle"))
    End Sub

    <Test>
    Public Sub EachTerminalsLinesAreDrawnInsideTheTileThatIsClickedForIt()
        System.Windows.Forms.Application.EnableVisualStyles() ' as the program's start does; Mono lays a Tile view out as LargeIcon without it
        Dim list = ShowMainMenu(5).ListDevicesConnection
        For i = 0 To 4 ' only about three tiles fit: the list scrolls to each
            list.EnsureVisible(i)
            Dim tile = list.GetItemRect(i)
            Assert.That(tile.Contains(list.GetItemRect(i, ItemBoundsPortion.Label)), "lines of row " & i & " inside " & tile.ToString)
            Assert.That(list.ClientRectangle.Contains(tile), "row " & i & " inside the list")
        Next
        Assert.That(list.GetItemRect(0).IntersectsWith(list.GetItemRect(1)), [Is].False)
        Assert.That(CType(GetType(ListView).GetField("h_scroll", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(list), ScrollBar).Visible, [Is].False, "no horizontal scroll bar")
    End Sub

    <Test>
    Public Sub DownloadAllClockInsListsThemWritesThemAndARepeatIsRefusedByTheKey()
        MySettings.Default.loading_enroll_read = Nothing
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe) values('01','0005','5','ALI BEN','Homme')")
        Terminal(1, "LOG|5|1|0|2026-12-01 08:05:00|0", "LOG|77|1|0|2026-12-01 08:10:00|0")
        Dim mm = ShowMainMenu(1)
        Choose(mm, 1, mm.SplitCMSConnect)
        Choose(mm, 1, mm.CMSGeneralLogData)
        Assert.That(WaitFor(Function() Not mm.BackgroundWorker1.IsBusy AndAlso mm.ToolStrip2.Enabled), "download finished")
        Dim rows = mm.lvLogs.Items.Cast(Of ListViewItem).ToList()
        Assert.That(rows.Select(Function(r) r.SubItems(2).Text & "|" & r.SubItems(3).Text & "|" & r.SubItems(5).Text & "|" & r.SubItems(6).Text),
                    [Is].EqualTo({"5|ALI BEN|01/12/2026|08:05", "77||01/12/2026|08:10"}))
        Assert.That(rows.Select(Function(r) r.SubItems(8).BackColor), [Is].All.EqualTo(Color.DarkSeaGreen))
        Assert.That(Query("select enroll_id from TblPointages where mouchard='A' and num_point='1' order by heure"), [Is].EqualTo({"5", "77"}))

        MySettings.Default.back_report = "back_report"
        Choose(mm, 1, mm.CMSGeneralLogData)
        Assert.That(WaitFor(Function() Not mm.BackgroundWorker1.IsBusy AndAlso mm.ToolStrip2.Enabled), "second download finished")
        Assert.That(mm.lvLogs.Items.Count, [Is].EqualTo(2), "the terminal's rows are replaced, not listed twice")
        Assert.That(mm.lvLogs.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(8).BackColor), [Is].All.EqualTo(Color.Salmon))
        Assert.That(Query("select count(*) from TblPointages")(0), [Is].EqualTo(2))
        Dim report = Path.Combine(Folder, "RPT-ERRORS-" & mm.LblCompany.Text & ".log")
        Assert.That(File.Exists(report), report)
        Assert.That(File.ReadAllText(report), Does.Contain("UNIQUE constraint failed: TblPointages"))
    End Sub

    <Test>
    Public Sub DownloadByDateTakesOnlyTheChosenDays()
        Terminal(1, "LOG|5|1|0|2026-11-30 17:00:00|0", "LOG|5|1|0|2026-12-01 08:05:00|0", "LOG|5|1|0|2026-12-02 08:00:00|0", "LOG|5|1|0|2026-12-03 08:00:00|0")
        Dim mm = ShowMainMenu(1)
        Choose(mm, 1, mm.SplitCMSConnect)
        WhenShown(Of FrmReadLogDataDate)(Sub(f) StartTests.Click(f.BtnExit))
        Choose(mm, 1, mm.CMSGeneralLogDataDate)
        Assert.That(mm.lvLogs.Items.Count, [Is].EqualTo(0), "nothing read when the dates are not confirmed")
        WhenShown(Of FrmReadLogDataDate)(Sub(f)
                                              f.DTP1.Value = New Date(2026, 12, 1)
                                              f.DTP2.Value = New Date(2026, 12, 2)
                                              StartTests.Click(f.BtnValider)
                                          End Sub)
        Choose(mm, 1, mm.CMSGeneralLogDataDate)
        Assert.That(mm.lvLogs.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(5).Text), [Is].EqualTo({"01/12/2026", "02/12/2026"}))
        Assert.That(Query("select count(*) from TblPointages where num_point='1'")(0), [Is].EqualTo(2))

        Dim dates = Forms.FrmReadLogDataDate
        dates.Show()
        dates.DTP1.Value = New Date(2026, 12, 3)
        dates.DTP2.Value = New Date(2026, 12, 1)
        MainMenu.blCheck = False
        StartTests.Click(dates.BtnValider)
        Assert.That(Messages, Does.Contain("Vérifier la date"))
        Assert.That(MainMenu.blCheck, [Is].False, "a period that ends before it starts is refused")
    End Sub

    <Test>
    Public Sub CountRecordsOnSlot13()
        Terminal(13, "LOG|5|1|0|2026-12-01 08:05:00|0", "LOG|6|1|0|2026-12-01 08:06:00|0", "LOG|7|1|0|2026-12-01 08:07:00|0")
        Dim mm = ShowMainMenu(13)
        Choose(mm, 13, mm.SplitCMSConnect)
        Choose(mm, 13, mm.CMSRecordCount)
        Assert.That(Messages, Does.Contain("Le nombre de pointages dans la machine est 3"))
    End Sub

    <Test>
    Public Sub ClearTheLogAfterThePassword()
        Dim file = Terminal(3, "LOG|5|1|0|2026-12-01 08:05:00|0", "USER|5|ALI|||1|")
        Dim mm = ShowMainMenu(3)
        Choose(mm, 3, mm.SplitCMSConnect)
        WhenShown(Of FrmConnection)(Sub(f) StartTests.Click(f.BtnExit))
        Choose(mm, 3, mm.CMSClearGLog)
        Assert.That(Lines(file, "LOG|").Length, [Is].EqualTo(1), "left without the password")
        AnswerPassword("admin")
        AnswerYes()
        Choose(mm, 3, mm.CMSClearGLog)
        Assert.That(Messages, Does.Contain("Tous les pointages ont été supprimés de la machine"))
        Assert.That(Lines(file, "LOG|"), [Is].Empty)
        Assert.That(Lines(file, "USER|").Length, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub DownloadTheUsersOfSlot14IntoPersonnel()
        Terminal(14, "USER|42|KARIM|123|0|1|9001", "USER|5|ALI|||1|")
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe) values('01','0005','5','ALI BEN','Homme')")
        Dim mm = ShowMainMenu(14)
        Choose(mm, 14, mm.SplitCMSConnect)
        Dim listed As List(Of String) = Nothing
        WhenShown(Of FrmPersInfos)(Sub(f)
                                        StartTests.Click(f.CmdDownloadPersInfos)
                                        listed = f.lvPersInfos.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(2).Text & "|" & r.SubItems(1).Text).ToList()
                                        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.LinkLoadData, {New LinkLabelLinkClickedEventArgs(Nothing)})
                                        StartTests.Click(f.BtnSave)
                                        f.Close()
                                    End Sub)
        Choose(mm, 14, mm.CMSPersInfos)
        Assert.That(listed, [Is].EquivalentTo({"42|", "5|0005"}))
        Assert.That(Query("select cod_soc||'/'||mat_pers||'/'||nom_pers from TblPersonnel order by mat_pers"), [Is].EqualTo({"01/0005/ALI", "01/0042/KARIM"}))
    End Sub

    <Test>
    Public Sub SendPersonnelToSlot15()
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,num_carte,cod_prv,pass_prv,activ_prv) values('01','0005','5','ALI BEN','Homme','9005','0','','Oui')")
        Assert.That(SentUsers(15), [Is].EqualTo({"USER|5|ALI BEN||0|1|9005"}))
    End Sub

    <Test>
    Public Sub SetTheClockOfSlot4()
        Dim file = Terminal(4)
        Dim mm = ShowMainMenu(4)
        Choose(mm, 4, mm.SplitCMSConnect)
        AnswerPassword("admin")
        Choose(mm, 4, mm.CMSSynchronizeTime)
        Assert.That(Messages, Does.Contain("La synchronisation de l'heure entre Le PC et la machine est terminée avec succès"))
        Assert.That(Lines(file, "DeviceTime=").Single(), Does.StartWith("DeviceTime=" & Today.ToString("yyyy-MM-dd")))
    End Sub

    <Test>
    Public Sub RemoveTheAdministratorsOfSlot16()
        Dim file = Terminal(16, "USER|1|CHEF||14|1|", "USER|2|EMP||0|1|")
        Dim mm = ShowMainMenu(16)
        Choose(mm, 16, mm.SplitCMSConnect)
        AnswerPassword("admin")
        AnswerYes()
        Choose(mm, 16, mm.CMSClearAdminsPrivileges)
        Assert.That(Messages, Does.Contain("Tous les privilèges d'administrateurs ont été supprimés de la machine"))
        Assert.That(Lines(file, "USER|"), [Is].EqualTo({"USER|1|CHEF||0|1|", "USER|2|EMP||0|1|"}))
    End Sub

    <Test>
    Public Sub TerminalInformationOfSlot17()
        Terminal(17, "SerialNumber=ABC123", "ProductCode=PC1", "Vendor=VND", "Platform=ZEM", "SDKVersion=6.6")
        Dim mm = ShowMainMenu(17)
        Choose(mm, 17, mm.SplitCMSConnect)
        Dim shown As String = Nothing
        WhenShown(Of FrmDeviceInfos)(Sub(f)
                                          shown = String.Join(",", f.TxtDevice.Text, f.TxtSerialNumber.Text, f.TxtProductCode.Text, f.TxtVender.Text, f.TxtPlatform.Text, f.TxtSDKVersion.Text)
                                          StartTests.Click(f.BtnExit)
                                      End Sub)
        Choose(mm, 17, mm.CmsDeviceInfos)
        Assert.That(shown, [Is].EqualTo("17/Pointeuse 17,ABC123,PC1,VND,ZEM,6.6"))
    End Sub

    <Test>
    Public Sub PingStartsThePingCommandWithTheRowsAddress()
        ' A ping of our own on the PATH records its arguments (a real ping would run until stopped).
        Dim bin = Path.Combine(Folder, "bin")
        Directory.CreateDirectory(bin)
        Dim args = Path.Combine(Folder, "ping-args.txt")
        File.WriteAllText(Path.Combine(bin, "ping"), "#!/bin/sh" & vbLf & "echo ""$@"" > '" & args & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "ping")).WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            Dim mm = ShowMainMenu(5)
            Choose(mm, 5, mm.CMSPing)
            Assert.That(Messages, [Is].Empty)
            Assert.That(WaitFor(Function() File.Exists(args) AndAlso File.ReadAllText(args).Trim() = "127.0.0.5", 5), "ping started for the row's address")
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

    <Test>
    Public Sub LivePunchesOnSlot13AreListedAndWritten()
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe) values('01','0005','5','ALI BEN','Homme')")
        Dim file = Terminal(13, "LOG|5|1|0|2026-12-01 08:05:00|0")
        Dim mm = ShowMainMenu(13)
        Choose(mm, 13, mm.SplitCMSConnect)
        Dim now = Date.Now
        IO.File.AppendAllText(file, "LOG|5|1|0|" & now.ToString("yyyy-MM-dd HH:mm:ss") & "|0" & Environment.NewLine)
        Assert.That(WaitFor(Function() mm.lvLogs.Items.Count > 0, 10), "live punch listed")
        Dim row = mm.lvLogs.Items(0)
        Assert.That(row.SubItems(2).Text & "|" & row.SubItems(3).Text & "|" & row.SubItems(6).Text, [Is].EqualTo("5|ALI BEN|" & now.ToString("HH:mm")))
        Assert.That(WaitFor(Function() CInt(Query("select count(*) from TblPointages where enroll_id='5' and num_point='13'")(0)) = 1, 5), "live punch written")
    End Sub

    ''' <summary>Clicks the box as a user does: a greyed box stays as it is.</summary>
    Private Shared Sub ClickBox(box As CheckBox)
        If box.Enabled Then StartTests.Click(box)
    End Sub

    ''' <summary>The next FrmSaveDevice is filled by the action and saved (its question answered Yes).</summary>
    Private Shared Sub SaveDevice(fill As Action(Of FrmSaveDevice))
        AnswerYes()
        WhenShown(Of FrmSaveDevice)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                                               fill(f)
                                                                               StartTests.Click(f.CmdSave)
                                                                           End Sub)))
    End Sub

    <Test>
    Public Sub RowsMarkedSoConnectAndDownloadWhenAdminLogsIn()
        MySettings.Default.loading_enroll_read = Nothing
        ' A few hundred records each, of ten known people, one a minute: Mono's faults show only then.
        For i = 1 To 10
            Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe) values(?,?,?,?,?)", "01", i.ToString("0000"), i.ToString(), "PERS " & i, "Homme")
        Next
        For t = 1 To 2
            Dim day = New Date(2026, 12, t)
            Terminal(t, Enumerable.Range(0, 300).Select(Function(i) "LOG|" & (1 + i Mod 10) & "|1|0|" & day.AddMinutes(i).ToString("yyyy-MM-dd HH:mm:ss") & "|0").ToArray())
        Next
        Dim devices = Forms.FrmDevice
        devices.Show()
        For i = 1 To 2
            Dim slot = i
            SaveDevice(Sub(f)
                           f.TxtNameDev.Text = "Pointeuse " & slot
                           f.TxtIP.Text = "127.0.0." & slot
                           ClickBox(f.AutoConnCheckBox)
                           ClickBox(f.AutoLogDataCheckBox)
                       End Sub)
            devices.CmdAdd.PerformClick()
        Next
        Assert.That(Query("select AUTO_CNX||'/'||AUTO_LOGDATA from TblDevices"), [Is].EqualTo({"True/True", "True/True"}))
        devices.Close()
        Messages.Clear()
        Dim mm = LogIn("admin", "admin")
        Assert.That(WaitFor(Function() mm.Visible AndAlso mm.lvLogs.Items.Count = 600 AndAlso Not mm.BackgroundWorker1.IsBusy AndAlso Not mm.BackgroundWorker2.IsBusy, 60), "both logs listed")
        Assert.That({State(mm, 1), State(mm, 2)}, [Is].All.EqualTo("Connectée"))
        Assert.That(Messages.Where(Function(m) Not m.StartsWith("Calendrier")), [Is].Empty, "the start-up connections are silent")
        Assert.That(Query("select num_point||'/'||count(*) from TblPointages group by num_point order by num_point"), [Is].EqualTo({"1/300", "2/300"}))
        Dim rows = mm.lvLogs.Items.Cast(Of ListViewItem).ToList()
        Assert.That(rows.Select(Function(r) r.SubItems(3).Text), [Is].All.StartsWith("PERS "))
        Assert.That(rows.Select(Function(r) r.SubItems(8).BackColor), [Is].All.EqualTo(Color.DarkSeaGreen))
    End Sub

    <Test>
    Public Sub UntickingTheConnectionGreysAndUnticksTheDownload()
        Execute("insert into TblDevices values(?,?,?,?,?,?,?,?,?)", 1, "Pointeuse 1", "TFT", "127.0.0.1", "4370", "255128000", "True", "True", "01")
        Dim devices = Forms.FrmDevice
        devices.Show()
        devices.TblDevicesDataGridView.CurrentCell = devices.TblDevicesDataGridView.Rows(0).Cells(1)
        Dim shown = "", unticked = ""
        SaveDevice(Sub(f)
                       shown = f.AutoConnCheckBox.Checked & "/" & f.AutoLogDataCheckBox.Checked & "/" & f.AutoLogDataCheckBox.Enabled
                       ClickBox(f.AutoConnCheckBox)
                       unticked = f.AutoLogDataCheckBox.Checked & "/" & f.AutoLogDataCheckBox.Enabled
                   End Sub)
        devices.CmdEdit.PerformClick()
        Assert.That(shown, [Is].EqualTo("True/True/True"), "Modifier shows both ticked")
        Assert.That(unticked, [Is].EqualTo("False/False"))
        Assert.That(Query("select AUTO_CNX||'/'||AUTO_LOGDATA from TblDevices"), [Is].EqualTo({"False/False"}))
    End Sub
    <Test>
    Public Sub ReadingOneClockLeavesTheSavedRowsOfAnotherClockAsTheyWere()
        Terminal(16, "LOG|5|1|0|2026-12-01 08:05:00|0")
        Terminal(17, "LOG|6|1|0|2026-12-01 08:06:00|0")
        Dim mm = ShowMainMenu(17)
        Choose(mm, 16, mm.SplitCMSConnect)
        Choose(mm, 17, mm.SplitCMSConnect)
        Dim status = Function() mm.lvLogs.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(7).Text & "|" & r.SubItems(8).BackColor.Name).ToList()
        Choose(mm, 16, mm.CMSGeneralLogData)
        Choose(mm, 17, mm.CMSGeneralLogData)
        Assert.That(status(), [Is].EqualTo({"16|DarkSeaGreen", "17|DarkSeaGreen"}))
        Choose(mm, 16, mm.CMSGeneralLogData)
        Assert.That(status(), [Is].EqualTo({"17|DarkSeaGreen", "16|Salmon"}))
        Assert.That(Query("select num_point from TblPointages order by num_point"), [Is].EqualTo({"16", "17"}))
    End Sub

    <Test>
    Public Sub ALiveWarningIsClearedOnlyInTheClocksCompany()
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,swarning) values('01','0005','5','ALI BEN','Homme','Yes')")
        Execute("insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,swarning) values('02','0005','5','SAMI BEN','Homme','Yes')")
        Dim file = Terminal(18)
        Dim mm = ShowMainMenu(18)
        Choose(mm, 18, mm.SplitCMSConnect)
        IO.File.AppendAllText(file, "LOG|5|1|0|" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "|0" & Environment.NewLine)
        Assert.That(WaitFor(Function() CInt(Query("select count(*) from TblPointages where num_point='18'")(0)) = 1, 10), "live punch written")
        Assert.That(Lines(file, "VOICE|").Length, [Is].EqualTo(1), "the warning was played")
        Assert.That(Query("select cod_soc from TblPersonnel where swarning='Yes'"), [Is].EqualTo({"02"}))
    End Sub

    <Test>
    Public Sub CardCorrespondenceOnTheAccessPlatformKeepsTheClocksCompany()
        MySettings.Default.corresp_mat_pers = True
        Terminal(7, "LOG|5|1|0|2026-12-01 08:05:00|0")
        Dim mm = ShowMainMenu(7)
        Choose(mm, 7, mm.SplitCMSConnect)
        Choose(mm, 7, mm.CMSGeneralLogData)
        Assert.That(Query("select cod_soc from TblPointages where num_point='7'"), [Is].EqualTo({"01"}))
    End Sub

    <Test>
    Public Sub ClearingTheLogOfSlot12WritesItsNumberToTheAppLog()
        Dim file = Terminal(12, "LOG|5|1|0|2026-12-01 08:05:00|0")
        Dim mm = ShowMainMenu(12)
        Choose(mm, 12, mm.SplitCMSConnect)
        AnswerPassword("admin")
        AnswerYes()
        Choose(mm, 12, mm.CMSClearGLog)
        Assert.That(Lines(file, "LOG|"), [Is].Empty)
        Assert.That(IO.File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AppLog.log")).Last(), Does.StartWith("SUPP PNT").And.Contain("MACHINE : 12 |"))
    End Sub

    <Test>
    Public Sub ADownloadWithCardCorrespondenceOnTheAccessPlatformWritesTheClocksCompany()
        MySettings.Default.loading_enroll_read = Nothing
        MySettings.Default.corresp_mat_pers = True
        Terminal(1, "LOG|5|1|0|2026-12-01 08:05:00|0")
        Dim mm = ShowMainMenu(1)
        Choose(mm, 1, mm.SplitCMSConnect)
        Choose(mm, 1, mm.CMSGeneralLogData)
        Assert.That(WaitFor(Function() Not mm.BackgroundWorker1.IsBusy AndAlso mm.ToolStrip2.Enabled), "download finished")
        Assert.That(Query("select cod_soc from TblPointages where num_point='1'"), [Is].EqualTo({"01"}))
    End Sub
End Class
