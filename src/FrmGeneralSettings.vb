Imports Microsoft.Win32

Public Class FrmGeneralSettings

    Private Sub FrmGeneralSettings_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any error is swallowed so saving parameters can never stop the form from closing.
        Try
            'Sauvegarde des param général du fichier .log
            Sauve_Param_Global()

            ' StreamWriter with a bare path overwrites SauveParam.log on each close instead of
            ' appending.
            Dim objWriter As New System.IO.StreamWriter(AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
            objWriter.Write(strSauveParam.ToString & Environment.NewLine)

            objWriter.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Assigning the controls below raises their TextChanged and CheckedChanged handlers, so
    ''' loading re-saves each setting and, when startup is on, rewrites the Run registry value.
    ''' </summary>
    Private Sub FrmGeneralSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Device count, ID length, startup and repair settings are editable only when a product
        ' key is stored.
        If My.Settings.product_key = vbNullString Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
        Else
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
        End If

        TxtDevicesCount.Text = My.Settings.str_devices_count
        TxtMatriculeLength.Text = My.Settings.matricule_length

        If My.Settings.demar_rage = vbNullString Then
            DemarrageCheckBox.Checked = False
        Else
            DemarrageCheckBox.Checked = True
        End If

        If My.Settings.str_screensaver = vbNullString Then
            CheckboxScreenSaver.Checked = False
        Else
            CheckboxScreenSaver.Checked = True
        End If

        ' Inverted flag: an empty beep_last_enroll means sound is on; the handler stores the text
        ' only to switch it off.
        If My.Settings.beep_last_enroll = vbNullString Then
            CheckBoxSoundEffect.Checked = True
        Else
            CheckBoxSoundEffect.Checked = False
        End If

        ' Inverted flag like beep_last_enroll: empty repair_DB means automatic repair is on.
        If My.Settings.repair_DB = vbNullString Then
            RepairDBCheckBox.Checked = True
        Else
            RepairDBCheckBox.Checked = False
        End If

        TxtSpeedScreensaver.Text = My.Settings.str_speed_screensaver

        If My.Settings.upgrade_reports = "" Then
            UpgradeReportsCheckBox.Checked = False
        Else
            UpgradeReportsCheckBox.Checked = True
        End If

        ' Only the exact text "str_auto_logdata" means export is off; any other value, including
        ' empty, shows it as on.
        If My.Settings.str_auto_logdata = "str_auto_logdata" Then
            CheckBoxAutoLogData.Checked = False
        Else
            CheckBoxAutoLogData.Checked = True
        End If

    End Sub

    Private Sub TxtMatriculeLength_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMatriculeLength.TextChanged
        ' An empty box stores Nothing. MaxLength 2 and the digit filter keep the value between 0
        ' and 99.
        If TxtMatriculeLength.Text = vbNullString Then
            My.Settings.matricule_length = Nothing
            My.Settings.Save()
        Else
            My.Settings.matricule_length = CInt(TxtMatriculeLength.Text)
            My.Settings.Save()
        End If
    End Sub

    Private Sub DemarrageCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DemarrageCheckBox.CheckedChanged

        If DemarrageCheckBox.Checked = True Then
            AddCurrentKey(My.Application.Info.AssemblyName, System.Reflection.Assembly.GetEntryAssembly.Location)

            My.Settings.demar_rage = "demarrage"
            My.Settings.Save()
        Else
            RemoveCurrentKey(My.Application.Info.AssemblyName)

            My.Settings.demar_rage = vbNullString
            My.Settings.Save()
        End If

    End Sub

    Private Sub AddCurrentKey(ByVal name As String, ByVal path As String)
        'Ajouter l'application dans le registre.
        Dim HKCU As RegistryKey
        ' Per-user Run key: Windows starts the entry at logon. The value name is the assembly
        ' name, so add and remove must use the same name.
        HKCU = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        HKCU.SetValue(name, path)
        'Application enregistré dans le registre.
    End Sub

    Private Sub RemoveCurrentKey(ByVal name As String)
        'Supprimer l'application dans le registre.
        Dim HKCU As RegistryKey
        HKCU = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        ' False means a missing value raises no error, so unchecking twice is harmless.
        HKCU.DeleteValue(name, False)
        'Application supprimé dans le registre.
    End Sub

    Private Sub CheckboxScreenSaver_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckboxScreenSaver.CheckedChanged
        If CheckboxScreenSaver.Checked = True Then
            My.Settings.str_screensaver = "str_screensaver"
            My.Settings.Save()
            ' The speed box can be edited only while the screensaver is on.
            TxtSpeedScreensaver.Enabled = True
        Else
            My.Settings.str_screensaver = vbNullString
            My.Settings.Save()
            TxtSpeedScreensaver.Enabled = False
        End If
    End Sub

    Private Sub TxtSpeedScreensaver_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSpeedScreensaver.TextChanged
        ' Values under 60 are not stored, so while typing "120" the "1" and "12" steps keep the
        ' previous speed and only "120" is saved. The KeyPress filter keeps the text to digits for
        ' CDbl.
        If Not TxtSpeedScreensaver.Text = vbNullString AndAlso (CDbl(TxtSpeedScreensaver.Text) >= 60.0) Then
            My.Settings.str_speed_screensaver = TxtSpeedScreensaver.Text
            My.Settings.Save()

            'Screensaver ready---->
            intInc = 0
        End If
    End Sub

    Private Sub LinkScreensaver_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkScreensaver.LinkClicked
        FrmScreensaver.Show()
    End Sub

    Private Sub TxtDevicesCount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDevicesCount.KeyPress
        ' Ctrl-A arrives as character 1; it selects all the text and is consumed so the digit
        ' filter below never sees it.
        Select Case (e.KeyChar = Convert.ToChar(1))
            Case True
                ' Convert.ToChar(1) is the code for CTRL-A, so we test for CTRL-A here... 
                DirectCast(sender, TextBox).SelectAll()
                e.Handled = True
        End Select

        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        If (InStr("12345" & ControlChars.Back, Chr(KeyAscii)) = 0) Then e.Handled = True
    End Sub

    Private Sub TxtMatriculeLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMatriculeLength.KeyPress
        Select Case (e.KeyChar = Convert.ToChar(1))
            Case True
                ' Convert.ToChar(1) is the code for CTRL-A, so we test for CTRL-A here... 
                DirectCast(sender, TextBox).SelectAll()
                e.Handled = True
        End Select

        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        If (InStr("0123456789" & ControlChars.Back, Chr(KeyAscii)) = 0) Then e.Handled = True
    End Sub

    Private Sub TxtSpeedScreensaver_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSpeedScreensaver.KeyPress
        Select Case (e.KeyChar = Convert.ToChar(1))
            Case True
                ' Convert.ToChar(1) is the code for CTRL-A, so we test for CTRL-A here... 
                DirectCast(sender, TextBox).SelectAll()
                e.Handled = True
        End Select

        Dim KeyAscii As Short

        KeyAscii = Asc(e.KeyChar)
        If (InStr("0123456789" & ControlChars.Back, Chr(KeyAscii)) = 0) Then e.Handled = True
    End Sub

    Private Sub TxtDevicesCount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDevicesCount.TextChanged
        ' An empty box leaves the stored count unchanged. The KeyPress filter and MaxLength 1
        ' limit input to one digit from 1 to 5.
        If Not TxtDevicesCount.Text = vbNullString Then
            My.Settings.str_devices_count = TxtDevicesCount.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub CheckBoxSoundEffect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSoundEffect.CheckedChanged
        If CheckBoxSoundEffect.Checked = True Then
            My.Settings.beep_last_enroll = vbNullString
            My.Settings.Save()
        Else
            My.Settings.beep_last_enroll = "beep_last_enroll"
            My.Settings.Save()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub

    Private Sub CmbAlwaysOnly_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAlwaysOnly.TextChanged

    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate, Me.Activated
        Try
            SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RepairDBCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepairDBCheckBox.CheckedChanged
        If RepairDBCheckBox.Checked = True Then
            My.Settings.repair_DB = vbNullString
            My.Settings.Save()
        Else
            My.Settings.repair_DB = "repair_DB"
            My.Settings.Save()
        End If
    End Sub

    Private Sub UpgradeReportsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpgradeReportsCheckBox.CheckedChanged
        If UpgradeReportsCheckBox.Checked = True Then
            My.Settings.upgrade_reports = "upgrade_reports"
            My.Settings.Save()
        Else
            My.Settings.upgrade_reports = ""
            My.Settings.Save()
        End If
    End Sub

    Private Sub CheckBoxAutoLogData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAutoLogData.CheckedChanged
        ' Inverted storage: checked writes an empty string, unchecked writes the marker text read
        ' at load.
        If CheckBoxAutoLogData.Checked = True Then
            My.Settings.str_auto_logdata = ""
            My.Settings.Save()
        Else
            My.Settings.str_auto_logdata = "str_auto_logdata"
            My.Settings.Save()
        End If
    End Sub

End Class
