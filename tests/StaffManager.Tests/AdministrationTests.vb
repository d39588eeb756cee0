Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite
Imports StaffManager.My

''' <summary>Administration, settings, users and tools (jobs 7, 8, 64-72) from the main window's menus.</summary>
<TestFixture>
Public Class AdministrationTests
    Inherits TestBase

    Private Shared Sub Click(control As Control)
        StartTests.Click(control)
    End Sub

    Private Shared Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Answers the next message box with Yes.</summary>
    Private Shared Sub AnswerYes()
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      f.DialogResult = DialogResult.Yes
                      Return True
                  End Function)
    End Sub

    ''' <summary>The next modal FrmX runs the action from its own message loop (so it may open dialogs itself).</summary>
    Private Shared Sub WhenOpen(Of T As Form)(action As Action(Of T))
        WhenShown(Of T)(Sub(f) f.BeginInvoke(Sub()
                                                 Try
                                                     action(f)
                                                 Catch ex As Exception
                                                     Failure = ex
                                                     f.Close()
                                                 End Try
                                             End Sub))
    End Sub

    ''' <summary>What went wrong inside a dialog, reported after it closes.</summary>
    Private Shared Failure As Exception

    <SetUp>
    Public Sub NoFailureYet()
        Failure = Nothing
    End Sub

    <TearDown>
    Public Sub ReportFailure()
        If Failure IsNot Nothing Then Assert.Fail(Failure.ToString())
    End Sub

    Private Function LogIn(user As String, pass As String) As MainMenu
        Dim frm = Forms.LoginForm
        frm.Show()
        WaitFor(Function() frm.CmbUsername.Items.Count > 0, 5)
        frm.CmbUsername.Text = user
        frm.PasswordTextBox.Text = pass
        Click(frm.CmdOK)
        Assert.That(WaitFor(Function() Forms.MainMenu.Visible, 10), "main window shown")
        Return Forms.MainMenu
    End Function

    Private Shared Function SavedParams() As String()
        Return File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SauveParam.log")).Split("|"c)
    End Function

    ' Job 64
    <Test>
    Public Sub AdministrationOpensOnlyWithTheAdminPasswordAndItsSettingsTakeEffect()
        Dim main = LogIn("admin", "admin")
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Directory.CreateDirectory(desktop)
        Dim shortcut = Path.Combine(desktop, "StaffManager.lnk")
        File.Delete(shortcut)
        Dim newDb = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Enroll.mdb")
        File.Delete(newDb)
        WhenOpen(Of FrmConnectionAdmin)(Sub(f)
                                            f.TxtPassword.Text = "admin"
                                            Click(f.BtnValider)
                                            f.TxtPassword.Text = "<ADMIN_PASSWORD>"
                                            Click(f.BtnValider)
                                        End Sub)
        WhenOpen(Of FrmAdmin)(Sub(a)
                                  a.VirtualDeviceCheckBox.Checked = True
                                  a.ActivPlatformCheckBox.Checked = False
                                  a.TxtDevicesCount.Text = "4"
                                  AnswerYes()
                                  ClickLink(a.LinkCreateDB)
                                  AnswerYes()
                                  ClickLink(a.LinkShortCut)
                                  ClickLink(a.LinkShortCut)
                                  a.Close()
                              End Sub)
        main.AdministrationToolStripMenuItem.PerformClick()
        Try
            Assert.That(Messages, Does.Contain("Vérifier le mot de passe"))
            main.PnlLoading.Show()
            Assert.That(main.PnlVirtualDevice.Visible, [Is].True, "virtual terminal panel in the reading area")
            Assert.That(MySettings.Default.enable_platform, [Is].EqualTo("enable_platform"))
            Assert.That(Forms.LoginForm.CmbPlatform.Enabled, [Is].False, "platform locked")
            Assert.That(MySettings.Default.str_devices_count, [Is].EqualTo("4"))
            Assert.That(File.ReadAllBytes(newDb), [Is].EqualTo(My.Resources.Enroll), "new empty database")
            Assert.That(MySettings.Default.str_db_path, [Is].Null.Or.Empty, "the new database is used from the program's folder")
            Assert.That(File.ReadAllText(shortcut), Does.Contain("TargetPath=" & AppDomain.CurrentDomain.BaseDirectory & "StaffManager.exe"))
            Assert.That(Messages, Does.Contain("Le raccourci StaffManager existe déjà"))
            Assert.That(SavedParams()(7), [Is].EqualTo("4"), "parameters saved on close")
        Finally
            File.Delete(shortcut)
            File.Delete(newDb)
        End Try
    End Sub

    ' Job 65
    <Test>
    Public Sub TheLicenceCounterPasswordsAddOneOrFiveYears()
        MySettings.Default.str_security = 2030
        MySettings.Default.str_init_sec = "init"
        WhenOpen(Of FrmConnectionAdmin)(Sub(f)
                                            f.TxtPassword.Text = "<SECURITY_PASSWORD>"
                                            Click(f.BtnValider)
                                        End Sub)
        Forms.MainMenu.AdministrationToolStripMenuItem.PerformClick()
        Assert.That(MySettings.Default.str_security, [Is].EqualTo(2031))
        Assert.That(MySettings.Default.str_init_sec, [Is].Null.Or.Empty)
        Assert.That(MySettings.Default.product_key, [Is].EqualTo("<PRODUCT_KEY>"))
        Assert.That(SavedParams()(15), [Is].EqualTo("2031"))
        WhenOpen(Of FrmConnectionAdmin)(Sub(f)
                                            f.TxtPassword.Text = "<SECURITY_PASSWORD_5>"
                                            Click(f.BtnValider)
                                        End Sub)
        Forms.MainMenu.AdministrationToolStripMenuItem.PerformClick()
        Assert.That(MySettings.Default.str_security, [Is].EqualTo(2036))
    End Sub

    ' Job 66
    <Test>
    Public Sub GeneralSettingsAreStoredAndAShortScreensaverDelayIsIgnored()
        MySettings.Default.str_speed_screensaver = "300"
        WhenOpen(Of FrmGeneralSettings)(Sub(f)
                                            f.CheckboxScreenSaver.Checked = True
                                            f.TxtSpeedScreensaver.Text = "30"
                                            f.TxtMatriculeLength.Text = "6"
                                            f.TxtDevicesCount.Text = "2"
                                            f.CheckBoxSoundEffect.Checked = False
                                            f.RepairDBCheckBox.Checked = False
                                            f.UpgradeReportsCheckBox.Checked = True
                                            f.CheckBoxAutoLogData.Checked = False
                                            f.Close()
                                        End Sub)
        Forms.MainMenu.ToolStripMenuItem4.PerformClick()
        With MySettings.Default
            Assert.That(.str_screensaver, [Is].EqualTo("str_screensaver"))
            Assert.That(.str_speed_screensaver, [Is].EqualTo("300"), "under 60 seconds is not stored")
            Assert.That(.matricule_length, [Is].EqualTo(6))
            Assert.That(.str_devices_count, [Is].EqualTo("2"))
            Assert.That(.beep_last_enroll, [Is].EqualTo("beep_last_enroll"))
            Assert.That(.repair_DB, [Is].EqualTo("repair_DB"))
            Assert.That(.upgrade_reports, [Is].EqualTo("upgrade_reports"))
            Assert.That(.str_auto_logdata, [Is].EqualTo("str_auto_logdata"))
        End With
        Assert.That(SavedParams()(1), [Is].EqualTo("6"), "parameters saved on close")

        MySettings.Default.product_key = Nothing
        Dim settings = Forms.FrmGeneralSettings
        settings.Show()
        Dim groups = AllControls(settings).Where(Function(c) c.Name = "GroupBox1" Or c.Name = "GroupBox2").ToList()
        Assert.That(groups.Count = 2 And Not groups.Any(Function(g) g.Enabled), "locked without a product key")
        settings.Close()
    End Sub

    ' Job 66 (update links, from the administration panel)
    <Test>
    Public Sub UpdateLinksAreSavedOnlyWithSave()
        MySettings.Default.str_link_check = "file:///old/check.txt"
        MySettings.Default.str_link_update = "file:///old/update.zip"
        Dim admin = Forms.FrmAdmin
        admin.Show()
        WhenShown(Of FrmParamDownload)(Sub(f)
                                           f.TxtLinkCheck.Text = "file:///x/y.txt"
                                           Click(f.CmdCancel)
                                       End Sub)
        ClickLink(admin.LinkDonloadParam)
        Assert.That(MySettings.Default.str_link_check, [Is].EqualTo("file:///old/check.txt"))
        WhenShown(Of FrmParamDownload)(Sub(f)
                                           Assert.That(f.TxtLinkUpdate.Text, [Is].EqualTo("file:///old/update.zip"))
                                           f.TxtLinkCheck.Text = "http://127.0.0.1:8080/version.txt"
                                           f.TxtLinkUpdate.Text = "http://127.0.0.1:8080/setup.zip"
                                           Click(f.CmdSave)
                                       End Sub)
        ClickLink(admin.LinkDonloadParam)
        Assert.That(MySettings.Default.str_link_check, [Is].EqualTo("http://127.0.0.1:8080/version.txt"))
        Assert.That(MySettings.Default.str_link_update, [Is].EqualTo("http://127.0.0.1:8080/setup.zip"))
    End Sub
End Class
