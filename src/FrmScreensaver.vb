''' <summary>
''' Shows a screensaver-style display of the main menu's company name, the date and the time, and
''' watches the main menu's log list for a new last entry. Timer1 refreshes the clock and compares
''' the last log row with the highlight label; on a change it starts Timer2, which flashes that
''' label, and it may play a sound. BlinkState and BlinkCount belong to Timer2's flashing alone.
''' Escape or the exit picture hides the form instead of closing it, so the same instance and its
''' timers live on.
''' </summary>
Public Class FrmScreensaver
    ''' <summary>
    ''' Toggles between 0 and 1 to pick red or blue on alternate Timer2 ticks.
    ''' </summary>
    Dim BlinkState As Int32
    ''' <summary>
    ''' Counts Timer2 ticks in the current flash and is reset to 0 at 30.
    ''' </summary>
    Dim BlinkCount As Int32
   
    Private Sub FrmScreensaver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtCompany.Text = MainMenu.LblCompany.Text
        TxtDate.Text = Today.ToLongDateString.ToUpper

        TxtTime.Text = TimeOfDay.ToShortTimeString
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Date and time are refreshed only on a tick that falls in second zero, so the shown
            ' minute keeps up only if Timer1 ticks at least once a second.
            If TimeOfDay.Second.ToString("00") = "00" Then

                TxtDate.Text = Today.ToLongDateString.ToUpper

                TxtTime.Text = TimeOfDay.ToShortTimeString

            End If


            If MainMenu.lvLogs.Items.Count <> 0 Then
                ' Only the newest row is checked, and a row with empty column 3 leaves the label
                ' untouched.
                If MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(3).Text <> Nothing Then
                    ' Columns 3 and 6 are joined with three spaces, as the label stores them, so
                    ' an entry like "1001   In" triggers one flash and is quiet on later ticks.
                    If MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(3).Text & "   " & MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(6).Text <> LBlHighlight.Text Then
                        Timer2.Start()
                        ' The sound plays only while the setting equals Nothing and the form is
                        ' visible; a hidden form still flashes silently.
                        If My.Settings.beep_last_enroll = Nothing Then
                            If Me.Visible = True Then
                                My.Computer.Audio.Play(My.Resources.Last_Enroll, AudioPlayMode.Background)
                            End If
                        End If
                    End If
                    ' Written on every tick so the next comparison uses the newest entry.
                    LBlHighlight.Text = MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(3).Text & "   " & MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(6).Text
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Timer2 keeps the default 100 ms interval, so 30 ticks alternate red and blue for about 3
    ''' seconds and then reset to black. Because 30 is even, BlinkState ends at 0 and the next
    ''' flash starts red.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            BlinkCount = BlinkCount + 1
            If BlinkState = 0 Then
                LBlHighlight.ForeColor = Color.Red
                BlinkState = 1
            Else
                BlinkState = 0
                LBlHighlight.ForeColor = Color.Blue
            End If
            If BlinkCount = 30 Then

                Timer2.Stop()
                BlinkCount = 0
                LBlHighlight.ForeColor = Color.Black
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MainMenu.TxtID.Text = TextBox1.Text
        ' The test handler is called with no sender or event data, so it gets the ID only from the
        ' copied text box.
        MainMenu.BtnTest_Click(Nothing, Nothing)
    End Sub


    Private Sub LBlHighlight_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBlHighlight.MouseEnter
        LBlHighlight.ForeColor = Color.Green
    End Sub

    Private Sub LBlHighlight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBlHighlight.MouseLeave
        ' Leaving mid-flash sets black, but the next Timer2 tick recolours the label.
        LBlHighlight.ForeColor = Color.Black
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Runs on both gaining and losing focus, and any failure is ignored.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmScreensaver_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Hide()
        End Select
    End Sub

    Private Sub PicExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicExit.MouseEnter
        PicExit.Image = My.Resources.exitlight48
    End Sub

    Private Sub PicExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicExit.MouseLeave
        PicExit.Image = My.Resources.exit48
    End Sub

    Private Sub PicExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicExit.Click
        Hide()
    End Sub
End Class
