Imports System.IO
Imports Mono.Data.Sqlite
Imports System.Reflection
Imports StaffManager.My

''' <summary>
''' What every test starts from: its own folder with an Enroll.mdb written from My.Resources.Enroll,
''' as the program writes it at its first start, the settings pointed at that folder, the key the
''' program writes at its first start, and the shared connection open. Modal windows the code opens
''' (message boxes, input boxes, dialogs) are answered by a timer on the UI thread.
''' </summary>
Public MustInherit Class TestBase

    Protected Folder As String
    Protected Shared Messages As New List(Of String)
    Private Shared Answers As New List(Of Func(Of Form, Boolean))
    Private Shared WithEvents Watcher As Timer
    ' The box last answered, and when: an answer that waits for the box to be drawn gets five seconds before a later tick closes it.
    Private Shared Answered As Form, AnsweredAt As DateTime

    <SetUp>
    Public Sub StartFromNewDatabase()
        Folder = Path.Combine(Path.GetTempPath(), "sm-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        File.WriteAllBytes(Path.Combine(Folder, "Enroll.mdb"), My.Resources.Enroll)
        With MySettings.Default
            .Reset()
            .str_db_path = Folder
            .str_startup_path = Folder
            .product_key = "XXXX-XXXX-XXXX-XXXX"
            .plat_form = "0"
            .enable_platform = Nothing
            .edit_db_location = Nothing
            .multi_cmp_mode = False
            .loading_enroll_read = "loading_enroll_read"
        End With
        ' Under the runner the program's start-up folder is the runner's: the icons the list forms load go there.
        For Each name In {"addico.ico", "editico.ico"}
            Dim target = Path.Combine(System.Windows.Forms.Application.StartupPath, name)
            If Not File.Exists(target) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), target)
        Next
        ClassCon.EstablishConnection()
        MainMenu.Checker = False
        ClassCon.BlCheck = False
        Messages.Clear()
        Answers.Clear()
        If Watcher Is Nothing Then
            Watcher = New Timer With {.Interval = 50}
            Watcher.Start()
        End If
    End Sub

    ''' <summary>Logs in through the real LoginForm and waits for MainMenu.</summary>
    Protected Shared Function LogIn(user As String, password As String) As MainMenu
        Dim form = Forms.LoginForm
        form.Show()
        WaitFor(Function() form.CmbUsername.Items.Count > 0, 5)
        form.CmbUsername.Text = user
        form.PasswordTextBox.Text = password
        StartTests.Click(form.CmdOK)
        Assert.That(WaitFor(Function() Forms.MainMenu.Visible, 10), "main window shown")
        Application.DoEvents()
        Return Forms.MainMenu
    End Function

    <TearDown>
    Public Sub CloseWindows()
        ' The terminals' stand-ins keep polling their files while connected: they are disconnected first.
        Dim menuField = GetType(MyProject.MyForms).GetField("m_MainMenu", BindingFlags.Instance Or BindingFlags.Public)
        Dim menu = If(menuField Is Nothing, Nothing, TryCast(menuField.GetValue(MyProject.Forms), MainMenu))
        If menu IsNot Nothing Then
            For n = 1 To 20
                Try
                    menu.GetType().GetField("axCZKEM" & n).GetValue(menu).Disconnect()
                Catch
                End Try
            Next
        End If
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Try
                ' Mono's balloon tip window hangs when hidden: it is only disposed.
                If f.GetType().Name <> "BalloonWindow" Then f.Hide()
                f.Dispose()
            Catch
            End Try
        Next
        ' Mono leaves a form out of OpenForms once its window is rebuilt (tray): every default instance goes too.
        For Each field In GetType(MyProject.MyForms).GetFields(BindingFlags.Instance Or BindingFlags.Public)
            Dim f = TryCast(field.GetValue(MyProject.Forms), Form)
            Try
                If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Dispose()
            Catch
            End Try
        Next
        Answers.Clear()
        Try
            If ClassCon.SQLread IsNot Nothing AndAlso Not ClassCon.SQLread.IsClosed Then ClassCon.SQLread.Close()
            ClassCon.sqlcon.Close()
        Catch
        End Try
    End Sub

    ''' <summary>The next modal window for which the handler answers True is handled by it.</summary>
    Protected Shared Sub WhenShown(handler As Func(Of Form, Boolean))
        Answers.Add(handler)
    End Sub

    ''' <summary>The next window of this type is filled by the action, then closed with OK.</summary>
    Protected Shared Sub WhenShown(Of T As Form)(fill As Action(Of T))
        Answers.Add(Function(f)
                        If TypeOf f IsNot T Then Return False
                        fill(DirectCast(f, T))
                        Return True
                    End Function)
    End Sub

    ''' <summary>Answers the next input box with the text.</summary>
    Protected Shared Sub AnswerInputBox(text As String)
        Answers.Add(Function(f)
                        If f.GetType() IsNot GetType(Form) OrElse Not AllControls(f).OfType(Of TextBox)().Any() Then Return False
                        Dim box = AllControls(f).OfType(Of TextBox)().First()
                        box.Text = text
                        f.DialogResult = DialogResult.OK
                        Return True
                    End Function)
    End Sub

    Private Shared Sub Watch(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                If f Is Answered AndAlso DateTime.Now < AnsweredAt.AddSeconds(5) Then Continue For
                Dim field = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Messages.Add(If(field IsNot Nothing, CStr(field.GetValue(f)), f.Text))
                Dim handled = False
                For Each answer In Answers.ToList()
                    If answer(f) Then Answers.Remove(answer) : handled = True : Answered = f : AnsweredAt = DateTime.Now : Exit For
                Next
                If Not handled Then f.Close()
                Continue For
            End If
            For Each answer In Answers.ToList()
                If answer(f) Then
                    Answers.Remove(answer)
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>Every control of the form, nested ones included.</summary>
    Protected Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

    ''' <summary>Lets the message loop run until the condition holds or the time is out.</summary>
    Protected Shared Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not condition()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>Runs SQL on the program's own shared connection and returns the first column of each row.</summary>
    Protected Shared Function Query(sql As String, ParamArray values() As Object) As List(Of Object)
        Dim result As New List(Of Object)
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            .CommandText = sql
            .Parameters.Clear()
            For Each v In values
                .Parameters.AddWithValue("?", v)
            Next
        End With
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        While ClassCon.SQLread.Read
            result.Add(ClassCon.SQLread(0))
        End While
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()
        Return result
    End Function

    Protected Shared Sub Execute(sql As String, ParamArray values() As Object)
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            .CommandText = sql
            .Parameters.Clear()
            For Each v In values
                .Parameters.AddWithValue("?", v)
            Next
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
    End Sub

    ''' <summary>The program's own default instance of each form.</summary>
    ''' <summary>Makes the HR file from the platform's schema and rows, and opens it as the program does at login.</summary>
    Protected Sub OpenHrDatabase(platform As Integer, rows As String)
        Dim hr = Path.Combine(Folder, "hr.db")
        Using connection As New SqliteConnection("Data Source=" & hr)
            connection.Open()
            Using command = connection.CreateCommand()
                command.CommandText = If(platform = 0, "", File.ReadAllText(Schema(platform))) & rows
                If command.CommandText <> "" Then command.ExecuteNonQuery()
            End Using
        End Using
        MySettings.Default.db_server = hr
        MySettings.Default.plat_form = CStr(platform)
        ' Saved settings outlive a test: those the HR lookups read start from their defaults.
        MySettings.Default.corresp_mat_pers = False
        MySettings.Default.disabled_pers = False
        MySettings.Default.matricule_length = 6
        ClassCon.EstablishORAConnection()
    End Sub

    Private Shared Function Schema(platform As Integer) As String
        Dim dir = Path.GetDirectoryName(GetType(TestBase).Assembly.Location)
        While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir, "stubs", "OracleClient", "platform1.sql"))
            dir = Path.GetDirectoryName(dir)
        End While
        Return Path.Combine(dir, "stubs", "OracleClient", "platform" & platform & ".sql")
    End Function

    Friend Shared ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property
End Class
