' Runs an administration window that edits the settings stored in My.Settings and handles database
' tasks. Load copies each setting into its control. Each control's change handler writes its value
' back and calls My.Settings.Save at once, so there is no separate apply step, and the value
' assignments in Load can fire those handlers. Several string settings work as inverted flags: an
' empty value means the option is on, and a marker string equal to the setting's own name means it
' is off. The link handlers cover activation, the database location and a restart, a parameter
' file built through ClassCon, and counting or deleting one year's rows through ClassCon's shared
' command, connection and reader.
Imports System.IO

Public Class FrmAdmin

    ''' <summary>
    ''' Runs on close. ClassCon.Sauve_Param_Global fills ClassCon.strSauveParam, and that text is
    ''' written to SauveParam.log in the application folder. The StreamWriter opens without append,
    ''' so it replaces any earlier content. Any error is swallowed so that closing is never blocked.
    ''' LinkDatabase also calls this directly with Nothing as the event argument, which works
    ''' because e is never read.
    ''' </summary>
    Private Sub FrmAdmin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            Call ClassCon.Sauve_Param_Global()
            Dim Str As New StreamWriter(AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
            Str.Write(ClassCon.strSauveParam.ToString & Environment.NewLine)
            Str.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.TxtTitle.Text = My.Application.Info.Title & " " & _
             String.Format("Version {0}", "{" & My.Application.Info.Version.ToString(2) & "}") & " " & _
             My.Application.Info.Copyright

        ' TxtYear starts at the current year and sets the year used by the count and delete links
        ' at the end of this form.
        Me.TxtYear.Value = Today.Year

        ' In VB, comparing a String to Nothing is also true for "", so an empty key shows as not
        ' activated. Any stored key containing "TR" shows as trial, and every other key shows as
        ' final.
        If My.Settings.product_key = Nothing Then
            LblVersion.Text = "Application non activée"
            LblVersion.ForeColor = System.Drawing.Color.Red
        ElseIf My.Settings.product_key.Contains("TR") Then
            LblVersion.Text = "Version d'essai"
            LblVersion.ForeColor = System.Drawing.Color.Red
        Else
            LblVersion.Text = "Version finale"
            LblVersion.ForeColor = System.Drawing.Color.Green
        End If


        ' An empty database path means the application folder is used, so the label shows
        ' Application.StartupPath instead.
        If My.Settings.str_db_path = Nothing Then
            Me.LblDBLoacation.Text = Application.StartupPath
        Else
            LblDBLoacation.Text = My.Settings.str_db_path
        End If


        ' Each assignment below can raise that control's change handler, which writes the same
        ' value back and saves the settings again.
        Me.NumericUpDown1.Value = My.Settings.splashscreen_timeout
        ' This flag is inverted: an empty setting means the option is on, and the handler stores
        ' the marker "auto_update" when the box is cleared. A fresh settings file therefore shows
        ' the box checked. The calendar, platform and background-worker flags below follow the
        ' same rule.
        If My.Settings.auto_update = Nothing Then
            Me.AutoUpdateCheckBox.Checked = True
        Else
            Me.AutoUpdateCheckBox.Checked = False
        End If
        Me.TxtMatriculeLength.Text = CStr(My.Settings.matricule_length)
        Me.TxtDevicesCount.Text = My.Settings.str_devices_count
        If My.Settings.init_calendar = Nothing Then
            Me.CalendarCheckBox.Checked = True
        Else
            Me.CalendarCheckBox.Checked = False
        End If
        If My.Settings.enable_platform = Nothing Then
            Me.ActivPlatformCheckBox.Checked = True
        Else
            Me.ActivPlatformCheckBox.Checked = False
        End If
        If My.Settings.loading_enroll_read = Nothing Then
            Me.BackGroundWorkerCheckBox.Checked = True
        Else
            Me.BackGroundWorkerCheckBox.Checked = False
        End If
        ' When MainMenu is not visible, the company-name option is forced off and locked.
        If MainMenu.Visible Then
            Me.AddCompanyNameCheckBox.Enabled = True
        Else
            Me.AddCompanyNameCheckBox.Checked = False
            Me.AddCompanyNameCheckBox.Enabled = False
        End If

        ' These three settings are read straight into Checked. Their handlers store the box's
        ' CheckState.
        MultiCmpModeCheckBox.Checked = My.Settings.multi_cmp_mode

        CorrespondenceCheckBox.Checked = My.Settings.corresp_mat_pers
        DisabledPersCheckBox.Checked = My.Settings.disabled_pers
        ' upgrade_reports counts as checked for any non-empty text. back_report must equal
        ' "back_report" exactly. str_ctr_ping is inverted, so its marker means unchecked.
        If My.Settings.upgrade_reports = "" Then
            UpgradeReportsCheckBox.Checked = False
        Else
            UpgradeReportsCheckBox.Checked = True
        End If
        If My.Settings.back_report = "back_report" Then
            BackgroundReportCheckBox.Checked = True
        Else
            BackgroundReportCheckBox.Checked = False
        End If
        If My.Settings.str_ctr_ping = "str_ctr_ping" Then
            PingCtrCheckBox.Checked = False
        Else
            PingCtrCheckBox.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The input is accepted only when it equals one of two fixed key strings. On success the key
    ''' is saved and MainMenu's banner is switched. A trial key shows the Vbeta image, the
    ''' activation link and picture, and a title panel 83 pixels high. A final key shows the logo,
    ''' hides both and fills the panel. A wrong key shows an error and exits before the label is
    ''' refreshed.
    ''' </summary>
    Private Sub LinkProductKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkProductKey.LinkClicked
        Try
            Dim InputText As String = InputBox("SVP insérer la clé de produit")
            ' res is a String, so assigning 1 stores "1", which the test below compares against.
            Dim res As String = Nothing
            ' InputBox returns "" on Cancel, which equals Nothing here, so cancelling or entering
            ' nothing exits quietly.
            If InputText <> Nothing Then
                If InputText = "<PRODUCT_KEY_TRIAL>" Then
                    res = 1
                ElseIf InputText = "<PRODUCT_KEY_FULL>" Then
                    res = 1
                End If
                If res = "1" Then
                    My.Settings.product_key = InputText
                    My.Settings.Save()

                    If My.Settings.product_key.Contains("TR") Then
                        MsgBox("Application activée,Version d'essai", MsgBoxStyle.Information, "Activation")
                        MainMenu.PicBeta.Image = My.Resources.Vbeta
                        MainMenu.LinkActivate.Show()
                        MainMenu.PicBetaActivation.Show()
                        MainMenu.PicPanelTitle.Dock = DockStyle.Top
                        MainMenu.PicPanelTitle.Height = 83
                    Else
                        MsgBox("Application activée,Version finale", MsgBoxStyle.Information, "Activation")
                        MainMenu.PicBeta.Image = My.Resources.Logo_Priteno_new
                        MainMenu.LinkActivate.Hide()
                        MainMenu.PicBetaActivation.Hide()
                        MainMenu.PicPanelTitle.Dock = DockStyle.Fill
                    End If

                Else
                    MsgBox("vérifier la clé de produit !!!", MsgBoxStyle.Critical, "Activation")
                    Exit Sub
                End If

            Else
                Exit Sub
            End If

            ' Refreshes the label with the same rules as Load, so the new state appears without
            ' reopening the form.
            If My.Settings.product_key = Nothing Then
                Me.LblVersion.Text = "Application non activée"
                Me.LblVersion.ForeColor = System.Drawing.Color.Red
            ElseIf My.Settings.product_key.Contains("TR") Then
                Me.LblVersion.Text = "Version d'essai"
                Me.LblVersion.ForeColor = System.Drawing.Color.Red
            Else
                Me.LblVersion.Text = "Version finale"
                Me.LblVersion.ForeColor = System.Drawing.Color.Green
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, sets the edit_db_location marker and restarts. It launches a new copy of
    ''' the executable from the base directory, then End stops this one. Any exception is shown in a
    ''' message box.
    ''' </summary>
    Private Sub LinkDatabase_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDatabase.LinkClicked
        Try
            If MsgBox("Êtes-vous sûr que vous voulez modifier l'emplacement de la base de données ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Base de données") = MsgBoxResult.Yes Then
                My.Settings.edit_db_location = "edit_db_location"
                My.Settings.Save()
                MsgBox("Pour changer l'emplacement de la base données il faut redémarrer l'application", MsgBoxStyle.Information, "Base de données")
                ' End stops this process at once, before FormClosing: SauveParam.log is written here,
                ' as the next start reads it back over the settings.
                FrmAdmin_FormClosing(Me, Nothing)
                Process.Start(AppDomain.CurrentDomain.BaseDirectory & My.Application.Info.AssemblyName & ".exe")
                End
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Base de données", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, which runs FormClosing and so writes the parameter file.
    ''' </summary>
    Private Sub FrmAdmin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Saves on every change of the spinner, including the one Load makes.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        My.Settings.splashscreen_timeout = NumericUpDown1.Value
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Both activation and deactivation call SaveMemory. Any failure there is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does the same save as FormClosing, on demand, and reports either success or the exception
    ''' message.
    ''' </summary>
    Private Sub LinkSauveParam_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSauveParam.LinkClicked
        Try
            Call ClassCon.Sauve_Param_Global()
            Dim Str As New StreamWriter(AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
            Str.Write(ClassCon.strSauveParam.ToString & Environment.NewLine)
            Str.Close()
            MsgBox("Paramètres sauvegardée avec succès", MsgBoxStyle.Information, My.Application.Info.Title)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' Checked stores Nothing (on). Cleared stores the marker, matching the inverted test in Load.
    ''' </summary>
    Private Sub AutoUpdateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoUpdateCheckBox.CheckedChanged
        If AutoUpdateCheckBox.Checked = True Then
            My.Settings.auto_update = Nothing
            My.Settings.Save()
        Else
            My.Settings.auto_update = "auto_update"
            My.Settings.Save()
        End If
    End Sub

    Private Sub LinkShortCut_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkShortCut.LinkClicked
        DesktopShortcut.CheckShortcut()
    End Sub

    ''' <summary>
    ''' An empty box stores 0. Any other text is converted with CInt. The KeyPress handler limits
    ''' typing to digits.
    ''' </summary>
    Private Sub TxtMatriculeLength_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMatriculeLength.TextChanged
        If TxtMatriculeLength.Text = Nothing Then
            My.Settings.matricule_length = 0
            My.Settings.Save()
        Else
            My.Settings.matricule_length = CInt(TxtMatriculeLength.Text)
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' The chosen folder is trimmed and saved. The label refresh sits after the Try, so it also
    ''' runs on cancel or error, and it shows the startup path when no folder is stored.
    ''' </summary>
    Private Sub LinkSharedDB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSharedDB.LinkClicked
        Try
            Dim Dlg As New FolderBrowserDialog
            Dlg.Description = "Choisissez l'emplacement de la base de données"
            If Dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim sFolder As String = Trim(Dlg.SelectedPath)
                My.Settings.str_db_path = sFolder
                My.Settings.Save()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Base de données", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        If My.Settings.str_db_path = Nothing Then
            Me.LblDBLoacation.Text = Application.StartupPath
        Else
            LblDBLoacation.Text = My.Settings.str_db_path
        End If
    End Sub

    ''' <summary>
    ''' Clearing the path sends the application back to its own folder, and the label then shows the
    ''' startup path.
    ''' </summary>
    Private Sub LinkReset_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkReset.LinkClicked
        If MsgBox("Êtes-vous sûr que vous voulez réinitialiser l'emplacement de la base de données ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Base de données") = MsgBoxResult.Yes Then
            My.Settings.str_db_path = Nothing
            My.Settings.Save()
            If My.Settings.str_db_path = Nothing Then
                Me.LblDBLoacation.Text = Application.StartupPath
            Else
                LblDBLoacation.Text = My.Settings.str_db_path
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes the embedded Enroll resource as Enroll.mdb in the base directory. The False argument
    ''' overwrites any existing file rather than appending. Clearing str_db_path then makes the
    ''' application-folder database the one in use. If the write fails, the stored path stays as it
    ''' was.
    ''' </summary>
    Private Sub LinkCreateDB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCreateDB.LinkClicked
        If MsgBox("Êtes-vous sûr que vous voulez créer une base de données ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Base de données") = MsgBoxResult.Yes Then
            Try
                My.Computer.FileSystem.WriteAllBytes(AppDomain.CurrentDomain.BaseDirectory & "Enroll.mdb", My.Resources.Enroll, False)
                My.Settings.str_db_path = Nothing
                My.Settings.Save()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Base de données", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Empty text is not saved, so clearing the box keeps the last stored count.
    ''' </summary>
    Private Sub TxtDevicesCount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDevicesCount.TextChanged
        If TxtDevicesCount.Text = Nothing Then
        Else
            My.Settings.str_devices_count = TxtDevicesCount.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub TxtDevicesCount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDevicesCount.KeyPress
        ' Character code 1 is what Ctrl+A produces in KeyPress, and it selects all the text in the
        ' box.
        If (e.KeyChar = System.Convert.ToChar(1)) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        ' For example, '7' has code 55 and is found at position 8 of the allowed list, so it
        ' passes. 'a' gives 0, so it is blocked.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Only digits and Backspace get through. Every other key is marked handled.
        If InStr("0123456789" & ControlChars.Back, Chr(KeyAscii)) = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Uses the same Ctrl+A handling and digit filter as TxtDevicesCount_KeyPress.
    ''' </summary>
    Private Sub TxtMatriculeLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMatriculeLength.KeyPress
        If (e.KeyChar = System.Convert.ToChar(1)) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If InStr("0123456789" & ControlChars.Back, Chr(KeyAscii)) = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Inverted flag: checked stores Nothing, cleared stores "init_calendar".
    ''' </summary>
    Private Sub CalendarCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarCheckBox.CheckedChanged
        If CalendarCheckBox.Checked = True Then
            My.Settings.init_calendar = Nothing
            My.Settings.Save()
        Else
            My.Settings.init_calendar = "init_calendar"
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Besides storing the inverted flag, applies the choice at once to LoginForm's platform combo
    ''' box.
    ''' </summary>
    Private Sub ActivPlatformCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivPlatformCheckBox.CheckedChanged
        If ActivPlatformCheckBox.Checked = True Then
            My.Settings.enable_platform = Nothing
            My.Settings.Save()
            LoginForm.CmbPlatform.Enabled = True
        Else
            My.Settings.enable_platform = "enable_platform"
            My.Settings.Save()
            LoginForm.CmbPlatform.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Inverted flag: checked stores Nothing, cleared stores "loading_enroll_read".
    ''' </summary>
    Private Sub BackGroundWorkerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackGroundWorkerCheckBox.CheckedChanged
        If BackGroundWorkerCheckBox.Checked = True Then
            My.Settings.loading_enroll_read = Nothing
            My.Settings.Save()
        Else
            My.Settings.loading_enroll_read = "loading_enroll_read"
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved here. The box only shows or hides MainMenu's virtual device panel for the
    ''' current run.
    ''' </summary>
    Private Sub VirtualDeviceCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VirtualDeviceCheckBox.CheckedChanged
        If VirtualDeviceCheckBox.Checked = True Then
            MainMenu.PnlVirtualDevice.Show()
        Else
            MainMenu.PnlVirtualDevice.Hide()
        End If
    End Sub

    Private Sub TxtStartupPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtStartupPath.TextChanged
    End Sub

    ''' <summary>
    ''' The CheckState value is stored and read back into Checked in Load, so Unchecked (0) becomes
    ''' False and Checked (1) becomes True.
    ''' </summary>
    Private Sub MultiCmpModeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiCmpModeCheckBox.CheckedChanged
        My.Settings.multi_cmp_mode = MultiCmpModeCheckBox.CheckState
        My.Settings.Save()
    End Sub

    Private Sub CorrespondenceCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrespondenceCheckBox.CheckedChanged
        My.Settings.corresp_mat_pers = CorrespondenceCheckBox.CheckState
        My.Settings.Save()
    End Sub

    Private Sub DisabledPersCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisabledPersCheckBox.CheckedChanged
        My.Settings.disabled_pers = DisabledPersCheckBox.CheckState
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Checked stores the marker and cleared stores empty text, matching Load's non-empty test.
    ''' </summary>
    Private Sub UpgradeReportsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeReportsCheckBox.CheckedChanged
        If UpgradeReportsCheckBox.Checked = True Then
            My.Settings.upgrade_reports = "upgrade_reports"
            My.Settings.Save()
        Else
            My.Settings.upgrade_reports = ""
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Cleared stores Nothing. Load treats anything other than the exact marker as unchecked.
    ''' </summary>
    Private Sub BackgroundReportCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundReportCheckBox.CheckedChanged
        If BackgroundReportCheckBox.Checked = True Then
            My.Settings.back_report = "back_report"
            My.Settings.Save()
        Else
            My.Settings.back_report = Nothing
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Opens the download form modally, so this form waits until it closes.
    ''' </summary>
    Private Sub LinkDonloadParam_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDonloadParam.LinkClicked
        FrmParamDownload.ShowDialog()
    End Sub

    ''' <summary>
    ''' Inverted: checked stores "", and cleared stores the marker that Load reads as unchecked.
    ''' </summary>
    Private Sub PingCtrCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PingCtrCheckBox.CheckedChanged
        If PingCtrCheckBox.Checked = True Then
            My.Settings.str_ctr_ping = ""
            My.Settings.Save()
        Else
            My.Settings.str_ctr_ping = "str_ctr_ping"
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Counts the rows in TblCalendar and TblPointages whose cod_jour falls within the chosen year,
    ''' then shows both counts. Both queries reuse ClassCon's shared command and reader, and each
    ''' reader is closed before the command runs again.
    ''' </summary>
    Private Sub LinkSelectFromDb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSelectFromDb.LinkClicked
        Try
            ' The day code is the year followed by a three-digit day number, e.g. 2012 gives
            ' 2012001 to 2012366. With the 1987–2399 range of TxtYear, the largest code is
            ' 2399366, which fits in an Integer.
            Dim cod_jour_deb As Integer = CStr(TxtYear.Value) & "001"
            Dim cod_jour_fin As Integer = CStr(TxtYear.Value) & "366"
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "select COUNT('X') from TblCalendar WHERE cod_jour between " & cod_jour_deb & " and " & cod_jour_fin & ""
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            Dim EffCalandrier As String = ""
            ' COUNT returns a single row, so the loop runs once. The count stays "" only if no row
            ' is read.
            While ClassCon.SQLread.Read
                EffCalandrier = ClassCon.SQLread.Item(0).ToString
            End While
            ClassCon.SQLread.Close()
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "select COUNT('X') from TblPointages WHERE cod_jour between " & cod_jour_deb & " and " & cod_jour_fin & ""
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            Dim EffPointages As String = ""
            While ClassCon.SQLread.Read
                EffPointages = ClassCon.SQLread.Item(0).ToString
            End While
            ClassCon.SQLread.Close()
            MsgBox("Calendrier " & TxtYear.Value & " : " & EffCalandrier & vbNewLine & _
                   "Pointages " & TxtYear.Value & " : " & EffPointages, _
                  MsgBoxStyle.Information, My.Application.Info.Title)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes using the same day-code range as the count link, so the counts
    ''' it shows are the rows removed. The two deletes run separately with no transaction. If the
    ''' second one fails, the calendar rows are already gone and the error is shown.
    ''' </summary>
    Private Sub LinkDeleteFromDb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDeleteFromDb.LinkClicked
        Try
            If MsgBox("Êtes-vous sûr que vous voulez supprimer les données de l'année " & CStr(TxtYear.Value) & " ?", _
                 MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
                Dim cod_jour_deb As Integer = CStr(TxtYear.Value) & "001"
                Dim cod_jour_fin As Integer = CStr(TxtYear.Value) & "366"
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .CommandText = "Delete from TblCalendar WHERE cod_jour between " & cod_jour_deb & " and " & cod_jour_fin & ""
                    .ExecuteNonQuery()
                End With
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .CommandText = "Delete from TblPointages WHERE cod_jour between " & cod_jour_deb & " and " & cod_jour_fin & ""
                    .ExecuteNonQuery()
                End With
                MsgBox("Opération réussie.", MsgBoxStyle.Information, My.Application.Info.Title)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
End Class
