' Lists staff records in lvPersInfos and lets the user find a row by ID, edit one in
' FrmSavePersonnel, fill blank fields with defaults, save every row to TblPersonnel and build a
' yearly calendar. CmdDownloadPersInfos_Click calls a download routine on MainMenu chosen by
' CheckDevice, then styles whatever rows the list holds. LinkLoadData fills blanks, BtnSave writes
' the rows, and Ceck_Pers_Changing re-reads V_PERS to refresh and recolour them. Every query
' shares mycommand, sqlcon and SQLread, so each use resets the parameters and closes the reader
' before the next one. The columns are: 0 company, 1 matricule, 2 enroll ID, 3 name, 4 sex, 5 CIN,
' 6 card, 7 department, 8 service, 9 shift, 10 day off, 11 cod_prv, 12 password, 13 activation, 14
' status colour.
Imports System.Resources
Imports CloudToolkitN6
Imports System.Data.OleDb

Public Class FrmPersInfos
    
    ''' <summary>
    ''' Empties the list, the search box and the error marker when the form closes, so no old rows
    ''' or search state are left behind.
    ''' </summary>
    Private Sub FrmPersInfos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.lvPersInfos.Items.Clear()
        Me.TxtSearch.Text = Nothing
        Me.ErrorProvider1.Clear()
    End Sub
    ''' <summary>
    ''' Turns on the search, download, edit and save controls; the download handler turns them off
    ''' while it runs and back on afterwards.
    ''' </summary>
    Private Sub FrmPersInfos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TxtSearch.Enabled = True
        Me.LinkSearch.Enabled = True
        Me.CmdDownloadPersInfos.Enabled = True
        Me.BtnEdit.Enabled = True
        Me.BtnSave.Enabled = True
    End Sub
    ''' <summary>
    ''' A DarkSeaGreen status cell means the row has a matricule, so it counts as already stored and
    ''' is refused. Any other row has its columns copied into FrmSavePersonnel, which then opens
    ''' modally.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            ' With no row selected, SelectedIndices(0) throws. The handler below picks out
            ' messages that start with "InvalidArgument" and shows the "select a person" prompt
            ' for them.
            If Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(14).BackColor = Color.DarkSeaGreen Then
                MsgBox("Vous pouvez pas modifier un personnel déjà enregistré", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Else
                FrmSavePersonnel.Icon = New Drawing.Icon(Application.StartupPath & "\editico.ico")
                ' The company code from column 0 goes into CmbCompany.Tag rather than into visible
                ' text.
                FrmSavePersonnel.CmbCompany.Tag = Me.lvPersInfos.SelectedItems(0).Text
                FrmSavePersonnel.TxtMatPers.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(1).Text
                FrmSavePersonnel.TxtEnrollID.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(2).Text
                FrmSavePersonnel.TxtNomPers.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(3).Text
                ' In VB, comparing a string with Nothing treats an empty string as equal, so an
                ' empty sex cell clears the combo instead of setting empty text.
                If Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(4).Text <> Nothing Then
                    FrmSavePersonnel.CmbSex.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(4).Text
                Else
                     FrmSavePersonnel.CmbSex.Text = Nothing
                End If
                FrmSavePersonnel.TxtCIN.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(5).Text
                FrmSavePersonnel.TxtNumCarte.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(6).Text
                If Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(10).Text <> Nothing Then
                    FrmSavePersonnel.CmbRepos.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(10).Text
                Else
                    FrmSavePersonnel.CmbRepos.Text = Nothing
                End If

                ' Department, service, shift and cod_prv (columns 7 to 9 and 11) are not passed to
                ' the editor.
                FrmSavePersonnel.TxtPassword.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(12).Text
                FrmSavePersonnel.CmbActivation.Text = Me.lvPersInfos.Items(Me.lvPersInfos.SelectedIndices(0)).SubItems(13).Text
                ' The "EDIT" tag marks this opening of FrmSavePersonnel as an edit of an existing
                ' row.
                FrmSavePersonnel.CmdSave.Tag = "EDIT"
                FrmSavePersonnel.Text = "Modifier"
                FrmSavePersonnel.ShowDialog()
            End If
        Catch ex As Exception
            If ex.Message.StartsWith("InvalidArgument") Then
                MsgBox("Selectionner le personnel à modifier", MsgBoxStyle.Critical, My.Application.Info.Title)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds mycommand's parameters as positional "?" values, all strings. OleDb binds them by
    ''' position, so callers must pass values in the order of the placeholders; for example,
    ''' (company, enroll ID) fills "COD_SOC=? and enroll_id=?".
    ''' </summary>
    Private Sub SetCommandParameters(ByVal ParamArray values() As String)
        mycommand.Parameters.Clear()
        For Each value As String In values
            mycommand.Parameters.AddWithValue("?", value)
        Next
    End Sub
    ''' <summary>
    ''' Writes each row that has a matricule. It tries an insert first; any insert exception, such
    ''' as a duplicate key, leads to an update keyed on matricule and company. Rows without a
    ''' matricule are skipped. Afterwards Ceck_Pers_Changing re-reads the rows and recolours them.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Me.Cursor = Cursors.WaitCursor

        For Each lvpers As ListViewItem In Me.lvPersInfos.Items
            If lvpers.SubItems(1).Text <> Nothing Then
                Dim pname As String = lvpers.SubItems(3).Text
                Try
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cin,num_carte,cod_dep,cod_srv,COD_SHIFT,cod_prv,pass_prv,activ_prv,DAYOFF)" & _
                                       "values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        ' DAYOFF is the last placeholder, so column 10 is passed last even though
                        ' it sits between columns 9 and 11.
                        SetCommandParameters(lvpers.SubItems(0).Text, _
                                             lvpers.SubItems(1).Text, _
                                             lvpers.SubItems(2).Text, _
                                             pname, _
                                             lvpers.SubItems(4).Text, _
                                             lvpers.SubItems(5).Text, _
                                             lvpers.SubItems(6).Text, _
                                             lvpers.SubItems(7).Text, _
                                             lvpers.SubItems(8).Text, _
                                             lvpers.SubItems(9).Text, _
                                             lvpers.SubItems(11).Text, _
                                             lvpers.SubItems(12).Text, _
                                             lvpers.SubItems(13).Text, _
                                             lvpers.SubItems(10).Text)
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Update TblPersonnel " & _
                                      "set enroll_id=?,nom_pers=?,sexe=?,cin=?,num_carte=?,cod_dep=?,cod_srv=?,COD_SHIFT=?,cod_prv=?,pass_prv=?,activ_prv=?,DAYOFF=?" & _
                                      " where mat_pers=? and cod_soc=?"
                        ' The WHERE placeholders come after the SET list, so the matricule (column
                        ' 1) and company (column 0) go at the end.
                        SetCommandParameters(lvpers.SubItems(2).Text, _
                                             pname, _
                                             lvpers.SubItems(4).Text, _
                                             lvpers.SubItems(5).Text, _
                                             lvpers.SubItems(6).Text, _
                                             lvpers.SubItems(7).Text, _
                                             lvpers.SubItems(8).Text, _
                                             lvpers.SubItems(9).Text, _
                                             lvpers.SubItems(11).Text, _
                                             lvpers.SubItems(12).Text, _
                                             lvpers.SubItems(13).Text, _
                                             lvpers.SubItems(10).Text, _
                                             lvpers.SubItems(1).Text, _
                                             lvpers.SubItems(0).Text)
                        ' The message is shown only when the update also matches no row, and it
                        ' reports the error from the failed insert.
                        If .ExecuteNonQuery() = 0 Then
                            MsgBox(pname & " : " & ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                        End If
                    End With
                Finally
                    ' Clears the parameters on both the insert and the update path, so the next
                    ' row starts with none.
                    mycommand.Parameters.Clear()
                End Try
            End If
        Next
        ' Refreshes the rows from V_PERS so the status colours reflect what was stored.
        Call Ceck_Pers_Changing()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the index of the first row whose trimmed column 0 or column 2 equals the trimmed
    ''' search text, or -1. Column 0 holds the company code, so a search text equal to a company
    ''' code matches that company's first row.
    ''' </summary>
    Private Function FindItem(ByVal LV As ListView, ByVal TextToFind As String) As Integer
        For i As Integer = 0 To LV.Items.Count - 1
            If Trim(LV.Items(i).Text) = Trim(TextToFind) Then Return i
            ' This inner range covers column 2 only; widening it would add more columns to the
            ' search.
            For x As Integer = 2 To 2
                If Trim(LV.Items(i).SubItems(x).Text) = Trim(TextToFind) Then Return i
            Next
        Next
        Return -1
    End Function
    Private Sub LinkSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSearch.LinkClicked
        ' A found row is selected, focused and scrolled into view. A miss puts the error marker on
        ' the search box.
        Dim ItemIndex As Integer = FindItem(Me.lvPersInfos, TxtSearch.Text)
        If ItemIndex <> -1 Then
            Me.lvPersInfos.Items(ItemIndex).Selected = True
            Me.lvPersInfos.Focus()
            Me.lvPersInfos.SelectedItems(0).EnsureVisible()
            Me.ErrorProvider1.Clear()
        Else
            Me.ErrorProvider1.SetError(TxtSearch, "ID Personnel introuvable")
        End If
    End Sub
    ''' <summary>
    ''' LinkLoadData stays off until a download leaves rows in the list.
    ''' </summary>
    Private Sub FrmPersInfos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.LinkLoadData.Enabled = False
        Me.TxtSearch.Focus()
    End Sub
    ''' <summary>
    ''' Ctrl+A arrives as character code 1 and selects all the text. Any character other than a
    ''' digit or backspace is then swallowed, which also drops other control-key characters.
    ''' </summary>
    Private Sub TxtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSearch.KeyPress
        Dim n As Short
        If e.KeyChar = Microsoft.VisualBasic.ChrW(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        n = Microsoft.VisualBasic.Asc(e.KeyChar)
        If InStr("0123456789" & vbBack, Microsoft.VisualBasic.Chr(n)) = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' An empty box turns off the search link and clears any "not found" marker.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If TxtSearch.Text <> Nothing Then
            Me.LinkSearch.Enabled = True
        Else
            Me.LinkSearch.Enabled = False
            Me.ErrorProvider1.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the search only while the link is enabled, which means only when the box has
    ''' text. The click handler does not use the Nothing arguments passed here.
    ''' </summary>
    Private Sub TxtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If Me.LinkSearch.Enabled = True Then LinkSearch_LinkClicked(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' For each row, looks up V_PERS by company code (column 0) and enroll ID (column 2). If
    ''' several rows match, the last one read wins, because the While loop overwrites the values
    ''' each time. If none match, every value stays Nothing.
    ''' </summary>
    Private Sub Ceck_Pers_Changing()
        Dim DepPers As String = Nothing
        Dim CinPers As String = Nothing
        Dim MatPers As String = Nothing
        Dim SexPers As String = Nothing
        Dim SrvPers As String = Nothing
        Dim ShiftPers As String = Nothing
        Dim DayOffPers As String = Nothing
        For Each lvpers As ListViewItem In Me.lvPersInfos.Items
            With mycommand
                .Connection = sqlcon
                .CommandText = "select mat_pers,sexe,cin,cod_dep,cod_srv,COD_SHIFT,DAYOFF from V_PERS where COD_SOC=? and enroll_id =?"
            End With
            SetCommandParameters(lvpers.SubItems(0).Text, lvpers.SubItems(2).Text)
            ' The reader must be closed before mycommand runs again, which happens on the next
            ' row.
            SQLread = mycommand.ExecuteReader
            MatPers = Nothing
            SexPers = Nothing
            CinPers = Nothing
            DepPers = Nothing
            SrvPers = Nothing
            ShiftPers = Nothing
            DayOffPers = Nothing
            While SQLread.Read = True
                MatPers = SQLread.Item(0).ToString
                SexPers = SQLread.Item(1).ToString
                CinPers = SQLread.Item(2).ToString
                DepPers = SQLread.Item(3).ToString
                SrvPers = SQLread.Item(4).ToString
                ShiftPers = SQLread.Item(5).ToString
                DayOffPers = SQLread.Item(6).ToString
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()

            ' The selected fields land in columns in order: mat_pers to 1, sexe to 4, cin to 5,
            ' cod_dep to 7, cod_srv to 8, COD_SHIFT to 9, DAYOFF to 10. When no row matches, these
            ' columns are emptied, so the row turns Salmon and a later save skips it.
            lvpers.SubItems(1).Text = MatPers
            lvpers.SubItems(4).Text = SexPers
            lvpers.SubItems(5).Text = CinPers
            lvpers.SubItems(7).Text = DepPers
            lvpers.SubItems(8).Text = SrvPers
            lvpers.SubItems(9).Text = ShiftPers
            lvpers.SubItems(10).Text = DayOffPers
        Next
        ' Name cells with text are bolded. The status cell turns green when a matricule is present
        ' and salmon otherwise, which is what BtnEdit checks.
        If Me.lvPersInfos.Items.Count <> 0 Then
            For Each lvpers As ListViewItem In Me.lvPersInfos.Items
                If lvpers.SubItems(3).Text <> Nothing Then
                    lvpers.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                End If
                If lvpers.SubItems(1).Text <> Nothing Then
                    lvpers.SubItems(14).BackColor = Color.DarkSeaGreen
                Else
                    lvpers.SubItems(14).BackColor = Color.Salmon
                End If
                ' Picks the icon by sex text: 0 for "Homme", 1 for "Femme", 2 for anything else,
                ' including empty.
                If lvpers.SubItems(4).Text = "Homme" Then
                    lvpers.ImageIndex = 0
                ElseIf lvpers.SubItems(4).Text = "Femme" Then
                    lvpers.ImageIndex = 1
                Else
                    lvpers.ImageIndex = 2
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Opens the editor only when the list has rows; with rows but no selection, BtnEdit's handler
    ''' shows the selection prompt.
    ''' </summary>
    Private Sub lvPersInfos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPersInfos.DoubleClick
        If Me.lvPersInfos.Items.Count <> 0 Then
            Call BtnEdit_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Turns the controls off for the duration of the download so they cannot be used until the
    ''' list has been restyled.
    ''' </summary>
    Private Sub CmdDownloadPersInfos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDownloadPersInfos.Click
        TxtSearch.Enabled = False
        Me.LinkSearch.Enabled = False
        Me.CmdDownloadPersInfos.Enabled = False
        Me.BtnEdit.Enabled = False
        Me.BtnSave.Enabled = False
        ' CheckDevice is compared as a string. A value outside "1" to "20" downloads nothing and
        ' the list keeps its current rows.
        If MainMenu.CheckDevice = "1" Then
            MainMenu.Download_Pers_Infos()
        ElseIf MainMenu.CheckDevice = "2" Then
            MainMenu.Download_Pers_Infos2()
        ElseIf MainMenu.CheckDevice = "3" Then
            MainMenu.Download_Pers_Infos3()
        ElseIf MainMenu.CheckDevice = "4" Then
            MainMenu.Download_Pers_Infos4()
        ElseIf MainMenu.CheckDevice = "5" Then
            MainMenu.Download_Pers_Infos5()
        ElseIf MainMenu.CheckDevice = "6" Then
            MainMenu.Download_Pers_Infos6()
        ElseIf MainMenu.CheckDevice = "7" Then
            MainMenu.Download_Pers_Infos7()
        ElseIf MainMenu.CheckDevice = "8" Then
            MainMenu.Download_Pers_Infos8()
        ElseIf MainMenu.CheckDevice = "9" Then
            MainMenu.Download_Pers_Infos9()
        ElseIf MainMenu.CheckDevice = "10" Then
            MainMenu.Download_Pers_Infos10()
        ElseIf MainMenu.CheckDevice = "11" Then
            MainMenu.Download_Pers_Infos11()
        ElseIf MainMenu.CheckDevice = "12" Then
            MainMenu.Download_Pers_Infos12()
        ElseIf MainMenu.CheckDevice = "13" Then
            MainMenu.Download_Pers_Infos13()
        ElseIf MainMenu.CheckDevice = "14" Then
            MainMenu.Download_Pers_Infos14()
        ElseIf MainMenu.CheckDevice = "15" Then
            MainMenu.Download_Pers_Infos15()
        ElseIf MainMenu.CheckDevice = "16" Then
            MainMenu.Download_Pers_Infos16()
        ElseIf MainMenu.CheckDevice = "17" Then
            MainMenu.Download_Pers_Infos17()
        ElseIf MainMenu.CheckDevice = "18" Then
            MainMenu.Download_Pers_Infos18()
        ElseIf MainMenu.CheckDevice = "19" Then
            MainMenu.Download_Pers_Infos19()
        ElseIf MainMenu.CheckDevice = "20" Then
            MainMenu.Download_Pers_Infos20()
        End If
        ' Applies the same bolding, status colours and icons as Ceck_Pers_Changing, to whatever
        ' rows are now in the list.
        Me.Cursor = Cursors.WaitCursor
        If Me.lvPersInfos.Items.Count <> 0 Then
            ' LinkLoadData becomes usable only when there are rows to fill in.
            Me.LinkLoadData.Enabled = True
            For Each lvpers As ListViewItem In Me.lvPersInfos.Items
                If lvpers.SubItems(3).Text <> Nothing Then
                    lvpers.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                End If
                If lvpers.SubItems(1).Text <> Nothing Then
                    lvpers.SubItems(14).BackColor = Color.DarkSeaGreen
                Else
                    lvpers.SubItems(14).BackColor = Color.Salmon
                End If
                If lvpers.SubItems(4).Text = "Homme" Then
                    lvpers.ImageIndex = 0
                ElseIf lvpers.SubItems(4).Text = "Femme" Then
                    lvpers.ImageIndex = 1
                Else
                    lvpers.ImageIndex = 2
                End If
            Next
        End If
        If Me.lvPersInfos.Items.Count <> 0 Then
            For Each lvpers As ListViewItem In Me.lvPersInfos.Items
                ' Without turning off UseItemStyleForSubItems, the item's own style applies to
                ' every cell, and neither these grey cells nor the status colour of column 14
                ' would show.
                lvpers.UseItemStyleForSubItems = False
                ' The even columns 0 to 12 get a grey background, which gives alternating column
                ' bands.
                lvpers.SubItems(0).BackColor = Color.Gainsboro
                lvpers.SubItems(2).BackColor = Color.Gainsboro
                lvpers.SubItems(4).BackColor = Color.Gainsboro
                lvpers.SubItems(6).BackColor = Color.Gainsboro
                lvpers.SubItems(8).BackColor = Color.Gainsboro
                lvpers.SubItems(10).BackColor = Color.Gainsboro
                lvpers.SubItems(12).BackColor = Color.Gainsboro
            Next
        End If
        If Me.lvPersInfos.Items.Count = 0 Then
            Me.BtnEdit.Enabled = False
            Me.BtnSave.Enabled = False
        Else
            Me.BtnEdit.Enabled = True
            Me.BtnSave.Enabled = True
        End If
        Me.Cursor = Cursors.Default
        TxtSearch.Enabled = True
        Me.LinkSearch.Enabled = True
        Me.CmdDownloadPersInfos.Enabled = True
        Me.BtnEdit.Enabled = Me.lvPersInfos.Items.Count <> 0
        Me.BtnSave.Enabled = Me.lvPersInfos.Items.Count <> 0
    End Sub
    ''' <summary>
    ''' Calls SaveMemory each time the form gains or loses focus, and ignores any error it raises.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For each row with a matricule, builds one entry per day of the current year (365 or 366) in
    ''' a temporary list, then inserts them into TblCalendar. A day's code is PR by default, RH on
    ''' the person's day off and JF when TblFeries holds that day; JF wins over RH. Failed inserts,
    ''' such as ones for existing rows, are ignored.
    ''' </summary>
    Public Sub Init_Calendar()
        ' The ListView holds data only and is never shown. Its columns are company, matricule,
        ' date, day code and shift.
        Dim lvCalendar As New ListView
        lvCalendar.Items.Clear()
        For Each lvpers As ListViewItem In Me.lvPersInfos.Items
            If lvpers.SubItems(1).Text <> Nothing Then
                Dim Date1 As Date = New Date(Today.Year, 1, 1)
                Dim Date2 As Date = New Date(Today.Year, 12, 31)
                Dim IndexDate As Date
                Dim HollidayOff As String
                Dim DayIndex As String
                IndexDate = Date1
                While IndexDate <= Date2
                    With lvCalendar
                        .Items.Add(lvpers.SubItems(0).Text)
                        With .Items.Item(.Items.Count - 1).SubItems
                            .Add(lvpers.SubItems(1).Text)
                            .Add(IndexDate.Date)
                            HollidayOff = "PR"
                            DayIndex = Nothing
                            ' Maps the French day name to its DayOfWeek number, from Sunday 0 to
                            ' Saturday 6, matching the .NET enum used at the comparison below.
                            If lvpers.SubItems(10).Text = "Dimanche" Then
                                DayIndex = "0"
                            ElseIf lvpers.SubItems(10).Text = "Lundi" Then
                                DayIndex = "1"
                            ElseIf lvpers.SubItems(10).Text = "Mardi" Then
                                DayIndex = "2"
                            ElseIf lvpers.SubItems(10).Text = "Mercredi" Then
                                DayIndex = "3"
                            ElseIf lvpers.SubItems(10).Text = "Jeudi" Then
                                DayIndex = "4"
                            ElseIf lvpers.SubItems(10).Text = "Vendredi" Then
                                DayIndex = "5"
                            ElseIf lvpers.SubItems(10).Text = "Samedi" Then
                                DayIndex = "6"
                            End If
                            If CInt(IndexDate.Date.DayOfWeek) = DayIndex Then HollidayOff = "RH"
                            ' The day code is the year followed by the day of the year padded to
                            ' three digits; for example, day 32 of year YYYY gives YYYY032.
                            Dim codjour As Integer = CInt(IndexDate.Date.Year & IndexDate.Date.DayOfYear.ToString.PadLeft(3, "0"))
                            With mycommand
                                .Connection = sqlcon
                                ' Runs one count query per person per day, with the day code built
                                ' into the SQL text.
                                .CommandText = "select count('x') from TblFeries where cod_jour=" & codjour
                            End With
                            SQLread = mycommand.ExecuteReader
                            While SQLread.Read = True
                                ' Any non-zero count marks the day JF and replaces an RH set just
                                ' above.
                                If CDbl(SQLread.Item(0).ToString) <> 0 Then
                                    HollidayOff = "JF"
                                End If
                            End While
                            SQLread.Close()
                            .Add(HollidayOff)
                            .Add(lvpers.SubItems(9).Text)
                        End With
                    End With
                    IndexDate = IndexDate.AddDays(1)
                End While
            End If
        Next
        For Each lvCal As ListViewItem In lvCalendar.Items
            ' The date text stored in the temporary list is parsed back with CDate under the
            ' current culture, and the day code is rebuilt from it in the same format as above.
            Dim datemv As Date = CDate(lvCal.SubItems(2).Text)
            Try
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour)values(?,?,?,?,?,?)"
                    SetCommandParameters(lvCal.SubItems(0).Text, _
                                         lvCal.SubItems(1).Text, _
                                         lvCal.SubItems(2).Text, _
                                         lvCal.SubItems(3).Text, _
                                         lvCal.SubItems(4).Text, _
                                         datemv.Year & datemv.DayOfYear.ToString.PadLeft(3, "0"))
                    .ExecuteNonQuery()
                End With
            Catch ex As System.Exception
            Finally
                mycommand.Parameters.Clear()
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Fills blank cells with defaults. The name and matricule come from the enroll ID, left-padded
    ''' with zeros to My.Settings.matricule_length; for example, "47" with a length of 6 gives
    ''' "000047". The company comes from CheckDevice padded to two digits ("3" becomes "03"). Sex
    ''' defaults to Homme, department to 99, service to 999, shift to GLB and day off to Dimanche.
    ''' Status colours are not recomputed here; the refresh after BtnSave does that.
    ''' </summary>
    Private Sub LinkLoadData_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLoadData.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        For Each lvpers As ListViewItem In Me.lvPersInfos.Items
            If lvpers.SubItems(3).Text = "" Then
                lvpers.SubItems(3).Text = lvpers.SubItems(2).Text.PadLeft(My.Settings.matricule_length, "0")
            End If
            If lvpers.SubItems(0).Text = "" Then
                lvpers.SubItems(0).Text = MainMenu.CheckDevice.ToString.PadLeft(2, "0")
            End If
            If lvpers.SubItems(1).Text = "" Then
                lvpers.SubItems(1).Text = lvpers.SubItems(2).Text.PadLeft(My.Settings.matricule_length, "0")
            End If
            If lvpers.SubItems(4).Text = "" Then
                lvpers.SubItems(4).Text = "Homme"
            End If
            If lvpers.SubItems(5).Text = "" Then
                lvpers.SubItems(5).Text = ""
            End If
            If lvpers.SubItems(7).Text = "" Then
                lvpers.SubItems(7).Text = "99"
            End If
            If lvpers.SubItems(8).Text = "" Then
                lvpers.SubItems(8).Text = "999"
            End If
            If lvpers.SubItems(9).Text = "" Then
                lvpers.SubItems(9).Text = "GLB"
            End If
            If lvpers.SubItems(10).Text = "" Then
                lvpers.SubItems(10).Text = "Dimanche"
            End If
            If lvpers.SubItems(3).Text <> "" Then
                lvpers.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            End If
        Next
        Try
            With mycommand
                .Connection = sqlcon
                ' Adds department 99 and service 999 under it for this company, so the defaults
                ' filled in above point to codes that exist. Errors, such as when the rows already
                ' exist, are ignored.
                .CommandText = "Insert into TblDepartements(cod_soc,cod_dep,lib_dep)" & _
                               "values(?,'99','Dep1')"
                SetCommandParameters(MainMenu.CheckDevice.ToString.PadLeft(2, "0"))
                .ExecuteNonQuery()
            End With
        Catch ex As System.Exception
        Finally
            mycommand.Parameters.Clear()
        End Try
        Try
            With mycommand
                .Connection = sqlcon
                ' The service row points to department 99, the one inserted just above.
                .CommandText = "Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep)" & _
                               "values(?,'999','Srv1','99')"
                SetCommandParameters(MainMenu.CheckDevice.ToString.PadLeft(2, "0"))
                .ExecuteNonQuery()
            End With
        Catch ex As System.Exception
        Finally
            ' Clears the parameters whether or not the insert succeeded, so the next query through
            ' mycommand starts with none.
            mycommand.Parameters.Clear()
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
