Imports System.IO
Namespace My
Partial Class MyApplication

    Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean

        Try
            Dim fichier As String = System.AppDomain.CurrentDomain.BaseDirectory & "Enroll.mdb"

            If IO.File.Exists(fichier) Then

            Else
                ' For a String, "= Nothing" in VB is also true for "", so an empty path counts as
                ' unset. The embedded database is written only when the file is missing and no
                ' path is configured.
                If My.Settings.str_db_path = Nothing Then
                    My.Computer.FileSystem.WriteAllBytes(AppDomain.CurrentDomain.BaseDirectory + "Enroll.mdb", My.Resources.Enroll, False)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        ' Repair runs before the backup file is reloaded below, so a repair_DB value restored from
        ' that file only takes effect on the next launch. The call is outside both Try blocks, so
        ' an exception from it is not swallowed here.
        If My.Settings.repair_DB = Nothing Then

            ClassCon.Repair_DB()

        End If
        Try

            Dim fichier As String = System.AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log"
            If IO.File.Exists(fichier) Then

                Dim tab As String() = Nothing
                Dim i As Integer = 0
                Dim mon_str_mesg As String = ""
                Dim try_read_str_mesg As String = ""
                Dim monFichier As StreamReader

                monFichier = New StreamReader(System.AppDomain.CurrentDomain.BaseDirectory & "SauveParam.log")
                Try
                    mon_str_mesg = monFichier.ReadToEnd()

                    ' The backup is one line of fields separated by "|", read by fixed position
                    ' from 0 to 45. For example, "KEY|6|admin|..." gives product_key "KEY" and
                    ' matricule_length "6". A field that itself contains "|" shifts every later
                    ' field by one.
                    tab = mon_str_mesg.Split("|")

                    monFichier.Close()
                Finally
                    ' The reader is disposed even if ReadToEnd throws. Dispose after Close does no
                    ' harm.
                    If Not monFichier Is Nothing Then
                        monFichier.Dispose()
                    End If
                End Try

                ' Each value is saved as soon as it is set. If the file has fewer than 46 fields,
                ' the first missing index throws, the outer Catch ends the restore, and the fields
                ' before it stay saved. Extra fields are ignored.
                My.Settings.product_key = tab(0)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.matricule_length = tab(1)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.admin_name = tab(2)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.pass_word = tab(3)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.db_server = tab(4)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.db_user = tab(5)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.db_pass = tab(6)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_devices_count = tab(7)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.demar_rage = tab(8)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_screensaver = tab(9)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_speed_screensaver = tab(10)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.beep_last_enroll = tab(11)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.always_only = tab(12)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.splashscreen_timeout = tab(13)
                My.Settings.Save() ' updates settings with the user's changes

                ' This is restored after the database check above, so a path from the backup is
                ' only seen by that check on the next launch.
                My.Settings.str_db_path = tab(14)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_security = tab(15)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_init_sec = tab(16)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.edit_db_location = tab(17)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.auto_update = tab(18)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.skin = tab(19)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.option_bin_oct_dec_hex = tab(20)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.repair_DB = tab(21)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.init_calendar = tab(22)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.enable_platform = tab(23)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.plat_form = tab(24)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_path_export = tab(25)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_path_import = tab(26)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.loading_enroll_read = tab(27)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_startup_path = tab(28)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.single_mode = tab(29)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.multi_cmp_mode = tab(30)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.corresp_mat_pers = tab(31)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_icons = tab(32)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.disabled_pers = tab(33)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.upgrade_reports = tab(34)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.back_report = tab(35)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_link_check = tab(36)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_link_update = tab(37)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_hour_supp = tab(38)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_calc = tab(39)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_calc_activ = tab(40)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_minutes = tab(41)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_excel_log_export = tab(42)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_ctr_ping = tab(43)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_auto_logdata = tab(44)
                My.Settings.Save() ' updates settings with the user's changes

                My.Settings.str_mdb_att = tab(45)
                My.Settings.Save() ' updates settings with the user's changes
            End If

        Catch ex As Exception

        End Try

        ' The timeout is stored in seconds and the property takes milliseconds, so 3 becomes 3000.
        ' It must be set before the base OnInitialize, which shows the splash screen.
        Me.MinimumSplashScreenDisplayTime = My.Settings.splashscreen_timeout * 1000
        Return MyBase.OnInitialize(commandLineArgs)
    End Function

    Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged

    End Sub

End Class
End Namespace
