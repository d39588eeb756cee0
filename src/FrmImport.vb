' Lets the user choose a pointage log file, whose name must start with "PNT", and a company code,
' then hands the import to a background worker on MainMenu. The shared field myImportFile holds
' the chosen file's full path, which both the line count in validation and Import_PNT read. The
' folder text is saved to settings on every change. On load and on refresh, the newest file in
' that folder is preselected. The company code is looked up over the Oracle connection, and the
' validate button follows the filename and company label. Import_PNT fills MainMenu.lvLogs from
' the file, looks each row up in the personnel tables for the configured platform, inserts it, and
' colours a status column for each row.
Imports System.IO
Imports System.Drawing

Public Class FrmImport

    Private Sub TxtImportEmplacement_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtImportEmplacement.TextChanged
        ' Runs on every change, including those made by the file and folder dialogs, so the
        ' setting always follows the text box.
        My.Settings.str_path_import = TxtImportEmplacement.Text : My.Settings.Save()
    End Sub

    Private Sub LinkDB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkDB.LinkClicked
        FrmDatabase.ShowDialog()
    End Sub

    Private Sub TxtCodCmp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodCmp.TextChanged
        ' Clearing the label first means an unknown code or a failed query leaves it empty, which
        ' through LblCompany_TextChanged disables the validate button.
        Me.LblCompany.Text = Nothing
        Try
            With ORAcommand
                .Connection = sqlORA
                ' Single quotes are doubled so the typed code stays inside the SQL string literal.
                .CommandText = "select LIB_SOC from societe where COD_SOC='" & Me.TxtCodCmp.Text.Replace("'", "''") & "'"
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            ' If several rows match, the last one read sets the label.
            While SQLReadORA.Read
                Me.LblCompany.Text = SQLReadORA(0).ToString
            End While
            SQLReadORA.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFile.Click
        Dim openfile As OpenFileDialog = New OpenFileDialog
        ' An empty folder box leaves the dialog's default starting directory in place.
        If Not Me.TxtImportEmplacement.Text = Nothing Then
            openfile.InitialDirectory = Me.TxtImportEmplacement.Text
        End If
        openfile.Title = "Ajouter un fichier log"
        openfile.FileName = ""
        openfile.Filter = "Fichiers log (*.log)|*.log"
        openfile.RestoreDirectory = True
        If openfile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' Only the name without its extension is checked, and the check is case-sensitive,
                ' so "PNT01.log" is accepted but "pnt01.log" is rejected.
                If Path.GetFileNameWithoutExtension(openfile.FileName).StartsWith("PNT") Then
                    myImportFile = openfile.FileName
                    Dim fi As New System.IO.FileInfo(openfile.FileName)
                    ' Setting the folder box triggers its TextChanged handler, which saves the
                    ' folder to settings. Setting the filename enables the validate button.
                    Me.TxtImportEmplacement.Text = fi.Directory.FullName
                    Me.TxtFilename.Text = fi.Name
                Else
                    MsgBox("Ajouter seulement les fichiers de pointages", MsgBoxStyle.Critical, "Attention")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
        End If
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        ' When BlCheck is True after this call, the import is not started.
        Call Product_Activation()
        If BlCheck = True Then

            Exit Sub
        End If

        ' Reads the whole file only to count its lines, blank ones included, so the user can
        ' confirm the count before importing.
        Dim TotalLines As Integer = System.IO.File.ReadAllLines(myImportFile).Length
        If MsgBox("Le nombre des lignes de pointages dans le fichier est " & TotalLines & "." & vbCrLf & "Voulez vous continuer l'importation ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then

            ' The form closes first. The work then runs on MainMenu's background worker, and this
            ' form only prepares that form's status display.
            Me.Close()

            MainMenu.Pic1Loading.Image = My.Resources.arrowright24
            MainMenu.Pic2Loading.Image = My.Resources.arrowright24
            MainMenu.Pic1A.Image = My.Resources.waitgif24
            MainMenu.Pic2B.Image = My.Resources.waitgif24

            ' Counters are reset so the worker's progress labels start from zero on each run.
            MainMenu.LblReadCount.Text = "0 ligne(s)"
            MainMenu.LblWriteCount.Text = "0/0 ligne(s)"
            MainMenu.LblOnPnt.Text = "0 ligne(s)"
            MainMenu.LblOffPnt.Text = "0 ligne(s)"
            MainMenu.LinkCancelAsync.Enabled = True
            MainMenu.PnlStat.Show()

            '***************** Start Background Worker *************************
            MainMenu.ImportFromFileBackgroundWorker.RunWorkerAsync(0)
            '******************************************************************

            MainMenu.ToolStrip2.Enabled = False
            MainMenu.PnlLoading.Show()

        Else
            Exit Sub
        End If

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the single newest file by LastWriteTime is examined. If that file does not start
        ' with "PNT", nothing is selected, even if older PNT files exist. An empty or missing
        ' folder throws, and the error is ignored.
        If Not Me.TxtImportEmplacement.Text = Nothing Then
            Try
                Dim lastfile As String = Directory.GetFiles(Me.TxtImportEmplacement.Text).OrderByDescending(Function(f) New FileInfo(f).LastWriteTime()).First()
                If Path.GetFileNameWithoutExtension(lastfile).StartsWith("PNT") Then
                    Dim fi As New System.IO.FileInfo(lastfile)
                    Me.TxtFilename.Text = fi.Name
                    myImportFile = lastfile
                End If
            Catch ex As Exception
            End Try
        End If

        ' Only platform 1 opens a connection here. Known Oracle error messages are matched by
        ' prefix to a French hint, and any other message is shown as is.
        If My.Settings.plat_form = 1 Then
            Try
                EstablishORAConnection()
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
        End If

    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Called on every activation and deactivation of the form.
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmImport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Sets the focus on the filename box once the form is visible.
        Me.TxtFilename.Focus()

    End Sub

    Private Sub TxtCodCmp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodCmp.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                ' Enter starts validation only when the button is enabled. The handler is passed
                ' Nothing because it uses neither argument.
                If Me.BtnValider.Enabled = True Then
                    Call BtnValider_Click(Nothing, Nothing)
                End If


        End Select
    End Sub

    Private Sub LblCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCompany.TextChanged
        ' Needs both a company name and a filename. TxtFilename_TextChanged enables the button on
        ' the filename alone, so whichever of the two events ran last decides the state.
        If Me.LblCompany.Text = Nothing Or Me.TxtFilename.Text = Nothing Then
            Me.BtnValider.Enabled = False
        Else
            Me.BtnValider.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Import the file synchronously into MainMenu.lvLogs. First build every row, then style the
    ''' rows, then insert each row and mark subitem 8 green on success or salmon on any exception.
    ''' </summary>
    Private Sub Import_PNT()
        Me.Refresh()
        Call Product_Activation()
        If BlCheck = True Then
            Exit Sub
        End If

        Dim RowsCount As Integer = 0
        ' Holds field 2 of the line being read, reused for the lookup and for subitem 2.
        Dim EnrollId As String = ""
        Dim row_count As Integer = 0
        Dim errors_compteur As Integer = 0
        Dim annee As Integer = Today.Year
        Dim mois As Integer = Today.Month
        Dim jour As Integer = Today.Day
        Dim heure As Integer = TimeOfDay.Hour
        Dim minute As Integer = TimeOfDay.Minute
        Dim seconde As Integer = TimeOfDay.Second

        Dim CompteurPointOn As Integer = 0
        Dim CompteurPointOff As Integer = 0
        Dim FirstLogItem As New ListViewItem("Items", 0)
        ' Cleared so that only the rows from this file remain in the list.
        MainMenu.lvLogs.Items.Clear()
        If File.Exists(myImportFile) Then

            Dim Lines As String() = IO.File.ReadAllLines(myImportFile)

            For Each ReadLine As String In Lines

                ' Each line needs at least six '#'-separated fields. For "S1#42#7#a#b#c", the item
                ' text is "S1", the matricule field is "42", the enroll id is "7", and "a", "b"
                ' and "c" become the last three data columns.
                Dim pnt_data As String() = ReadLine.Split("#"c)
                EnrollId = pnt_data(2)      'enroll
                With MainMenu.lvLogs
                    .Items.Add(pnt_data(0))
                    With .Items(.Items.Count - 1).SubItems
                        Dim PersName As String = Nothing
                        Dim PersSex As String = Nothing
                        Dim MatPers As String = Nothing
                        Dim LibeSrv As String = Nothing
                        ' Platform 0 looks the person up in V_PERS by company and enroll id.
                        ' Platform 1 looks them up in PERSONNEL by company and matricule, with the
                        ' service label taken from a subquery. Platform 2 does no lookup, so the
                        ' name, sex and service stay Nothing.
                        If My.Settings.plat_form = 0 Then
                            With mycommand
                                .Connection = sqlcon
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & pnt_data(0).Replace("'", "''") & "' and enroll_id ='" & EnrollId.Replace("'", "''") & "'"   ' --> mat user
                            End With
                            SQLread = mycommand.ExecuteReader
                            While SQLread.Read()
                                PersName = SQLread(0).ToString
                                PersSex = SQLread(1).ToString
                                MatPers = SQLread(2).ToString
                                LibeSrv = SQLread(3).ToString
                            End While
                            SQLread.Close()

                        ElseIf My.Settings.plat_form = 1 Then
                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & pnt_data(0).Replace("'", "''") & "' and MAT_PERS ='" & pnt_data(1).Replace("'", "''") & "'"  ' --> mat user
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read()
                                PersName = SQLReadORA(0).ToString
                                PersSex = SQLReadORA(1).ToString
                                LibeSrv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()

                        ElseIf My.Settings.plat_form = 2 Then

                        End If

                        ' Subitem 1 is the matricule from V_PERS on platform 0 and the file's
                        ' padded matricule on platform 1. Platform 2 adds nothing here, so every
                        ' later column shifts left by one.
                        If My.Settings.plat_form = 0 Then
                            .Add(MatPers)

                        ElseIf My.Settings.plat_form = 1 Then
                            ' With matricule_length 6, "42" becomes "000042". Longer values are
                            ' left unchanged.
                            .Add(pnt_data(1).PadLeft(My.Settings.matricule_length, "0"c))

                        ElseIf My.Settings.plat_form = 2 Then

                        End If
                        .Add(EnrollId)
                        .Add(PersName)
                        RowsCount = RowsCount + 1
                        .Add(LibeSrv)
                        .Add(pnt_data(3))
                        .Add(pnt_data(4))
                        .Add(pnt_data(5))
                        ' An empty subitem 8 is reserved for the insert status colour set later.
                        .Add("")
                        MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).EnsureVisible()
                        ' Both the long and the one-letter sex values are accepted. Anything else,
                        ' including a failed lookup, gets image 2.
                        If PersSex = "Homme" Or PersSex = "M" Then
                            MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf PersSex = "Femme" Or PersSex = "F" Then
                            MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                End With

            Next
        End If
        If Not MainMenu.lvLogs.Items.Count = 0 Then
            For Each oItem As ListViewItem In MainMenu.lvLogs.Items
                ' Subitem 7 holds the file's sixth field. It is compared with the third column of
                ' the first device row, so ListDevicesConnection must hold at least one item here.
                If oItem.SubItems(7).Text = MainMenu.ListDevicesConnection.Items(0).SubItems(2).Text Then
                    oItem.UseItemStyleForSubItems = False
                    oItem.SubItems(7).BackColor = Color.PaleGoldenrod
                End If
                ' Only rows whose person was found get a bold name.
                If Not oItem.SubItems(3).Text = Nothing Then oItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            Next
        End If
        ' Indexing Count - 1 requires at least one row. With an empty file, the index is -1 and
        ' throws.
        MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).EnsureVisible()
        ' Only the row before the last is reset to white before the last row's name cell is marked
        ' sky blue.
        If MainMenu.lvLogs.Items.Count >= 2 Then MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue

        If Not MainMenu.lvLogs.Items.Count = 0 Then
            For Each oItems As ListViewItem In MainMenu.lvLogs.Items
                ' Must be False for the per-subitem BackColor values to show instead of the row's
                ' style.
                oItems.UseItemStyleForSubItems = False
                oItems.SubItems(0).BackColor = Color.Gainsboro
                oItems.SubItems(2).BackColor = Color.Gainsboro
                oItems.SubItems(4).BackColor = Color.Gainsboro
                oItems.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If
        For Each oItems As ListViewItem In MainMenu.lvLogs.Items
            Try
                Dim DateHeure As Date
                If My.Settings.plat_form = 0 Then
                    ' The string is converted to a Date by the current culture. A text that does
                    ' not parse throws, and that row ends up salmon.
                    DateHeure = oItems.SubItems(5).Text
                    ' CodJour is the year followed by the zero-padded day of the year, so 5
                    ' February of 2024 gives "2024" & "036", which is 2024036.
                    Dim CodJour As Integer = CStr(DateHeure.Year) & DateHeure.DayOfYear.ToString.PadLeft(3, "0"c)
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & "values('" & oItems.SubItems(0).Text.Replace("'", "''") & "','" & oItems.SubItems(2).Text.Replace("'", "''") & "','" & oItems.SubItems(5).Text.Replace("'", "''") & "','" & oItems.SubItems(6).Text.Replace("'", "''") & "','" & oItems.SubItems(7).Text.Replace("'", "''") & "','" & CodJour & "','" & "I" & "')"
                        .ExecuteNonQuery()
                    End With
                ElseIf My.Settings.plat_form = 1 Then
                    With ORAcommand
                        .Connection = sqlORA
                        ' On platform 1, subitem 1, the padded matricule, goes into NUM_CARTE, and
                        ' REF and IND are both written as '0'.
                        .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & "values('" & oItems.SubItems(0).Text.Replace("'", "''") & "','" & oItems.SubItems(1).Text.Replace("'", "''") & "','" & oItems.SubItems(5).Text.Replace("'", "''") & "','" & oItems.SubItems(6).Text.Replace("'", "''") & "','" & oItems.SubItems(7).Text.Replace("'", "''") & "','" & "0'" & ",'" & "0')"
                        .ExecuteNonQuery()
                    End With

                ElseIf My.Settings.plat_form = 2 Then

                End If
                ' Reached after any branch that did not throw, so platform 2 rows are also marked
                ' green.
                oItems.SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
                oItems.SubItems(8).BackColor = Color.Salmon
            End Try
        Next

    End Sub

    Private Sub TxtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilename.TextChanged
        ' An empty filename disables validation whatever the company label holds.
        If Me.TxtFilename.Text = Nothing Then
            Me.BtnValider.Enabled = False
        Else
            Me.BtnValider.Enabled = True
        End If
    End Sub

    Private Sub BtnEmplacement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmplacement.Click
        Dim FolderBrowserDialog1 As New FolderBrowserDialog
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TxtImportEmplacement.Text = FolderBrowserDialog1.SelectedPath
            ' Choosing a new folder clears the filename, which disables validate until a file is
            ' picked or refreshed.
            Me.TxtFilename.Text = Nothing
        End If
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        If Not Me.TxtImportEmplacement.Text = Nothing Then
            Try
                ' Same newest-file rule as on load. Errors such as an empty folder are ignored.
                Dim lastfile As String = Directory.GetFiles(Me.TxtImportEmplacement.Text).OrderByDescending(Function(f) New FileInfo(f).LastWriteTime()).First()
                If Path.GetFileNameWithoutExtension(lastfile).StartsWith("PNT") Then
                    Dim fi As New System.IO.FileInfo(lastfile)
                    Me.TxtFilename.Text = fi.Name
                    myImportFile = lastfile
                End If
            Catch ex As Exception
            End Try
        End If

        ' Forces an immediate repaint so the new filename shows at once.
        Me.Refresh()
    End Sub
End Class
