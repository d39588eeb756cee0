Imports System.IO
Imports System.Reflection
Imports StaffManager.My

''' <summary>The main window shell through the real LoginForm and MainMenu.</summary>
<TestFixture>
Public Class ShellTests
    Inherits TestBase

    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        Dim m = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                                           Nothing, {e.GetType()}, Nothing)
        m.Invoke(target, {e})
    End Sub

    Private Shared Sub AddPunch(menu As MainMenu, ParamArray cells() As String)
        menu.lvLogs.Items.Add(New ListViewItem(cells))
    End Sub

    <Test>
    Public Sub AUserSeesTheCompanyAndOnlyTheCommandsOfHisRights()
        Execute("UPDATE TblSociete SET cod_soc=?, Lib_Soc=?", "S1", "Société Test")
        Execute("INSERT INTO TblUser (User_Login, Pass, Ty_pe, config, ctrl, rpt, sett, opt, tools_, cnx, enroll_, del_, download_, upload_, usb_, time_, param, prvadmins, manualpnt, mdb_) " &
                "VALUES ('agent', 'pw', 'Utilisateur', 'T', 'F', 'T', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F', 'F')")
        Dim menu = LogIn("agent", "pw")
        Assert.That(menu.LblRole.Text, [Is].EqualTo("Utilisateur"))
        Assert.That(menu.LblCompany.Text, [Is].EqualTo("Société Test"))
        Assert.That(menu.CmdConfig.Enabled And menu.CmdReport.Enabled, [Is].True, "granted rights")
        Assert.That({menu.CmdControl.Enabled, menu.CmdSettings.Enabled, menu.CmdOptions.Enabled, menu.CMDTools.Enabled,
                     menu.SplitCMSConnect.Enabled, menu.CMSGeneralLogData.Enabled, menu.DevicesToolStripMenuItem.Enabled,
                     menu.ToolStripMenuItem23.Enabled}, [Is].All.False, "refused rights")
    End Sub

    <Test>
    Public Sub PlatformsOtherThanTheDatabaseHideTheAttendanceCommands()
        MySettings.Default.plat_form = "2"
        Dim menu = Forms.MainMenu
        menu.Show()
        Application.DoEvents()
        Assert.That(menu.CmdConfig.Enabled, [Is].False)
        Assert.That(menu.CMSUploadPersInfos.Enabled, [Is].False)
        Assert.That(menu.CmdPointagesBrut.Available, [Is].False)
        Assert.That(menu.FicheIndividuelleDePointageToolStripMenuItem.Available, [Is].False)
    End Sub

    <Test>
    Public Sub QuittingAsksThePasswordThenWritesTheSettings()
        Dim menu = LogIn("admin", "admin")
        Forms.LoginForm.Dispose() ' its own closing writes the file too
        ' Under Mono, a full Application.Exit stops this process's message handling for the later
        ' tests: a window opened after the main one refuses it, so Exit stops there.
        Dim exitAsked = False
        Dim guard As New Form With {.ShowInTaskbar = False}
        AddHandler guard.FormClosing, Sub(sender, e)
                                          If e.CloseReason = CloseReason.ApplicationExitCall Then
                                              exitAsked = True
                                              e.Cancel = True
                                          End If
                                      End Sub
        guard.Show()
        Dim saved = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SauveParam.log")
        File.Delete(saved)
        Dim check = Forms.FrmConnection
        check.Show()
        check.TxtPassword.Text = "wrong"
        StartTests.Click(check.BtnValider)
        check.Close()
        Assert.That(Messages, Does.Contain("Verifier le mot de passe"))
        Assert.That(MainMenu.Checker, [Is].False)
        WhenShown(Of FrmConnection)(Sub(f)
                                        f.TxtPassword.Text = "admin"
                                        StartTests.Click(f.BtnValider)
                                    End Sub)
        menu.CmdExit.PerformClick()
        Assert.That(File.ReadAllText(saved), Does.StartWith(MySettings.Default.product_key & "|"))
        Assert.That(exitAsked, [Is].True, "Application.Exit")
    End Sub

    <Test>
    Public Sub ClosingWithoutThePasswordHidesToTheTrayAndTheIconRestores()
        Dim menu = LogIn("admin", "admin")
        ' Mono recreates the window when ShowInTaskbar changes and leaves it out of OpenForms,
        ' so the test disposes it itself.
        Try
            menu.Close()
            Application.DoEvents()
            ' Minimized and Maximized are not observable here: Xvfb runs no window manager.
            Assert.That(menu.Visible And Not menu.IsDisposed, [Is].True, "the window is not closed")
            Assert.That(menu.ShowInTaskbar, [Is].False)
            Dim key = MySettings.Default.product_key
            MySettings.Default.product_key = Nothing
            Raise(menu.NotifyIcon1, "OnClick", EventArgs.Empty)
            Assert.That(menu.ShowInTaskbar, [Is].False, "no restore without a key")
            MySettings.Default.product_key = key
            Raise(menu.NotifyIcon1, "OnClick", EventArgs.Empty)
            Assert.That(menu.ShowInTaskbar, [Is].True)
        Finally
            menu.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub TheClockShowsTheDateAndTimeAndTurnsWithTheMinute()
        Dim menu = LogIn("admin", "admin")
        Assert.That(menu.LblDateTime.Text, Does.StartWith(Today.ToLongDateString.ToUpper))
        menu.LblDateTime.Text = ""
        Assert.That(WaitFor(Function() menu.LblDateTime.Text <> "", 125), "rewritten at the minute's turn")
        Assert.That(menu.LblDateTime.Text, [Is].EqualTo(Today.ToLongDateString.ToUpper & vbCrLf & TimeOfDay.ToShortTimeString))
    End Sub

    <Test>
    Public Sub TheScreensaverShowsTheCompanyDateTimeAndLastPunch()
        Execute("UPDATE TblSociete SET cod_soc=?, Lib_Soc=?", "S1", "Société Test")
        Dim menu = LogIn("admin", "admin")
        AddPunch(menu, "S1", "0001", "1", "DUPONT Jean", "ADM", "14/12/2026", "08:01", "1", "")
        Dim company = "", day = "", last = ""
        WhenShown(Function(f)
                      Dim saver = TryCast(f, FrmScreensaver)
                      If saver Is Nothing OrElse saver.LBlHighlight.Text.Trim() = "" Then Return False
                      company = saver.TxtCompany.Text : day = saver.TxtDate.Text : last = saver.LBlHighlight.Text
                      saver.Close()
                      Return True
                  End Function)
        menu.CmdScreesaver.PerformClick()
        Assert.That(company, [Is].EqualTo("Société Test"))
        Assert.That(day, [Is].EqualTo(Today.ToLongDateString.ToUpper))
        Assert.That(last, [Is].EqualTo("DUPONT Jean   08:01"))
    End Sub

    <Test>
    Public Sub TheScreensaverStartsAfterTheIdleTicksOnlyWhenSet()
        MySettings.Default.str_speed_screensaver = "2"
        MySettings.Default.str_screensaver = Nothing
        ClassCon.intInc = 0
        Dim menu = LogIn("admin", "admin")
        Assert.That(WaitFor(Function() Forms.FrmScreensaver.Visible, 4), [Is].False, "off when str_screensaver is empty")
        MySettings.Default.str_screensaver = "str_screensaver"
        Assert.That(WaitFor(Function() Forms.FrmScreensaver.Visible, 5), [Is].True, "shown after two idle ticks")
    End Sub

    <Test>
    Public Sub ClickingAColumnSortsTheClockInsAscendingThenDescending()
        Dim menu = LogIn("admin", "admin")
        AddPunch(menu, "S1", "10", "1", "B", "ADM", "02/01/2026", "08:00", "1", "")
        AddPunch(menu, "S1", "9", "2", "C", "ADM", "10/12/2025", "09:00", "1", "")
        AddPunch(menu, "S1", "100", "3", "A", "ADM", "15/01/2026", "07:00", "1", "")
        Dim column = Function(n As Integer) menu.lvLogs.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(n).Text).ToArray()
        Dim header = menu.lvLogs.Columns(1).Text
        Raise(menu.lvLogs, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.That(column(1), [Is].EqualTo({"9", "10", "100"}), "numbers")
        Assert.That(menu.lvLogs.Columns(1).Text, [Is].EqualTo("> " & header))
        Raise(menu.lvLogs, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.That(column(1), [Is].EqualTo({"100", "10", "9"}))
        Assert.That(menu.lvLogs.Columns(1).Text, [Is].EqualTo("< " & header))
        Raise(menu.lvLogs, "OnColumnClick", New ColumnClickEventArgs(5))
        Assert.That(column(5), [Is].EqualTo({"10/12/2025", "02/01/2026", "15/01/2026"}), "dates")
        Assert.That(menu.lvLogs.Columns(1).Text, [Is].EqualTo(header))
        Raise(menu.lvLogs, "OnColumnClick", New ColumnClickEventArgs(3))
        Assert.That(column(3), [Is].EqualTo({"A", "B", "C"}), "text")
    End Sub

    <Test>
    Public Sub ShortcutsOpenTheExportAndTheActionLog()
        Dim menu = LogIn("admin", "admin")
        Dim opened = 0
        WhenShown(Of FrmExportPointagesBrutToDB)(Sub(f)
                                                     opened += 1
                                                     f.Close()
                                                 End Sub)
        menu.PnlLoading.Show()
        Raise(menu, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.T))
        Assert.That(opened, [Is].EqualTo(0), "ignored while loading")
        menu.PnlLoading.Hide()
        Raise(menu, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.T))
        Assert.That(opened, [Is].EqualTo(1), "Ctrl+T")
        ' There is no desktop opener here, so Mono starts the file itself: the log is written as a
        ' script that marks its own start.
        Dim log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AppLog.log")
        Dim marker = Path.Combine(Folder, "opened")
        File.WriteAllText(log, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x '" & log & "'").WaitForExit()
        Try
            Raise(menu, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or Keys.O))
            Assert.That(WaitFor(Function() File.Exists(marker), 10), "Ctrl+Alt+O opens AppLog.log")
        Finally
            File.Delete(log)
        End Try
    End Sub
End Class
