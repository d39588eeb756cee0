' Imports punch records from a fixed-width .dat file into the TblPointages table for one company
' code. The user picks a folder or file, with the newest file preselected on load or refresh if
' its name starts with "PNT", and types a company code that is looked up in the Oracle societe
' table. The import button is enabled only while both the company label and the file name are
' non-empty. Import_PNT reads every line, looks up each enrollment id in V_PERS over the OleDb
' connection, adds one row per line to MainMenu.lvLogs, colours the rows, then inserts each row
' and marks its status column. ClassCon holds the shared connections, commands, readers and the
' selected file path.
Imports System.Data.OleDb
Imports System.IO

Public Class FrmImportFromUSB

    Private Sub TxtImportEmplacement_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtImportEmplacement.TextChanged
        ' Saves on every keystroke, so the folder is remembered the next time the application
        ' runs.
        My.Settings.str_path_import = TxtImportEmplacement.Text
        My.Settings.Save()
    End Sub

    Private Sub LinkDB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDB.LinkClicked
        FrmDatabase.ShowDialog()
    End Sub

    Private Sub TxtCodCmp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodCmp.TextChanged
        ' Cleared first so an unknown code, or any swallowed query error, leaves the label empty,
        ' which makes LblCompany_TextChanged disable the import button.
        LblCompany.Text = vbNullString
        Try
            With ClassCon.ORAcommand
                .Connection = ClassCon.sqlORA
                .CommandText = "select LIB_SOC from societe where COD_SOC=:cod_soc"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", TxtCodCmp.Text)
            End With
            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
            ' If several rows match, the label keeps the last one read.
            Do While ClassCon.SQLReadORA.Read()
                LblCompany.Text = ClassCon.SQLReadORA(0).ToString
            Loop
            ClassCon.SQLReadORA.Close()
            ClassCon.ORAcommand.Parameters.Clear()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFile.Click
        Dim dlgFile As New OpenFileDialog()
        If TxtImportEmplacement.Text <> vbNullString Then
            dlgFile.InitialDirectory = TxtImportEmplacement.Text
        End If
        dlgFile.Title = "Ajouter un fichier dat"
        dlgFile.FileName = ""
        dlgFile.Filter = "Fichiers dat (*.dat)|*.dat"
        dlgFile.RestoreDirectory = True
        If dlgFile.ShowDialog() = DialogResult.OK Then

            Try

                ' Import_PNT reads the full path held in ClassCon.myImportFile; the two textboxes
                ' only display it. Setting the folder textbox also fires its TextChanged handler,
                ' which saves the folder setting.
                ClassCon.myImportFile = dlgFile.FileName
                Dim T As New FileInfo(dlgFile.FileName)
                TxtImportEmplacement.Text = T.Directory.FullName
                TxtFilename.Text = T.Name

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End Try

        End If
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Import_PNT()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmImportFromUSB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If TxtImportEmplacement.Text <> vbNullString Then

            Dim fileName As String
            Try
                ' Takes the newest file of any extension in the folder by last write time. If that
                ' file's name does not start with "PNT", nothing is selected, even when older PNT
                ' files exist. An empty or missing folder makes First or GetFiles throw, and the
                ' exception is ignored.
                fileName = (From f In Directory.GetFiles(TxtImportEmplacement.Text) Order By New FileInfo(f).LastWriteTime Descending).First
                If Path.GetFileNameWithoutExtension(fileName).StartsWith("PNT") Then
                    Dim FileSelect As New FileInfo(fileName)
                    TxtFilename.Text = FileSelect.Name
                    ClassCon.myImportFile = fileName
                End If
            Catch ex As Exception
            End Try

        End If

        Try
            ' Known Oracle error prefixes are turned into French messages, and any other error
            ' text is shown as it is.
            ClassCon.EstablishORAConnection()
            LblState.ForeColor = Color.Green
            LblState.Text = "Connection existe"
        Catch ex As Exception
            LblState.ForeColor = Color.Red
            If ex.Message.StartsWith("ORA-12154") Then
                LblState.Text = "Verifier le nom du serveur"
            ElseIf ex.Message.StartsWith("ORA-12500") Then
                LblState.Text = "Base de données n'est pas démarrée"
            ElseIf ex.Message.StartsWith("ORA-01017") Then
                LblState.Text = "Verifier le nom d'utilisateur ou le mot de passe"
            ElseIf ex.Message.StartsWith("System.Data.OracleClient") Then
                LblState.Text = "'Oracle Client' n'est pas installé"
            Else
                LblState.Text = ex.Message
            End If
        End Try

    End Sub


    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Runs on both activation and deactivation, and any failure is ignored.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmImportFromUSB_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TxtCodCmp.Focus()
    End Sub

    Private Sub TxtCodCmp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodCmp.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter imports only when the button is enabled, so the same company-and-file
                ' precondition applies.
                If BtnValider.Enabled Then
                    BtnValider_Click(Nothing, Nothing)
                End If
        End Select
    End Sub

    Private Sub LblCompany_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCompany.TextChanged
        ' TxtFilename_TextChanged applies the same rule, because a change to either field can
        ' complete or break the precondition.
        If LblCompany.Text = vbNullString Or TxtFilename.Text = vbNullString Then
            BtnValider.Enabled = False
        Else
            BtnValider.Enabled = True
        End If
    End Sub

    Private Sub Import_PNT()
        Me.Refresh()
        ' Product_Activation sets BlCheck, and when it is True nothing is imported.
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then
        Else
            Dim RowsCount As Integer = 0
            Dim enroll_id_ As String = ""
            Dim tmp_jour, tmp_mois, tmp_annee, tmp_heure, tmp_minute, tmp_seconde As Integer
            tmp_annee = Today.Year
            tmp_mois = Today.Month
            tmp_jour = Today.Day
            tmp_heure = TimeOfDay.Hour
            tmp_minute = TimeOfDay.Minute
            tmp_seconde = TimeOfDay.Second
            Dim matricule As Integer = 0
            Dim num_import As Integer = 0
            Dim ch_sql As String
            Dim PersName As String = Nothing
            Dim TmpSexe As String = Nothing
            Dim MatPers As String = Nothing
            Dim lib_srv As String = Nothing
            Dim lbl_item As New ListViewItem("Items", 0)
            ' The list is cleared first, so the insert loop below works only on the rows of this
            ' file.
            MainMenu.lvLogs.Items.Clear()

            If IO.File.Exists(ClassCon.myImportFile) Then

                Dim ImportFile As String() = IO.File.ReadAllLines(ClassCon.myImportFile)

                For Each line As String In ImportFile
                    ' Fixed-width layout: characters 0–8 hold the enrollment id, 10–19 the date
                    ' and 21–25 the time, with spaces removed. A line shorter than 26 characters
                    ' makes Substring throw, and this method does not catch that.
                    enroll_id_ = Replace(line.Substring(0, 9), " ", "")
                    With MainMenu.lvLogs
                        ' The first entry of ListDevicesConnection must exist. Subitems are filled
                        ' in this order: 0 is column 7 of that entry, then the padded matricule,
                        ' enroll id, name, service, date, time, column 2 of the device, and an
                        ' empty status cell at 8.
                        .Items.Add(MainMenu.ListDevicesConnection.Items(0).SubItems(7).Text)
                        With .Items(.Items.Count - 1).SubItems
                            ' Reset for each line, so an enroll id with no V_PERS match shows
                            ' empty fields instead of the previous person's.
                            PersName = vbNullString
                            TmpSexe = vbNullString
                            MatPers = vbNullString
                            lib_srv = vbNullString
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", TxtCodCmp.Text)
                                .Parameters.AddWithValue("?", enroll_id_)
                            End With
                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
                            Do While ClassCon.SQLread.Read
                                PersName = ClassCon.SQLread(0).ToString
                                TmpSexe = ClassCon.SQLread(1).ToString
                                MatPers = ClassCon.SQLread(2).ToString
                                lib_srv = ClassCon.SQLread(3).ToString
                            Loop
                            ClassCon.SQLread.Close()

                            ' Left-pads with zeros to the configured length. With a length of 6,
                            ' "42" becomes "000042" and an unmatched person becomes "000000". A
                            ' longer value is left unchanged.
                            .Add((MatPers & "").PadLeft(My.Settings.matricule_length, "0"))
                            .Add(enroll_id_)
                            .Add(PersName)
                            RowsCount += 1
                            .Add(lib_srv)
                            ' Implicit String-to-Date conversion uses the current culture, so the
                            ' file's date format must match it.
                            Dim jour As Date = Replace(line.Substring(10, 10), " ", "")
                            .Add(jour.ToShortDateString)
                            .Add(Replace(line.Substring(21, 5), " ", ""))
                            .Add(MainMenu.ListDevicesConnection.Items(0).SubItems(2).Text)
                            .Add("")

                        End With
                        MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).EnsureVisible()

                        ' Image 0 is used for male, 1 for female and 2 for anything else,
                        ' including no match.
                        If TmpSexe = "Homme" Or TmpSexe = "M" Then
                            MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf TmpSexe = "Femme" Or TmpSexe = "F" Then
                            MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                Next
            End If

            If MainMenu.lvLogs.Items.Count <> 0 Then
                For Each i As ListViewItem In MainMenu.lvLogs.Items
                    ' Subitem 7 was filled from this same device cell, so every imported row gets
                    ' the highlight.
                    If i.SubItems(7).Text = MainMenu.ListDevicesConnection.Items(0).SubItems(2).Text Then
                        i.UseItemStyleForSubItems = False
                        i.SubItems(7).BackColor = Color.PaleGoldenrod
                    End If
                    ' The name is bolded only when the person was found in V_PERS.
                    If i.SubItems(3).Text <> vbNullString Then
                        i.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    End If
                Next
            End If

            If MainMenu.lvLogs.Items.Count <> 0 Then
                MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).EnsureVisible()

                ' Only the last row's name cell stays sky blue; the row before it is reset to
                ' white.
                If MainMenu.lvLogs.Items.Count >= 2 Then
                    MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
                End If
                MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
            End If


            If MainMenu.lvLogs.Items.Count <> 0 Then
                For Each li As ListViewItem In MainMenu.lvLogs.Items
                    ' Needed for per-subitem back colours to be drawn instead of the item's style.
                    li.UseItemStyleForSubItems = False
                    li.SubItems(0).BackColor = Color.Gainsboro
                    li.SubItems(2).BackColor = Color.Gainsboro
                    li.SubItems(4).BackColor = Color.Gainsboro
                    li.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If

            For Each lis As ListViewItem In MainMenu.lvLogs.Items
                ' Parses back the short date string written earlier, again with the current
                ' culture.
                Dim ddate As Date = lis.SubItems(5).Text
                ' The four-digit year is joined to the zero-padded day of year and then converted
                ' to Integer. For day 45, the result is the year followed by "045".
                Dim CodJour As Integer = ddate.Year & ddate.DayOfYear.ToString.PadLeft(3, "0")
                Try
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        ' Rows are inserted one at a time with no transaction. Subitem 0 supplies
                        ' cod_soc, 2 the enroll id, 5 the day, 6 the time and 7 num_point, and the
                        ' mouchard column is always 'I'.
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'I')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", lis.SubItems(0).Text)
                        .Parameters.AddWithValue("?", lis.SubItems(2).Text)
                        .Parameters.AddWithValue("?", lis.SubItems(5).Text)
                        .Parameters.AddWithValue("?", lis.SubItems(6).Text)
                        .Parameters.AddWithValue("?", lis.SubItems(7).Text)
                        .Parameters.AddWithValue("?", CStr(CodJour))
                        .ExecuteNonQuery()
                    End With
                    ' The status cell turns green on success and salmon on failure, and the loop
                    ' continues with the next row either way.
                    lis.SubItems(8).BackColor = Color.DarkSeaGreen
                Catch ex As Exception
                    lis.SubItems(8).BackColor = Color.Salmon
                End Try
            Next
            ClassCon.mycommand.Parameters.Clear()
        End If
    End Sub

    Private Sub TxtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilename.TextChanged
        If LblCompany.Text = vbNullString Or TxtFilename.Text = vbNullString Then
            BtnValider.Enabled = False
        Else
            BtnValider.Enabled = True
        End If
    End Sub

    Private Sub BtnEmplacement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmplacement.Click
        Dim fbd As New FolderBrowserDialog
        If fbd.ShowDialog() = DialogResult.OK Then
            TxtImportEmplacement.Text = fbd.SelectedPath
            ' Clearing the file name disables import until a file is picked or Refresh finds one.
            TxtFilename.Text = vbNullString
        End If
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click

        If TxtImportEmplacement.Text <> vbNullString Then

            Dim fileName As String
            Try
                ' Uses the same selection rule as the form load: the newest file in the folder is
                ' taken only if its name starts with "PNT", and errors are ignored.
                fileName = (From f In Directory.GetFiles(TxtImportEmplacement.Text) Order By New FileInfo(f).LastWriteTime Descending).First
                If Path.GetFileNameWithoutExtension(fileName).StartsWith("PNT") Then
                    Dim FileSelect As New FileInfo(fileName)
                    TxtFilename.Text = FileSelect.Name
                    ClassCon.myImportFile = fileName
                End If
            Catch ex As Exception
            End Try

        End If

        Me.Refresh()

    End Sub
End Class
