Imports System.IO
Imports System.Reflection
Imports StaffManager.My

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>Start, login and activation (jobs 1-9) through the real LoginForm.</summary>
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
        Dim app As New MyApplication()
        Dim init = GetType(MyApplication).GetMethod("OnInitialize", BindingFlags.Instance Or BindingFlags.NonPublic)
        init.Invoke(app, {New ObjectModel.ReadOnlyCollection(Of String)({"/nosplash"})})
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
    Public Sub TheDatabaseMovesToTheFolderChosenAtTheNextLogin()
        Dim target = Path.Combine(Folder, "moved")
        Directory.CreateDirectory(target)
        MySettings.Default.edit_db_location = "edit_db_location"
        WhenShown(Function(f)
                      If f.GetType().Name <> "DialogForm" Then Return False
                      Dim dialog = DirectCast(f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), FolderBrowserDialog)
                      dialog.SelectedPath = target
                      Click(AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK"))
                      Return True
                  End Function)
        Dim login = ShowLogin()
        Assert.That(File.Exists(Path.Combine(target, "Enroll.mdb")) And Not File.Exists(Path.Combine(Folder, "Enroll.mdb")), "file moved")
        Assert.That(MySettings.Default.str_db_path, [Is].EqualTo(target))
        Assert.That(MySettings.Default.edit_db_location, [Is].Null.Or.Empty, "asked once")
        Assert.That(login.CmbUsername.Items.Cast(Of Object).Select(Function(o) o.ToString()), Does.Contain("admin"), "the moved database is used")
    End Sub
End Class
