Imports System.IO
Imports System.Reflection
Imports StaffManager.My

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>Start, login and activation through the real LoginForm.</summary>
<TestFixture>
Public Class StartTests
    Inherits TestBase

    Friend Shared Sub Click(button As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(button, {EventArgs.Empty})
    End Sub

    Private Function ShowLogin() As LoginForm
        Dim login = Forms.LoginForm
        login.Show()
        WaitFor(Function() login.CmbUsername.Items.Count > 0, 5)
        Return login
    End Function

    ''' <summary>The program's next start: OnInitialize reads SauveParam.log back over the settings.</summary>
    Private Shared Sub StartAgain()
        GetType(MyApplication).GetMethod("OnInitialize", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(New MyApplication(), {New ObjectModel.ReadOnlyCollection(Of String)({"/nosplash"})})
    End Sub

    <Test>
    Public Sub AdminLogsInOnANewDatabaseAndReachesTheMainWindow()
        Dim login = ShowLogin()
        Assert.That(login.CmbUsername.Items.Cast(Of Object).Select(Function(o) o.ToString()), Does.Contain("admin"))
        login.CmbUsername.Text = "admin"
        login.PasswordTextBox.Text = "ADMIN"
        Click(login.CmdOK)
        Assert.That(WaitFor(Function() Forms.MainMenu.Visible, 10), "main window shown")
        Assert.That(Forms.MainMenu.LblUsername.Text, [Is].EqualTo("admin"))
        Assert.That(Forms.MainMenu.LblRole.Text, [Is].EqualTo("Administrateur"))
        Assert.That(Forms.MainMenu.LblPlatform.Text, [Is].EqualTo(login.CmbPlatform.Text))
        Assert.That(Forms.MainMenu.LblCompany.Text, [Is].EqualTo("Société"), "the new install's company")
    End Sub

    <Test>
    Public Sub AWrongPasswordIsRefused()
        Dim login = ShowLogin()
        login.CmbUsername.Text = "admin"
        login.PasswordTextBox.Text = "secret"
        Click(login.CmdOK)
        Assert.That(Messages, Does.Contain("Verifier les données de connection"))
        Assert.That(login.Visible, [Is].True)
        Assert.That(Forms.MainMenu.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub WithoutAKeyOnlyTheActivationPanelShowsAndAWrongKeyIsRefused()
        MySettings.Default.product_key = Nothing
        Dim login = Forms.LoginForm
        login.Show()
        Application.DoEvents()
        Assert.That(login.PnlConnection.Visible, [Is].True)
        Assert.That(login.CmbUsername.Items.Count, [Is].EqualTo(0), "no database work before activation")
        AnswerInputBox("AAAA-BBBB-CCCC-DDDD")
        Click(login.CmdConnect)
        Assert.That(Messages, Does.Contain("vérifier la clé de produit !!!"))
        Assert.That(MySettings.Default.product_key, [Is].Null.Or.Empty)
        Assert.That(login.PnlConnection.Visible, [Is].True)
    End Sub

    <Test>
    Public Sub ClosingTheLoginWritesTheSettingsThatTheNextStartReadsBack()
        Dim login = ShowLogin()
        MySettings.Default.matricule_length = 7
        login.Close()
        Dim saved = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SauveParam.log"))
        Assert.That(saved.Split("|"c)(1), [Is].EqualTo("7"))
        MySettings.Default.matricule_length = 3
        MySettings.Default.repair_DB = "repair_DB"
        StartAgain()
        Assert.That(MySettings.Default.matricule_length, [Is].EqualTo(7))
    End Sub
    <Test>
    Public Sub TheMailLinkAddressesTheVendorOrSaysWhyItCannot()
        Dim login = ShowLogin()
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(login.LinkMail, {New LinkLabelLinkClickedEventArgs(New LinkLabel.Link())})
        Assert.That(ClassCon.p.StartInfo.FileName, [Is].EqualTo("mailto:" & login.LinkMail.Text))
        Assert.That(login.LinkMail.LinkVisited OrElse Messages.Count = 1, "opened, or the error shown")
    End Sub
    <Test>
    Public Sub TheAdministrationLinkMovesTheDatabaseAtTheNextLogin()
        ' The link restarts the program and ends its process: it is clicked by a runner of its own (same settings,
        ' same SauveParam.log), and the restarted program only prints Mono's version (MONO_ENV_OPTIONS set below).
        Dim runner = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" --noresult --inprocess --where ""test == StaffManager.StartTests.TheDatabaseLinkIsClicked""",
            Environment.GetCommandLineArgs()(0), GetType(StartTests).Assembly.Location)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        If Not runner.WaitForExit(120000) Then runner.Kill()
        Assert.That(runner.StandardOutput.ReadToEnd(), Does.Contain("Mono JIT compiler"), "the program started again")
        MySettings.Default.Reload()
        StartAgain()
        Dim used = MySettings.Default.str_db_path, target = Path.Combine(Folder, "moved")
        Directory.CreateDirectory(target)
        WhenShown(Function(f)
                      If f.GetType().Name <> "DialogForm" Then Return False
                      Dim dialog = DirectCast(f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), FolderBrowserDialog)
                      dialog.SelectedPath = target
                      Click(AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK"))
                      Return True
                  End Function)
        Dim login = ShowLogin()
        Assert.That(File.Exists(Path.Combine(target, "Enroll.mdb")) And Not File.Exists(Path.Combine(used, "Enroll.mdb")), "file moved")
        Assert.That(MySettings.Default.str_db_path, [Is].EqualTo(target))
        Assert.That(MySettings.Default.edit_db_location, [Is].Null.Or.Empty, "asked once")
        Assert.That(login.CmbUsername.Items.Cast(Of Object).Select(Function(o) o.ToString()), Does.Contain("admin"), "the moved database is used")
    End Sub
    <Test, Explicit("run by the test above in a process of its own")>
    Public Sub TheDatabaseLinkIsClicked()
        Environment.SetEnvironmentVariable("MONO_ENV_OPTIONS", "--version")
        ' The login writes SauveParam.log, without the flag, as it closes; the next start repairs no database.
        MySettings.Default.repair_DB = "repair_DB"
        ShowLogin().Close()
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      f.DialogResult = DialogResult.Yes
                      Return True
                  End Function)
        Forms.FrmAdmin.Show()
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Forms.FrmAdmin.LinkDatabase, {New LinkLabelLinkClickedEventArgs(New LinkLabel.Link())})
    End Sub
End Class
