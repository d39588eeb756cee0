Partial Public Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        My.Settings.str_startup_path = Application.StartupPath
        My.Settings.Save()

        'Set up the dialog text at runtime according to the application's assembly information.  
        Version.Text = System.String.Format("Version {0}", "{" & My.Application.Info.Version.ToString(2) & "}")

        'Copyright info.
        Copyright.Text = My.Application.Info.Copyright

        'Product security
        If My.Settings.str_security < 2019 Then
            ' A stored year below 2019 is raised to 2032; the comparison relies on VB converting
            ' the setting to a number.
            My.Settings.str_security = "2032"
            My.Settings.Save()
            Try

                ClassCon.Sauve_Param_Global()

                Dim MyFile As System.IO.StreamWriter
                ' The writer is created without append, so each write replaces the log with the
                ' latest value.
                MyFile = New System.IO.StreamWriter(System.AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
                MyFile.Write(ClassCon.strSauveParam.ToString + System.Environment.NewLine)
                MyFile.Close()

            Catch exp As Exception

            End Try

        End If

        'Product security
        If Today.Year > My.Settings.str_security Then

            ' Once the current year passes the stored one, the key is cleared and str_init_sec is
            ' given a value, which keeps the seeding branch below from filling the key again.
            My.Settings.product_key = Nothing
            My.Settings.str_init_sec = "str_init_sec"
            My.Settings.Save()

            Try

                ClassCon.Sauve_Param_Global()

                Dim MyFile As System.IO.StreamWriter
                MyFile = New System.IO.StreamWriter(System.AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
                MyFile.Write(ClassCon.strSauveParam.ToString + System.Environment.NewLine)
                MyFile.Close()

            Catch exp As Exception

            End Try
        Else

            ' In VB, comparing a string with Nothing is also true for an empty string, so fresh or
            ' blank settings both receive the placeholder key.
            If My.Settings.product_key = Nothing And My.Settings.str_init_sec = Nothing Then

                My.Settings.product_key = "XXXX-XXXX-XXXX-XXXX"
                My.Settings.Save()

                Try

                    ClassCon.Sauve_Param_Global()

                    Dim MyFile As System.IO.StreamWriter
                    MyFile = New System.IO.StreamWriter(System.AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
                    MyFile.Write(ClassCon.strSauveParam.ToString + System.Environment.NewLine)
                    MyFile.Close()

                Catch exp As Exception

                End Try
            End If


        End If


        ' Runs after the settings work, so a second launch still saves and logs before it ends.
        If AlreadyRunning() Then
            MsgBox("L'application est en cours d'exécution", MsgBoxStyle.Information, My.Application.Info.Title)
            End
        End If

    End Sub


    Private Function AlreadyRunning() As Boolean

        Dim currentProcess As Process
        currentProcess = Process.GetCurrentProcess
        Dim processName As String = currentProcess.ProcessName
        Dim processes() As Process = Process.GetProcessesByName(processName)

        ' The list includes the current process itself, so a single entry means no other copy
        ' exists.
        If processes.Length = 1 Then
            Return False
        End If

        Dim i As Integer
        For i = 0 To processes.Length - 1
            ' Only an earlier-started copy counts, so the later of two launches is the one that
            ' exits. A process whose start time cannot be read (another user's, or elevated) is not
            ' shown to be earlier, so it does not count.
            Try
                If processes(i).StartTime < currentProcess.StartTime Then
                    Return True
                End If
            Catch ex As System.ComponentModel.Win32Exception
            End Try
        Next
        Return False
    End Function

    ''' <summary>
    ''' Unlike AlreadyRunning, any other process with the same name counts, whatever its start time.
    ''' </summary>
    Private Function AlreadyRunning_Almost() As Boolean
        Dim current As Process = Process.GetCurrentProcess
        Dim processName As String = current.ProcessName
        Dim processes() As Process = Process.GetProcessesByName(processName)

        Return processes.Length > 1

    End Function

    ''' <summary>
    ''' Handles both activation and deactivation; failures from SaveMemory are ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate

        Try

            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception

        End Try

    End Sub
End Class
