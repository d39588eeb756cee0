' Builds a raw punch report for a date range. It reads personnel and punch times through
' ORAcommand, groups each person's times by day, and writes one row per person and day into the
' local table TblPointBrut, which the grid and the report forms read back. Get_Pointages does the
' gathering in three passes over an in-memory ListView, and BtnSearch_Click wraps it with control
' locking, sorting and a grid reload. The department, service and personnel checkboxes choose the
' query filters, and changing any criterion blanks the grid and disables printing until the next
' search. The single_mode setting, toggled by CheckBox4, decides whether a day is stored as first
' entry and last exit or as its whole list of times.
Imports System.Data.OleDb

Public Class FrmPointagesBrutSolleRel
    ''' <summary>
    ''' Working table that is never placed on the form. Subitem 0 holds the matricule, 1 the name, 2
    ''' the department label, 3 the service label, 4 the day and 5 the punch times, which start
    ''' empty and are filled by the third pass of Get_Pointages.
    ''' </summary>
    Private ListViewPointages As New ListView

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. l'usine becomes
    ''' l''usine. Concatenating with "" first turns Nothing into an empty string rather than failing
    ''' on Replace.
    ''' </summary>
    Private Shared Function Quote(ByVal value As Object) As String
        Return ("" & value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Rebuilds the current company's rows in TblPointBrut from DTP1 to DTP2. It reads
    ''' CmbCompany.Tag, CmbDepartement.Tag, BtnService.Tag and CmbPersonnel.SelectedValue, so these
    ''' must be set before it runs. Only the final insert loop catches errors; a failing delete or
    ''' read reaches the caller.
    ''' </summary>
    Private Sub Get_Pointages()
        Dim D1 As Date
        Dim D2 As Date
        D1 = Me.DTP1.Value
        D2 = Me.DTP2.Value

        With mycommand
            .Connection = sqlcon
            ' Deleting first makes each search replace this company's earlier results instead of
            ' adding to them; rows of other companies are left in place.
            .CommandText = "Delete from TblPointBrut where cod_soc='" & Quote(CmbCompany.Tag) & "'"
            .ExecuteNonQuery()
        End With

        ListViewPointages.Items.Clear()

        ' First pass, punched days only: one row per distinct person and day that has at least one
        ' punch in V_POINTAGE.
        If PgtsRDB.Checked = True Then

            With ORAcommand
                .Connection = sqlORA
                ' With CheckBox3 checked the search covers many people. CheckBox1 checked drops
                ' the department filter. Otherwise the department is always applied, and CheckBox2
                ' checked drops the service filter while unchecked adds it.
                If CheckBox3.Checked = True Then
                    If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " and cod_dep='" & Quote(CmbDepartement.Tag) & "'"
                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'"
                    ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " and cod_dep='" & Quote(CmbDepartement.Tag) & "'" & " and cod_srv='" & Quote(BtnService.Tag) & "'"
                    ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'"
                    End If
                Else
                    ' CheckBox3 unchecked limits the search to the one person chosen in
                    ' CmbPersonnel.
                    .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " and mat_pers='" & Quote(CmbPersonnel.SelectedValue) & "'"
                End If
            End With

            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
                With ListViewPointages
                    .Items.Add(SQLReadORA(0).ToString)
                    With .Items(.Items.Count - 1).SubItems
                        .Add(SQLReadORA(1).ToString)
                        .Add(SQLReadORA(2).ToString)
                        .Add(SQLReadORA(3).ToString)
                        .Add(SQLReadORA(4).ToString)
                        ' Empty slot at index 5 that the third pass fills with the day's times.
                        .Add("")
                    End With
                End With
            End While
            SQLReadORA.Close()
        Else
            ' The round trip through the short date string drops the time of day, so whole days
            ' are counted. For example, D1 on the 3rd at 14:30 and D2 on the 5th at 09:00 give
            ' three iterations: the 3rd, the 4th and the 5th.
            Dim DateA As Date = D1.ToShortDateString
            Dim DateB As Date = D2.ToShortDateString
            ' Second pass, every day: each active person matching the filters gets a row for every
            ' day in the range, even without punches. The personnel query is run again once per
            ' day.
            Do While (DateA <= DateB)

                With ORAcommand
                    .Connection = sqlORA
                    If CheckBox3.Checked = True Then
                        If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nomc_pers,lib_dep,lib_srv from V_PERSONNEL where cod_soc='" & Quote(CmbCompany.Tag) & "' and ACTIVE='A'" & " and cod_dep='" & Quote(CmbDepartement.Tag) & "'"
                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nomc_pers,lib_dep,lib_srv from V_PERSONNEL where cod_soc='" & Quote(CmbCompany.Tag) & "' and ACTIVE='A'"
                        ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nomc_pers,lib_dep,lib_srv from V_PERSONNEL where cod_soc='" & Quote(CmbCompany.Tag) & "' and ACTIVE='A'" & " and cod_dep='" & Quote(CmbDepartement.Tag) & "'" & " and cod_srv='" & Quote(BtnService.Tag) & "'"
                        ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nomc_pers,lib_dep,lib_srv from V_PERSONNEL where cod_soc='" & Quote(CmbCompany.Tag) & "' and ACTIVE='A'"
                        End If
                    Else
                        .CommandText = "select mat_pers,nomc_pers,lib_dep,lib_srv from V_PERSONNEL where cod_soc='" & Quote(CmbCompany.Tag) & "' and ACTIVE='A'" & " and mat_pers='" & Quote(CmbPersonnel.SelectedValue) & "'"
                    End If
                End With
                SQLReadORA = ORAcommand.ExecuteReader

                Do While SQLReadORA.Read
                    With ListViewPointages
                        .Items.Add(SQLReadORA(0).ToString)
                        With .Items(.Items.Count - 1).SubItems
                            .Add(SQLReadORA(1).ToString)
                            .Add(SQLReadORA(2).ToString)
                            .Add(SQLReadORA(3).ToString)
                            ' The day comes from the loop, not from the database, because
                            ' V_PERSONNEL has no day column.
                            .Add(DateA.Date)
                            .Add("")
                        End With
                    End With
                Loop
                SQLReadORA.Close()

                DateA = DateA.AddDays(1)
            Loop
        End If

        ' Third pass: fetch the individual punch times with the same filters. Ordering by heure
        ' appends each day's times in ascending order, so the first time is the earliest and the
        ' last is the latest, which the single-mode split relies on.
        With ORAcommand
            .Connection = sqlORA
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " and cod_dep='" & Quote(CmbDepartement.Tag) & "'" & " order by heure asc"
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " order by heure asc"
                ElseIf CheckBox1.Checked = False AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " and cod_dep='" & Quote(CmbDepartement.Tag) & "'" & " and cod_srv='" & Quote(BtnService.Tag) & "'" & " order by heure asc"
                ElseIf CheckBox1.Checked = True AndAlso CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " order by heure asc"
                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & Quote(CmbCompany.Tag) & "'" & " and jour between '" & D1.ToShortDateString & "' and '" & D2.ToShortDateString & "' and ACTIVE='A'" & " and mat_pers='" & Quote(CmbPersonnel.SelectedValue) & "'" & " order by heure asc"
            End If
        End With

        SQLReadORA = ORAcommand.ExecuteReader

        ' Each punch is matched against every row of the list. A punch whose person and day have
        ' no row is dropped, and with an empty list nothing is done.
        Do While SQLReadORA.Read
            If ListViewPointages.Items.Count = 0 Then

            Else
                For Each AMyItem As ListViewItem In ListViewPointages.Items
                    ' A matching row gets " " plus the time appended, so the text always starts
                    ' with a space. For example, two punches give " 08:02 17:31".
                    If (AMyItem.SubItems.Item(0).Text = SQLReadORA(0)) AndAlso (AMyItem.SubItems.Item(4).Text = SQLReadORA(4)) Then
                        With AMyItem.SubItems(5)
                            .Text = .Text & " " & SQLReadORA(5)
                        End With
                    Else

                    End If

                Next
            End If


        Loop
        SQLReadORA.Close()

        ' Set on every path for each row before the insert, so no value carries over from the
        ' previous row.
        Dim TargetPnt As String = Nothing
        Dim TargetEnt As String = Nothing
        Dim TargetSrt As String = Nothing
        Dim NbErr As Integer = 0
        Dim LastErr As String = ""

        For Each MyItem As ListViewItem In ListViewPointages.Items
            Try

                If My.Settings.single_mode = True Then
                    ' With five-character times, a length of 12 or more means at least two
                    ' punches. For " 08:02 12:00 17:31", entry is characters 1 to 5, "08:02", and
                    ' exit is the last five, "17:31".
                    If MyItem.SubItems.Item(5).Text.Length >= 12 Then
                        TargetEnt = MyItem.SubItems.Item(5).Text.Substring(1, 5)
                        TargetSrt = MyItem.SubItems.Item(5).Text.Substring(MyItem.SubItems.Item(5).Text.Length - 5)
                    Else
                        If MyItem.SubItems.Item(5).Text <> "" Then
                            ' With a single punch, the time without spaces is compared as a string
                            ' with "12:00". "09:45" becomes the entry, "13:10" becomes the exit,
                            ' and exactly "12:00" counts as an entry.
                            If Replace(MyItem.SubItems.Item(5).Text, " ", "") <= "12:00" Then
                                TargetEnt = MyItem.SubItems.Item(5).Text
                                TargetSrt = ""
                            Else
                                TargetEnt = ""
                                TargetSrt = MyItem.SubItems.Item(5).Text
                            End If

                        Else
                            ' A day without punches is still inserted, with empty entry and exit.
                            TargetEnt = ""
                            TargetSrt = ""
                        End If

                    End If

                Else
                    If MyItem.SubItems.Item(5).Text <> "" Then
                        ' Drops the leading space added by the third pass: " 08:02 12:00" becomes
                        ' "08:02 12:00".
                        TargetPnt = MyItem.SubItems.Item(5).Text.Substring(1, MyItem.SubItems.Item(5).Text.Length - 1)
                    Else
                        TargetPnt = MyItem.SubItems.Item(5).Text
                    End If

                End If

                With mycommand
                    .Connection = sqlcon
                    If My.Settings.single_mode = True Then
                        ' Spaces are stripped from the entry and exit before storing; single mode
                        ' fills ent1 and srt1, and point_brut is left unset.
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1)values('" & Quote(CmbCompany.Tag) & "','" & Quote(MyItem.SubItems.Item(0).Text) & "','" & MyItem.SubItems.Item(1).Text.Replace("'", "''") & "','" & MyItem.SubItems.Item(2).Text.Replace("'", "''") & "','" & MyItem.SubItems.Item(3).Text.Replace("'", "''") & "','" & Quote(MyItem.SubItems.Item(4).Text) & "','" & Quote(Replace(TargetEnt, " ", "")) & "','" & Quote(Replace(TargetSrt, " ", "")) & "')"
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut)values('" & Quote(CmbCompany.Tag) & "','" & Quote(MyItem.SubItems.Item(0).Text) & "','" & MyItem.SubItems.Item(1).Text.Replace("'", "''") & "','" & MyItem.SubItems.Item(2).Text.Replace("'", "''") & "','" & MyItem.SubItems.Item(3).Text.Replace("'", "''") & "','" & Quote(MyItem.SubItems.Item(4).Text) & "','" & Quote(TargetPnt) & "')"
                    End If

                    .ExecuteNonQuery()
                End With

            Catch ex As Exception
                ' A failing row is counted and the loop goes on with the next one; only the last
                ' error message is kept for the warning.
                NbErr += 1
                LastErr = ex.Message
            End Try

        Next
        If NbErr > 0 Then
            MsgBox(NbErr & " journée(s) non enregistrée(s) : " & LastErr, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

    End Sub

    ''' <summary>
    ''' Validates the dates, locks the criteria, runs Get_Pointages, then sorts, filters and reloads
    ''' the grid from TblPointBrut.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' Comparing the short date strings ignores the time of day, so equal days pass even if
        ' DTP1 holds a later hour than DTP2.
        If Date.Compare(DTP1.Value.ToShortDateString, DTP2.Value.ToShortDateString) > 0 Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        Else
            Dim SortColumn As String
            Dim SortType As String

            Me.Cursor = Cursors.WaitCursor
            DTP1.Enabled = False
            DTP2.Enabled = False
            CmbSort.Enabled = False
            CmbSortType.Enabled = False

            ' Only controls that were enabled before are locked and later unlocked, so a combo
            ' disabled by its "all" checkbox stays disabled after the search.
            If CheckBox1.Checked = False Then
                CmbDepartement.Enabled = False
            End If

            If CheckBox3.Checked = False Then
                CmbPersonnel.Enabled = False
            End If
            Pnl1.Enabled = False

            Get_Pointages()
            Threading.Thread.Sleep(1000)
            If CmbSort.SelectedIndex = 0 Then
                SortColumn = "mat_pers,jour"
            ElseIf CmbSort.SelectedIndex = 1 Then
                SortColumn = "nom_pers,jour"
            ElseIf CmbSort.SelectedIndex = 2 Then
                SortColumn = "lib_dep,jour"
            ElseIf CmbSort.SelectedIndex = 3 Then
                SortColumn = "lib_srv,jour"

            Else
                SortColumn = "jour"
            End If

            If CmbSortType.SelectedIndex = 0 Then
                SortType = "ASC"
            Else
                SortType = "DESC"
            End If

            ' The day is added as a second key after every column. For example, "mat_pers,jour"
            ' with ASC becomes "mat_pers ASC,jour" and then "mat_pers ASC,jour ASC".
            TblPointBrutBindingSource.Sort = SortColumn.Replace(",", " " & SortType & ",") & " " & SortType
            ' The company filter replaces the mat_pers='-1' filter set by the criteria handlers,
            ' so rows show again.
            TblPointBrutBindingSource.Filter = "cod_soc='" & Quote(CmbCompany.Tag) & "'"
            ' Fill reloads the dataset table from the rows Get_Pointages has just written.
            TblPointBrutTableAdapter.Fill(Me.EnrollPntDataSet.TblPointBrut)

            If TblPointBrutDataGridView.RowCount <= 0 Then
                CmdPrint.Enabled = False
            Else
                CmdPrint.Enabled = True
            End If

            DTP1.Enabled = True
            DTP2.Enabled = True
            CmbSort.Enabled = True
            CmbSortType.Enabled = True

            If CheckBox1.Checked = False Then
                CmbDepartement.Enabled = True
            End If

            If CheckBox3.Checked = False Then
                CmbPersonnel.Enabled = True
            End If
            Pnl1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Loads the department labels of the company in LblCodSoc into CmbDepartement. The matching
    ''' code is looked up later by label in CmbDepartement_SelectedIndexChanged.
    ''' </summary>
    Private Sub Read_Departement()

        With ORAcommand
            .Connection = sqlORA
            .CommandText = "select LIB_DEPT from departement where COD_SOC='" & Quote(LblCodSoc.Text) & "'"
        End With
        SQLReadORA = ORAcommand.ExecuteReader

        CmbDepartement.Items.Clear()

        Do While SQLReadORA.Read
            CmbDepartement.Items.Add(SQLReadORA(0).ToString)
        Loop
        SQLReadORA.Close()

    End Sub

    Private Sub Read_Personnel()

        ' The filter keeps only active staff of the company in LblCodSoc; Fill then reloads the
        ' personnel table behind the binding source.
        VPERSONNELBindingSource.Filter = "COD_SOC='" & Quote(LblCodSoc.Text) & "' and ACTIVE='A'"
        V_PERSONNELTableAdapter.Fill(Me.VelnovoDataSet.V_PERSONNEL)

    End Sub

    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        ' CheckBox4 mirrors single_mode, so the report layout matches the columns the last search
        ' wrote.
        If CheckBox4.Checked = True Then
            FrmReportPointagesBrutSolleRelSingle.ShowDialog()
        Else
            FrmReportPointagesBrutSolleRel.ShowDialog()
        End If

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-sorts the rows already loaded without querying again. Unlike BtnSearch_Click, it sorts on
    ''' one column only, with no day as a second key.
    ''' </summary>
    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged
        Dim msort_order As String
        Dim msort_order_direction As String

        If CmbSort.SelectedIndex = 0 Then
            msort_order = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then
            msort_order = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then
            msort_order = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then
            msort_order = "lib_srv"

        Else
            msort_order = "jour"
        End If

        If CmbSortType.SelectedIndex = 0 Then
            msort_order_direction = "ASC"
        Else
            msort_order_direction = "DESC"
        End If

        Me.TblPointBrutBindingSource.Sort = msort_order & " " & msort_order_direction
    End Sub

    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged
        Dim msort_order As String
        Dim msort_order_direction As String

        ' Same mapping as CmbSort_SelectedIndexChanged, so changing either combo gives the same
        ' order.
        If CmbSort.SelectedIndex = 0 Then
            msort_order = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then
            msort_order = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then
            msort_order = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then
            msort_order = "lib_srv"

        Else
            msort_order = "jour"
        End If

        If CmbSortType.SelectedIndex = 0 Then
            msort_order_direction = "ASC"
        Else
            msort_order_direction = "DESC"
        End If
        Me.TblPointBrutBindingSource.Sort = msort_order & " " & msort_order_direction
    End Sub

    Private Sub Form_Activated_Deactivate(sender As Object, e As System.EventArgs) Handles _
         Me.Activated, Me.Deactivate
        ' Any error from SaveMemory is ignored, so gaining or losing focus never shows an error.
        Try
            SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Changing a criterion sets the filter to mat_pers='-1' and disables printing, so results
        ' from the old criteria are not shown or printed until BtnSearch runs again.
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' Checked means all departments: the department combo and the service checkbox no longer
        ' apply. BtnService is only touched when CheckBox2 is unchecked, because CheckBox2 checked
        ' already keeps it disabled.
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            If CheckBox2.Checked = False Then
                BtnService.Enabled = False
            End If

        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True
            If CheckBox2.Checked = False Then
                BtnService.Enabled = True
            End If
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' Checked means all services of the department, so no single service can be chosen.
        If CheckBox2.Checked = True Then
            BtnService.Enabled = False

        Else
            BtnService.Enabled = True
        End If
    End Sub

    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        ' Get_Pointages reads the chosen service code from BtnService.Tag.
        FrmAddServiceOracle.ShowDialog()
    End Sub

    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        ' The previous service belonged to the old department, so the service code and caption are
        ' cleared.
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False

        With ORAcommand
            .Connection = sqlORA
            ' The company comes from LblCodSoc, as in Read_Departement: under Mono CmbCompany.Tag
            ' still holds the earlier company (none while the form loads) when LblCodSoc_TextChanged
            ' selects the first department.
            .CommandText = "select COD_DEPT from departement where COD_SOC='" & Quote(LblCodSoc.Text) & "'" & " and lib_dept ='" & Replace(CmbDepartement.Text, "'", "''") & "'"
        End With
        SQLReadORA = ORAcommand.ExecuteReader

        ' If several rows match, the last one wins. If none match, Tag keeps the code of the
        ' previous department.
        Do While SQLReadORA.Read
            CmbDepartement.Tag = SQLReadORA(0).ToString
        Loop
        SQLReadORA.Close()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Checked means all personnel, so the single-person combo is disabled.
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox3.Checked = True Then
            CmbPersonnel.Enabled = False
        Else
            CmbPersonnel.Enabled = True
        End If
    End Sub

    Private Sub FrmPointagesBrutSolleRel_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case True
            ' Ctrl+P prints and F5 searches, each only while its button is enabled, so a shortcut
            ' cannot bypass the disabled state.
            Case e.Control And e.KeyCode = Keys.P
                If CmdPrint.Enabled = True Then
                    CmdPrint_Click(Nothing, Nothing)
                End If
            Case e.KeyCode = Keys.F5
                If BtnSearch.Enabled = True Then
                    BtnSearch_Click(Nothing, Nothing)
                End If
        End Select
    End Sub

    Private Sub DTP1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        ' Both dates share the criterion reset used by the checkbox handlers.
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub PgtsRDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PgtsRDB.CheckedChanged
        ' PgtsRDB and TotalityRDB choose between punched days only and every person on every day,
        ' so switching them also resets the grid.
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub TotalityRDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalityRDB.CheckedChanged
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub FrmPointagesBrutSolleRel_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The company can be changed only when multi_cmp_mode is on.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If


        ' The "all departments" and "all personnel" checkboxes are enabled only when their combo
        ' shows a value.
        If CmbDepartement.Text <> Nothing Then
            CheckBox1.Enabled = True
        Else
            CheckBox1.Enabled = False
        End If

        If CmbPersonnel.Text <> Nothing Then
            CheckBox3.Enabled = True
        Else
            CheckBox3.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Loads the companies, chooses the first department and person, sets the default sort and
    ''' shows the columns that fit single_mode.
    ''' </summary>
    Private Sub FrmPointagesBrutSolleRel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        ' Under Mono a bound DropDownList stays blank after a Fill, so it is put on the binding's company.
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position

        ' Only lists that already have items are given a first selection, since SelectedIndex 0 on
        ' an empty combo would fail.
        If CmbDepartement.Items.Count <> 0 Then
            CmbDepartement.SelectedIndex = 0
        End If

        If CmbPersonnel.Items.Count <> 0 Then
            CmbPersonnel.SelectedIndex = 0
        End If

        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0

        ' Setting Checked raises CheckBox4_CheckedChanged when the value changes, which saves the
        ' setting again and shows the same columns.
        CheckBox4.Checked = My.Settings.single_mode

        ' Single mode shows the entry and exit columns; otherwise it shows the full punch column.
        If CheckBox4.Checked = True Then
            pnt.Visible = False
            ent1.Visible = True
            srt1.Visible = True

        Else
            pnt.Visible = True
            ent1.Visible = False
            srt1.Visible = False
        End If

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

        Me.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False

        ' CheckState converts to Boolean: Unchecked (0) gives False and Checked (1) gives True. It
        ' is saved at once because Get_Pointages reads My.Settings.single_mode directly.
        My.Settings.single_mode = CheckBox4.CheckState
        My.Settings.Save()

        If CheckBox4.Checked = True Then
            pnt.Visible = False
            ent1.Visible = True
            srt1.Visible = True

        Else
            pnt.Visible = True
            ent1.Visible = False
            srt1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs whenever the company code changes, reloading that company's personnel and departments.
    ''' </summary>
    Private Sub LblCodSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        Read_Personnel()
        Read_Departement()

        ' Read_Departement cleared the items, which leaves the index at -1, so setting 0 raises
        ' CmbDepartement_SelectedIndexChanged and the first department's code is looked up.
        If CmbDepartement.Items.Count <> 0 Then
            CmbDepartement.SelectedIndex = 0
        End If

        If CmbPersonnel.Items.Count <> 0 Then
            CmbPersonnel.SelectedIndex = 0
        End If
    End Sub
End Class
