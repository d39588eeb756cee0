Imports CloudToolkitN6
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO

Public Class LoginForm
    Private Sub PasswordTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PasswordTextBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If PasswordTextBox.Text <> vbNullString Then
                    If CmbPlatform.Enabled = True Then
                        CmbPlatform.Focus()
                    Else
                        CmdOK_Click(Nothing, Nothing)
                    End If
                Else
                    PasswordTextBox.Focus()
                End If
        End Select
    End Sub
    Private Sub Load_UsersList()
        With mycommand
            .Connection = sqlcon
            .CommandText = "select user_login from TblUser order by IDUser"
        End With
        SQLread = mycommand.ExecuteReader
        CmbUsername.Items.Clear()
        While SQLread.Read
            CmbUsername.Items.Add(SQLread.GetValue(0))
        End While
        SQLread.Close()
        CmbUsername.SelectedIndex = -1
    End Sub
    Private Sub LoginForm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LoginForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblDate.Text = Today.ToLongDateString.ToUpper
        LblTime.Text = TimeOfDay.ToShortTimeString

        If My.Settings.str_link_check.Contains("203.0.113.10") = True Then
            My.Settings.str_link_check = "http://www.vendor.example/Check%20Updates/Check_Updates_StaffManager.LOG"
            My.Settings.Save()
        End If
        If My.Settings.str_link_update.Contains("203.0.113.10") = True Then
            My.Settings.str_link_update = "http://www.vendor.example/Update%204%20StaffManager/UPDATE-STAFFMANAGER.rar"
            My.Settings.Save()
        End If

        If My.Settings.str_link_check.Contains(".LOG") = True Then

        Else
            My.Settings.str_link_check = "http://www.vendor.example/Check%20Updates/Check_Updates_StaffManager.LOG"
            My.Settings.Save()
        End If

        If My.Settings.str_link_update.Contains(".rar") = True Then

        Else
            My.Settings.str_link_update = "http://www.vendor.example/Update%204%20StaffManager/UPDATE-STAFFMANAGER.rar"
            My.Settings.Save()
        End If

        If My.Settings.str_link_check.Contains("203.0.113.20") = True Then
            My.Settings.str_link_check = "http://www.vendor.example/Check%20Updates/Check_Updates_StaffManager.LOG"
            My.Settings.Save()
        End If
        If My.Settings.str_link_update.Contains("203.0.113.20") = True Then
            My.Settings.str_link_update = "http://www.vendor.example/Update%204%20StaffManager/UPDATE-STAFFMANAGER.rar"
            My.Settings.Save()
        End If

        If My.Settings.db_server = vbNullString Then
            My.Settings.db_server = "HOST"
            My.Settings.Save()
        End If
        If My.Settings.db_user = vbNullString Then
            My.Settings.db_user = "VELNOVO"
            My.Settings.Save()
        End If
        If My.Settings.db_pass = vbNullString Then
            My.Settings.db_pass = "<DB_PASSWORD>"
            My.Settings.Save()
        End If
        If My.Settings.product_key <> vbNullString Then
            If My.Settings.product_key.Contains("TR") = True Then
                PicBeta.Image = My.Resources.Vbeta
            Else
                PicBeta.Image = My.Resources.Logo_Priteno_new
            End If
        End If
        If My.Settings.plat_form = vbNullString Then
            My.Settings.plat_form = "0"
            My.Settings.Save()
        End If
        If My.Settings.plat_form <> vbNullString Then
            CmbPlatform.SelectedIndex = My.Settings.plat_form
        End If

        If My.Settings.enable_platform = vbNullString Then
            CmbPlatform.Enabled = True
        Else
            CmbPlatform.Enabled = False
        End If

        Load_Data()

    End Sub

    Public Sub Load_Data()
        If My.Settings.product_key = vbNullString Then
            PnlConnection.Show()
            Exit Sub
        Else
            PnlConnection.Hide()
        End If

            If My.Settings.edit_db_location <> vbNullString Then
                Try
                    Dim dialog As New FolderBrowserDialog
                    dialog.Description = "Choisissez l'emplacement de la base de données"
                    If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim test_path As String = Trim(dialog.SelectedPath)
                        If My.Settings.str_db_path = vbNullString Then
                            My.Computer.FileSystem.MoveFile(Application.StartupPath & "\Enroll.mdb", test_path & "\Enroll.mdb")
                            My.Settings.str_db_path = test_path
                            My.Settings.Save()
                        Else
                            My.Computer.FileSystem.MoveFile(My.Settings.str_db_path & "\Enroll.mdb", test_path & "\Enroll.mdb")
                            My.Settings.str_db_path = test_path
                            My.Settings.Save()
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Base de données", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                My.Settings.edit_db_location = vbNullString
                My.Settings.Save()
            End If

            Try
                EstablishConnection()
                If My.Settings.plat_form <> 0 Then
                    EstablishORAConnection()
                End If

                Try
                    If System.IO.File.Exists(My.Settings.str_startup_path & "\SqlUpdates.log") Then
                        Dim FileLines As New List(Of String)
                        Using sr As New System.IO.StreamReader(My.Settings.str_startup_path & "\SqlUpdates.log")
                            Dim Line As String
                            Line = sr.ReadLine()
                            While Not Line Is Nothing
                                FileLines.Add(Line)
                                Try
                                    With mycommand
                                        .Connection = sqlcon
                                        .CommandText = Line
                                        .ExecuteNonQuery()
                                    End With
                                Catch ex As Exception

                                End Try
                                Line = sr.ReadLine()
                            End While
                        End Using
                        System.IO.File.Delete(My.Settings.str_startup_path & "\SqlUpdates.log")
                    End If
                Catch ex As Exception
                    System.IO.File.Delete(My.Settings.str_startup_path & "\SqlUpdates.log")
                    MsgBox(ex.Message, MsgBoxStyle.Information, My.Application.Info.Title)

                End Try

                Load_UsersList()

                MainMenu.Load_Devices()
                Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

                If CmbUsername.Items.Count = 0 Then
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblUser(USER_LOGIN,PASS,TY_PE)values('admin','admin','Administrateur')"
                        .ExecuteNonQuery()
                    End With
                    MainMenu.Load_Devices()
                    Load_UsersList()
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If TimeOfDay.Second.ToString("00") = "00" Then
            LblTime.Text = TimeOfDay.ToShortTimeString
            LblDate.Text = Today.ToLongDateString.ToUpper
        End If
    End Sub

    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        If CmbUsername.Text = vbNullString Then
            MessageBox.Show("Ajouter le nom d'utilisateur", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CmbUsername.Focus()
            Exit Sub
        ElseIf PasswordTextBox.Text = vbNullString Then
            MessageBox.Show("Ajouter le mot de passe", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            PasswordTextBox.Focus()
            Exit Sub
        End If
        With mycommand
            .Connection = sqlcon
            .CommandText = "SELECT IDUser,ty_pe,config,ctrl,rpt,sett,opt,tools_,cnx,enroll_,del_,download_,upload_,usb_,time_,param,prvadmins,manualpnt,mdb_ FROM TblUser WHERE user_login=? and pass=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@user_login", Me.CmbUsername.Text)
            .Parameters.AddWithValue("@pass", Me.PasswordTextBox.Text)
        End With
        SQLread = mycommand.ExecuteReader
        mycommand.Parameters.Clear()
        While SQLread.Read
            If Not SQLread.GetString(1) Is Nothing Then
                Timer1.Stop()
                Me.Hide()

                MainMenu.LblPlatform.Text = CmbPlatform.Text

                If SQLread.GetString(1) = Trim("Administrateur") Then
                    '------------------------------------------------------- Admin
                    MainMenu.LblUsername.Text = CmbUsername.Text
                    MainMenu.LblRole.Text = "Administrateur"
                Else
                    '------------------------------------------------------- User
                    MainMenu.LblUsername.Text = CmbUsername.Text
                    MainMenu.LblRole.Text = "Utilisateur"
                    UPconfig = SQLread.GetValue(2).ToString
                    UPctrl = SQLread.GetValue(3).ToString
                    UPrpt = SQLread.GetValue(4).ToString
                    UPsettings = SQLread.GetValue(5).ToString
                    UPoptions = SQLread.GetValue(6).ToString
                    UPtools = SQLread.GetValue(7).ToString
                    UPcnx = SQLread.GetValue(8).ToString
                    UPenroll = SQLread.GetValue(9).ToString
                    UPdel = SQLread.GetValue(10).ToString
                    UPdownload = SQLread.GetValue(11).ToString
                    UPupload = SQLread.GetValue(12).ToString
                    UPusb = SQLread.GetValue(13).ToString
                    UPtime = SQLread.GetValue(14).ToString
                    UPparam = SQLread.GetValue(15).ToString
                    UPPrvAdmins = SQLread.GetValue(16).ToString
                    UPManualPnt = SQLread.GetValue(17).ToString
                    UPmdb = SQLread.GetValue(18).ToString
                End If
                MainMenu.LblUsername.Tag = SQLread.GetValue(0)
            End If
        End While
        If Me.Visible = True Then MsgBox("Verifier les données de connection", MsgBoxStyle.Critical, "Erreur")
        SQLread.Close()
        If Me.Visible = False Then MainMenu.Show()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Application.Exit()
    End Sub

    Private Sub LoginForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Text = My.Application.Info.Title
        Me.DspLabel1.Text = My.Application.Info.Title & " " & String.Format("Version {0}", "{" & My.Application.Info.Version.ToString(2) & "}")
        Me.TxtCompany.Text = My.Application.Info.CompanyName
        Me.CmbUsername.Focus()
    End Sub

    Private Sub CmbUsername_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUsername.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbUsername.Text <> vbNullString Then
                    Me.PasswordTextBox.Focus()
                Else
                    CmbUsername.Focus()
                End If
        End Select
    End Sub

    Private Sub CmdConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConnect.Click
        Dim inputpwd As String = InputBox("SVP insérer la clé de produit")
        Dim Grantesearch As String = Nothing
        If inputpwd <> vbNullString Then
            If inputpwd = "<TRIAL-PRODUCT-KEY>" Then
                Grantesearch = 1
            ElseIf inputpwd = "<FULL-PRODUCT-KEY>" Then
                Grantesearch = 1
            End If
            If Grantesearch = "1" Then
                My.Settings.product_key = inputpwd
                My.Settings.Save()
                If My.Settings.product_key.Contains("TR") = True Then
                    MsgBox("Application activée,Version d'essai", MsgBoxStyle.Information, "Activation")
                    PicBeta.Image = My.Resources.Vbeta
                Else
                    MsgBox("Application activée,Version finale", MsgBoxStyle.Information, "Activation")
                    PicBeta.Image = My.Resources.Logo_Priteno_new
                End If

            Else
                MsgBox("vérifier la clé de produit !!!", MsgBoxStyle.Critical, "Activation")
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        PnlConnection.Hide()

        Try
            EstablishConnection()

            If My.Settings.plat_form <> 0 Then
                EstablishORAConnection()
            End If

            Try
                If System.IO.File.Exists(My.Settings.str_startup_path & "\SqlUpdates.log") Then
                    Dim FileLines As New List(Of String)
                    Using sr As New System.IO.StreamReader(My.Settings.str_startup_path & "\SqlUpdates.log")
                        Dim Line As String
                        Line = sr.ReadLine()
                        While Not Line Is Nothing
                            FileLines.Add(Line)
                            Try
                                With mycommand
                                    .Connection = sqlcon
                                    .CommandText = Line
                                    .ExecuteNonQuery()
                                End With
                            Catch ex As Exception

                            End Try
                            Line = sr.ReadLine()
                        End While
                    End Using
                    System.IO.File.Delete(My.Settings.str_startup_path & "\SqlUpdates.log")
                End If
            Catch ex As Exception
                System.IO.File.Delete(My.Settings.str_startup_path & "\SqlUpdates.log")
                MsgBox(ex.Message, MsgBoxStyle.Information, My.Application.Info.Title)

            End Try

            Load_UsersList()

            MainMenu.Load_Devices()

            If CmbUsername.Items.Count = 0 Then
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Insert into TblUser(USER_LOGIN,PASS,TY_PE)values('admin','admin','Administrateur')"
                    .ExecuteNonQuery()
                End With
                Load_UsersList()
                MainMenu.Load_Devices()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub
    Private Sub CmdExit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit2.Click
        Application.Exit()
    End Sub

    Private Sub CmbUsername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbUsername.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, Windows.Forms.ComboBox).SelectAll()
            e.Handled = True
        End If
    End Sub

    Private Sub CmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAbout.Click
        FrmAbout.ShowDialog()
    End Sub

    Private Sub LinkMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkMail.LinkClicked
        Try
            With p
                .StartInfo.FileName = "mailto:" & Me.LinkMail.Text
                .StartInfo.Verb = "Open"
                .StartInfo.CreateNoWindow = True
                .Start()
            End With
            LinkMail.LinkVisited = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    Private Sub LinkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkWebsite.LinkClicked
        Try
            With p
                .StartInfo.FileName = "http://www.vendor.example/"
                .StartInfo.Verb = "Open"
                .StartInfo.CreateNoWindow = False
                .Start()
            End With
            LinkWebsite.LinkVisited = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    Private Sub ToolStripStatusAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusAdmin.Click
        FrmConnectionAdmin.ShowDialog()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbPlatform_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPlatform.SelectedIndexChanged
        My.Settings.plat_form = CmbPlatform.SelectedIndex
        My.Settings.Save()
        If My.Settings.plat_form <> 0 Then
            EstablishORAConnection()
        End If
    End Sub


    Private Sub CmbPlatform_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPlatform.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbPlatform.Text <> vbNullString Then
                    CmdOK_Click(Nothing, Nothing)
                Else
                    CmbPlatform.Focus()
                End If
        End Select
    End Sub

    Private Sub LoginForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Sauve_Param_Global()
            Dim objWriter As New System.IO.StreamWriter(AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
            objWriter.Write(strSauveParam.ToString & Environment.NewLine)

            objWriter.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmdUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpdates.Click
        If Me.Text = My.Application.Info.Title Then
            FrmCheckUpdates.ShowDialog()
        Else
            FrmDownloader.ShowDialog()
        End If

    End Sub
End Class
