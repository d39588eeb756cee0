Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports StaffManager.My

''' <summary>Administration, settings, users and tools from the main window's menus.</summary>
<TestFixture>
Public Class AdministrationTests
    Inherits TestBase

    Private Shared Sub Click(control As Control)
        StartTests.Click(control)
    End Sub

    ''' <summary>Clicks the calculator's keys in turn and returns its display.</summary>
    Private Shared Function Keys(c As calculatrices, ParamArray buttons() As Button) As String
        For Each b In buttons
            Click(b)
        Next
        Return c.txtDISPLAY.Text
    End Function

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

    Private Shared Function SavedParams() As String()
        Return File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SauveParam.log")).Split("|"c)
    End Function

    <Test>
    Public Sub AdministrationOpensOnlyWithTheAdminPasswordAndItsSettingsTakeEffect()
        Dim main = LogIn("admin", "admin")
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim madeDesktop = Not Directory.Exists(desktop)
        Directory.CreateDirectory(desktop)
        Dim shortcut = Path.Combine(desktop, "StaffManager.lnk")
        File.Delete(shortcut)
        Dim newDb = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Enroll.mdb")
        Dim oldDb = If(File.Exists(newDb), File.ReadAllBytes(newDb), Nothing)
        Dim pathAfterCreate, sharedPath, sharedLabel As String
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
                                  ClickLink(a.LinkDatabase)
                                  AnswerYes()
                                  ClickLink(a.LinkCreateDB)
                                  AnswerYes()
                                  ClickLink(a.LinkShortCut)
                                  ClickLink(a.LinkShortCut)
                                  pathAfterCreate = MySettings.Default.str_db_path
                                  WhenShown(Function(d)
                                                If d.GetType().Name = "MessageBoxForm" OrElse TypeOf d Is FrmAdmin Then Return False
                                                d.BeginInvoke(Sub()
                                                                  Dim tree = AllControls(d).OfType(Of TreeView)().First()
                                                                  tree.SelectedNode = tree.Nodes(0)
                                                                  Click(AllControls(d).OfType(Of Button)().First(Function(b) b.Text = "OK"))
                                                              End Sub)
                                                Return True
                                            End Function)
                                  ClickLink(a.LinkSharedDB)
                                  sharedPath = MySettings.Default.str_db_path
                                  sharedLabel = a.LblDBLoacation.Text
                                  AnswerYes()
                                  ClickLink(a.LinkReset)
                                  a.Close()
                              End Sub)
        main.AdministrationToolStripMenuItem.PerformClick()
        Try
            Assert.That(Messages, Does.Contain("Vérifier le mot de passe"))
            Assert.That(MySettings.Default.edit_db_location, [Is].Null.Or.Empty, "moving the database needs a Yes")
            main.PnlLoading.Show()
            Assert.That(main.PnlVirtualDevice.Visible, [Is].True, "virtual terminal panel in the reading area")
            Assert.That(MySettings.Default.enable_platform, [Is].EqualTo("enable_platform"))
            Assert.That(Forms.LoginForm.CmbPlatform.Enabled, [Is].False, "platform locked")
            Assert.That(MySettings.Default.str_devices_count, [Is].EqualTo("4"))
            Assert.That(File.ReadAllBytes(newDb), [Is].EqualTo(My.Resources.Enroll), "new empty database")
            Assert.That(pathAfterCreate, [Is].Null.Or.Empty, "the new database is used from the program's folder")
            Assert.That(sharedPath, [Is].EqualTo(desktop), "the shared folder chosen (the dialog's first folder)")
            Assert.That(sharedLabel, [Is].EqualTo(desktop))
            Assert.That(MySettings.Default.str_db_path, [Is].Null.Or.Empty, "location reset")
            Assert.That(File.ReadAllText(shortcut), Does.Contain("TargetPath=" & AppDomain.CurrentDomain.BaseDirectory & "StaffManager.exe"))
            Assert.That(Messages, Does.Contain("Le raccourci StaffManager existe déjà"))
            Assert.That(SavedParams()(7), [Is].EqualTo("4"), "parameters saved on close")
        Finally
            File.Delete(shortcut)
            If madeDesktop Then Directory.Delete(desktop)
            File.Delete(newDb)
            If oldDb IsNot Nothing Then File.WriteAllBytes(newDb, oldDb)
        End Try
    End Sub

    ' The year's data, 31 December of a leap year included
    <Test>
    Public Sub TheYearsCalendarAndPunchesAreCountedAndDeletedUpToDay366()
        For Each code In {2024001, 2024366, 2025001}
            Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "001", New Date(code \ 1000, 1, 1).AddDays(code Mod 1000 - 1), "PR", "M", code)
        Next
        Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "1", "31/12/2024", "08:00", "1", 2024366, "A")
        Dim f = Forms.FrmAdmin
        f.Show()
        f.TxtYear.Value = 2024
        ClickLink(f.LinkSelectFromDb)
        Assert.That(Messages.Last(), [Is].EqualTo("Calendrier 2024 : 2" & vbNewLine & "Pointages 2024 : 1"))
        AnswerYes()
        ClickLink(f.LinkDeleteFromDb)
        Assert.That(Query("select cod_jour from TblCalendar"), [Is].EqualTo({2025001}))
        Assert.That(Query("select count(*) from TblPointages")(0), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub TheLicenceCounterPasswordsAddOneOrFiveYears()
        Dim year = MySettings.Default.str_security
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
        MySettings.Default.str_security = year
        MySettings.Default.Save()
    End Sub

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

    ' Update links, from the administration panel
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
    <Test>
    Public Sub DatabaseSettingsAreTestedAgainstTheHRFileAndSaved()
        Dim hr = Path.Combine(Folder, "hr.db")
        Using con As New SqliteConnection("Data Source=" & hr)
            con.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../../stubs/OracleClient/platform1.sql")), con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        MySettings.Default.db_server = "old-server"
        WhenOpen(Of FrmDatabase)(Sub(f)
                                     f.TxtServer.Text = Path.Combine(Folder, "missing.db")
                                     f.TxtUser.Text = "GRH"
                                     f.TxtPass.Text = "x"
                                     Click(f.BtnTest)
                                     Assert.That(f.LblResult.Text, [Is].EqualTo("Échec de la connexion"))
                                     f.TxtServer.Text = hr
                                     Click(f.BtnTest)
                                     Assert.That(f.LblResult.Text, [Is].EqualTo("Connexion réussie"))
                                     Click(f.BtnExit)
                                 End Sub)
        Forms.MainMenu.ToolStripMenuItem11.PerformClick()
        Assert.That(MySettings.Default.db_server, [Is].EqualTo("old-server"), "closing without saving keeps the settings")
        Assert.That(Messages, Does.Contain("Connexion à la base de données réussie"))
        WhenOpen(Of FrmDatabase)(Sub(f)
                                     f.TxtServer.Text = hr
                                     f.TxtUser.Text = "GRH"
                                     Click(f.BtnSave)
                                 End Sub)
        Forms.MainMenu.ToolStripMenuItem11.PerformClick()
        Assert.That(MySettings.Default.db_server, [Is].EqualTo(hr))
        Assert.That(MySettings.Default.db_user, [Is].EqualTo("GRH"))
    End Sub

    <Test>
    Public Sub AUserGetsRightsThatApplyAtTheirNextLogin()
        WhenOpen(Of FrmUsers)(Sub(f)
                                  f.TxtLogin.Text = "caissier"
                                  f.TxtPassword.Text = "pw1"
                                  f.CmbType.Text = "Utilisateur"
                                  Click(f.BtnAdd)
                                  f.TxtPassword.Text = "pw2"
                                  Click(f.BtnAdd)
                                  WhenOpen(Of FrmUserPrivileges)(Sub(p)
                                                                     p.CBconfig.Checked = True
                                                                     Click(p.CmdSave)
                                                                 End Sub)
                                  Click(f.BtnPrivileges)
                                  Click(f.BtnExit)
                              End Sub)
        Forms.MainMenu.UsersToolStripMenuItem.PerformClick()
        Assert.That(Messages, Does.Contain("Ce nom d'utilisateur existe déjà"))
        Assert.That(Query("select count(*) from TblUser where User_Login=?", "caissier")(0), [Is].EqualTo(1))
        Assert.That(Query("select config from TblUser where User_Login=?", "caissier")(0), [Is].EqualTo("T"))
        Forms.MainMenu.Dispose()
        Dim main = LogIn("caissier", "pw1")
        Assert.That(main.LblRole.Text, [Is].EqualTo("Utilisateur"))
        Assert.That(main.CmdConfig.Enabled, [Is].True, "granted")
        Assert.That(main.CmdSettings.Enabled, [Is].False, "not granted")
    End Sub

    <Test>
    Public Sub UsersAreRenamedAndDeletedButNeverTheOneLoggedIn()
        Dim main = LogIn("admin", "admin")
        Execute("Insert into TblUser(User_Login,Pass,Ty_pe) values(?,?,?)", "stagiaire", "pw", "Utilisateur")
        WhenOpen(Of FrmUsers)(Sub(f)
                                  Dim pick = Sub(login As String)
                                                 Dim row = f.TblUserDataGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = login)
                                                 f.TblUserDataGridView.CurrentCell = row.Cells(1)
                                             End Sub
                                  pick("admin")
                                  Click(f.BtnDelete)
                                  pick("stagiaire")
                                  f.TxtLogin.Text = "admin"
                                  Click(f.BtnEdit)
                                  f.TxtLogin.Text = "apprenti"
                                  Click(f.BtnEdit)
                                  pick("apprenti")
                                  AnswerYes()
                                  Click(f.BtnDelete)
                                  Click(f.BtnExit)
                              End Sub)
        main.UsersToolStripMenuItem.PerformClick()
        Assert.That(Messages, Does.Contain("Impossible de supprimer l'utilisateur connecté"))
        Assert.That(Messages, Does.Contain("Ce nom d'utilisateur existe déjà"))
        Assert.That(Messages, Does.Contain("Utilisateur modifié avec succès"))
        Assert.That(Query("select User_Login from TblUser order by IDUser").Cast(Of String), [Is].EqualTo({"admin"}))
    End Sub

    <Test>
    Public Sub AUserChangesTheirPasswordOnlyWithTheOldOneAndAMatchingConfirmation()
        Dim main = LogIn("admin", "admin")
        WhenOpen(Of FrmChangePass)(Sub(f)
                                       f.TxtOldPass.Text = "wrong"
                                       f.TxtNewPass.Text = "neuf"
                                       f.TxtConfirmPass.Text = "neuf"
                                       Click(f.BtnValider)
                                       f.TxtOldPass.Text = "admin"
                                       f.TxtConfirmPass.Text = "autre"
                                       Click(f.BtnValider)
                                       f.TxtConfirmPass.Text = "neuf"
                                       Click(f.BtnValider)
                                   End Sub)
        main.ToolStripMenuItem8.PerformClick()
        Assert.That(Messages, Does.Contain("Verifier l'ancien mot de passe"))
        Assert.That(Messages, Does.Contain("Le nouveau mot de passe et sa confirmation ne correspondent pas"))
        Assert.That(Query("select pass from TblUser where User_Login=?", "admin")(0), [Is].EqualTo("neuf"))
    End Sub

    <Test>
    Public Sub AWrongKeyIsRefusedByTheActivationWindow()
        WhenOpen(Of FrmActivation)(Sub(f)
                                       Assert.That(f.BtnValider.Enabled, [Is].False, "nothing to check yet")
                                       f.TxtProductKey.Text = "AAAA-BBBB-CCCC-DDDD"
                                       Click(f.BtnValider)
                                       Assert.That(f.Visible, [Is].True)
                                       Click(f.BtnExit)
                                   End Sub)
        ClickLink(Forms.MainMenu.LinkActivate)
        Assert.That(Messages, Does.Contain("vérifier la clé de produit !!!"))
        Assert.That(MySettings.Default.product_key, [Is].EqualTo("XXXX-XXXX-XXXX-XXXX"))
    End Sub

    <Test>
    Public Sub PrinterMenusReportThatNoPrinterIsThere()
        Dim shown As New List(Of String)
        For i = 1 To 2
            WhenShown(Function(f)
                          If f.GetType().Name = "MessageBoxForm" Then Return False
                          shown.Add(f.GetType().Name)
                          f.BeginInvoke(Sub() Click(AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK")))
                          Return True
                      End Function)
            WhenShown(Function(f)
                          If f.GetType().Name <> "MessageBoxForm" Then Return False
                          shown.Add(f.Text)
                          f.Close()
                          Return True
                      End Function)
        Next
        Forms.MainMenu.ToolStripMenuItem42.PerformClick()
        Forms.MainMenu.ToolStripMenuItem43.PerformClick()
        Assert.That(shown, [Is].EqualTo({"DialogForm", My.Application.Info.Title, "DialogForm", My.Application.Info.Title}), "each print dialog, then the code's error box")
        Assert.That(Messages, Has.Count.EqualTo(2).And.All.Not.Empty)
    End Sub

    <Test>
    Public Sub LaunchersReportAMissingProgramAndCpuInformationListsTheMachine()
        Dim main = Forms.MainMenu
        main.MicrosoftOfficeWordToolStripMenuItem.PerformClick()
        main.BlocnoteToolStripMenuItem.PerformClick()
        main.InviteDeCommandeToolStripMenuItem.PerformClick()
        Assert.That(Messages, Has.Count.EqualTo(3).And.All.Not.Empty, "each launcher reports the missing program")
        WhenOpen(Of CPUInfos)(Sub(f)
                                  Dim items = f.ListInfos.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
                                  Assert.That(items("Nombre de processeurs logiques"), [Is].EqualTo(Environment.ProcessorCount.ToString()))
                                  Assert.That(items.ContainsKey("Processeur"))
                                  Click(f.BtnExit)
                              End Sub)
        main.CPUInformationToolStripMenuItem.PerformClick()
    End Sub

    <Test>
    Public Sub TheCalculatorComputesConvertsAndKeepsItsSkin()
        MySettings.Default.skin = Nothing
        MySettings.Default.option_bin_oct_dec_hex = Nothing
        Dim results As New List(Of String)
        WhenOpen(Of calculatrices)(Sub(c)
                                       results.Add(Keys(c, c.cmd1, c.cmd2, c.cmdPLUS, c.cmd3, c.cmdMUL, c.cmd2, c.cmdEGAL))
                                       Click(c.cmdcarre)
                                       results.Add(c.txtDISPLAY.Text)
                                       Click(c.cmdCLEAR) : Click(c.cmd2) : Click(c.cmdcube)
                                       results.Add(c.txtDISPLAY.Text)
                                       Click(c.cmdCLEAR) : Click(c.cmd1) : Click(c.cmd0) : Click(c.cmd0) : Click(c.cmdlog)
                                       results.Add(c.txtDISPLAY.Text)
                                       Click(c.cmdCLEAR) : Click(c.cmd5) : Click(c.cmdMOINS) : Click(c.cmd8) : Click(c.cmdabs)
                                       results.Add(c.txtDISPLAY.Text)
                                       Click(c.cmdCLEAR) : Click(c.cmd1) : Click(c.cmdln)
                                       results.Add(c.txtDISPLAY.Text)
                                       Click(c.cmdCLEAR) : Click(c.cmd7) : Click(c.cmdDIV) : Click(c.cmd0) : Click(c.cmdEGAL)
                                       Click(c.cmdCLEAR) : Click(c.cmd2) : Click(c.cmd5) : Click(c.cmd5)
                                       c.HexToolStripMenuItem.PerformClick()
                                       results.Add(c.txtDISPLAY.Text)
                                       c.BinToolStripMenuItem.PerformClick()
                                       results.Add(c.txtDISPLAY.Text)
                                       c.SaharaToolStripMenuItem1.PerformClick()
                                       Click(c.BtnExit)
                                   End Sub)
        Forms.MainMenu.ToolStripMenuItem19.PerformClick()
        Assert.That(results, [Is].EqualTo({"30", "900", "8", "2", "3", "0", "FF", "11111111"}))
        Assert.That(Messages, Does.Contain("Division par Zéro interdit"))
        Assert.That(MySettings.Default.skin, [Is].EqualTo("sahara"))
        Assert.That(MySettings.Default.option_bin_oct_dec_hex, [Is].EqualTo("bin"))
    End Sub

    <Test>
    Public Sub TheCalculatorKeepsEveryDigitOfAHexResultAboveSixteenMillion()
        MySettings.Default.option_bin_oct_dec_hex = Nothing
        Dim results As New List(Of String)
        WhenOpen(Of calculatrices)(Sub(c)
                                       results.Add(Keys(c, c.cmd1, c.cmd0, c.cmdDIV, c.cmd3, c.cmdEGAL))
                                       c.HexToolStripMenuItem.PerformClick()
                                       Click(c.cmdCLEAR)
                                       results.Add(Keys(c, c.cmdf, c.cmdf, c.cmdf, c.cmdf, c.cmdf, c.cmdf, c.cmdPLUS, c.cmd2, c.cmdEGAL))
                                       results.Add(Keys(c, c.cmdCLEAR, c.cmd1, c.cmd0, c.cmd0, c.cmd0, c.cmdMUL, c.cmd1, c.cmd0, c.cmd0, c.cmd1, c.cmdEGAL))
                                       Click(c.BtnExit)
                                   End Sub)
        Forms.MainMenu.ToolStripMenuItem19.PerformClick()
        ' Decimal results still show seven significant digits; FFFFFF + 2 and 1000 * 1001 exceed 2^24.
        Assert.That(results, [Is].EqualTo({"3,333333", "1000001", "1001000"}))
    End Sub

    <Test>
    Public Sub AboutShowsTheVersionAndTheUpdateCheckReadsTheVersionFile()
        Dim frm = Forms.LoginForm
        frm.Show()
        Dim version As String = Nothing
        WhenOpen(Of FrmAbout)(Sub(f)
                                  version = f.LblVersion.Text
                                  Click(f.BtnOK)
                              End Sub)
        Click(frm.CmdAbout)
        Assert.That(version, [Is].EqualTo("Version " & GetType(FrmAbout).Assembly.GetName().Version.ToString()))

        Dim check = Path.Combine(Folder, "version.txt")
        File.WriteAllText(check, "StaffManager")
        MySettings.Default.str_link_check = New Uri(check).AbsoluteUri
        Dim result As String = Nothing
        WhenOpen(Of FrmCheckUpdates)(Sub(f)
                                         WaitFor(Function() f.BtnCheck.Enabled)
                                         result = f.LblResult.Text
                                         File.WriteAllText(check, "Version 99.1")
                                         Click(f.BtnCheck)
                                         WaitFor(Function() f.BtnCheck.Enabled)
                                         result &= "|" & f.LblResult.Text & "|" & f.LblAvailable.Text
                                         Click(f.BtnExit)
                                     End Sub)
        Assert.That(frm.Text, [Is].EqualTo(My.Application.Info.Title))
        Click(frm.CmdUpdates)
        Assert.That(result, [Is].EqualTo("Le fichier de vérification ne contient aucun numéro de version|Une nouvelle version est disponible|99.1.0.0"))
    End Sub

    <Test>
    Public Sub TheUpdateIsDownloadedIntoTheStartupFolder()
        Dim source = Path.Combine(Path.GetTempPath(), "sm-update-" & Guid.NewGuid().ToString("N") & ".zip")
        File.WriteAllBytes(source, {1, 2, 3, 4})
        Try
            MySettings.Default.str_link_update = New Uri(source).AbsoluteUri & "-missing"
            Dim status As String = Nothing
            WhenOpen(Of FrmDownloader)(Sub(f)
                                           WaitFor(Function() f.BtnDownload.Enabled)
                                           status = f.LblStatus.Text
                                           MySettings.Default.str_link_update = New Uri(source).AbsoluteUri
                                           Click(f.BtnDownload)
                                           WaitFor(Function() f.BtnDownload.Enabled)
                                           status &= "|" & f.LblStatus.Text
                                           Click(f.BtnExit)
                                       End Sub)
            Forms.MainMenu.ToolStripMenuItem50.PerformClick()
            Assert.That(status, [Is].EqualTo("Échec du téléchargement|Téléchargement terminé"))
            Assert.That(File.ReadAllBytes(Path.Combine(Folder, Path.GetFileName(source))), [Is].EqualTo(New Byte() {1, 2, 3, 4}))
        Finally
            File.Delete(source)
        End Try
    End Sub

    ' Calculator: an operator on an emptied display; commas right after an operator
    <Test>
    Public Sub TheCalculatorTakesAnOperatorOnAnEmptyDisplayAndNoCommaBeforeADigit()
        Dim results As New List(Of String)
        WhenOpen(Of calculatrices)(Sub(c)
                                       results.Add(Keys(c, c.cmd5, c.BtnBack, c.cmdPLUS, c.cmd2, c.cmdEGAL))
                                       results.Add(Keys(c, c.cmdPLUS, c.cmdPOINT, c.cmdPOINT, c.cmd5, c.cmdEGAL))
                                       Click(c.BtnExit)
                                   End Sub)
        Forms.MainMenu.ToolStripMenuItem19.PerformClick()
        Assert.That(results, [Is].EqualTo({"2", "7"}))
    End Sub
End Class
