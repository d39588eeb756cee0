''' <summary>
''' Contrôle ▸ Importer/Exporter ▸ Exporter les pointages via base de données. Like FrmExport, it
''' exports the downloaded clock-ins listed in MainMenu.lvLogs (columns 2 badge, 5 date, 6 time),
''' but into an existing attendance database (.mdb, str_mdb_att) as USERINFO/CHECKINOUT rows instead
''' of a PNT log file, through the Shared members of FrmExportPointagesBrutToDB.
''' </summary>
Public Class FrmExportPointagesBrut

    Private Sub FrmExportPointagesBrut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtFilename.Text = My.Settings.str_mdb_att
        ProgressBar1.Value = 0
        LblProgress.Text = "0/" & MainMenu.lvLogs.Items.Count & " ligne(s)"
    End Sub

    Private Sub BtnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFile.Click
        FrmExportPointagesBrutToDB.Choose_Mdb(TxtFilename)
    End Sub

    Private Sub TxtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilename.TextChanged
        My.Settings.str_mdb_att = TxtFilename.Text
        My.Settings.Save()
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If MainMenu.lvLogs.Items.Count = 0 Then
            MessageBox.Show("Pas de pointages", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtFilename.Text = Nothing OrElse Not System.IO.File.Exists(TxtFilename.Text) Then
            MsgBox("Svp sélectionner un fichier base de données.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If Not FrmExportPointagesBrutToDB.Prepare_Mdb() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        BtnValider.Enabled = False
        Dim Total As Integer = MainMenu.lvLogs.Items.Count
        Dim Written As Integer = 0
        Dim Skipped As Integer = 0
        Dim Failed As Integer = 0
        Dim i As Integer = 0
        Try
            For Each Itm As ListViewItem In MainMenu.lvLogs.Items
                i += 1
                Try
                    Dim CheckTime As Date = CDate(Itm.SubItems(5).Text).Date.Add(CDate(Itm.SubItems(6).Text).TimeOfDay)
                    If FrmExportPointagesBrutToDB.Write_CheckInOut(Itm.SubItems(2).Text, CheckTime) Then
                        Written += 1
                    Else
                        Skipped += 1
                    End If
                Catch ex As InvalidCastException
                    ' A row whose date or time cannot be read is counted and left out.
                    Failed += 1
                End Try
                ProgressBar1.Value = CInt(i / Total * 100)
                LblProgress.Text = i & "/" & Total & " ligne(s)"
                If i Mod 50 = 0 Then Application.DoEvents()
            Next
            Me.Cursor = Cursors.Default
            MessageBox.Show("Exportation terminée : " & Written & " pointage(s) exporté(s), " & Skipped & " déjà existant(s), " & Failed & " illisible(s).", "Exporter les pointages", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ClassCon.mycommandMdb.Parameters.Clear()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        Finally
            ClassCon.sqlconMdb.Close()
            BtnValider.Enabled = True
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

End Class
