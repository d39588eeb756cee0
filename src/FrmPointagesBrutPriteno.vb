' Builds a raw punch table for one company, one date range and one scope: a single employee, a
' department, a service or the whole company. Punch times come from V_POINTAGE on the Oracle
' connection, and one row per employee per day is written into TblPointBrut on a second
' connection, which the bound grid then shows. BtnSearch_Click drives the flow. Get_Pointages
' deletes the company's old rows, collects employee-days in a form-level ListView and appends each
' punch time to its row. It then inserts each row either as a first/last pair or as the full list,
' depending on single_mode, and the table adapter refills the dataset. The combo boxes and
' BtnService show labels, while their Tag holds the code that Get_Pointages reads. All Oracle
' queries share ClassCon's one command and reader, and each reader is closed before the next
' query.
Imports System.Data.OleDb
Imports System.Threading

Public Class FrmPointagesBrutPriteno
    ''' <summary>
    ''' Buffer of one row per employee and day, filled by Get_Pointages and read back by index:
    ''' subitem 0 mat_pers, 1 nom_pers, 2 lib_dep, 3 lib_srv, 4 jour and 5 the punch times. The
    ''' times start empty and grow with each matching punch.
    ''' </summary>
    Dim ListViewPointages As New ListView

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. l'atelier
    ''' becomes l''atelier. Convert.ToString turns Nothing into an empty string, so a Tag that was
    ''' never set yields ''.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the company's rows in three dependent steps: pick the employee-days, attach their
    ''' punch times, then insert them. Every query uses the same scope rules. With CheckBox3 checked
    ''' everyone is covered, narrowed to the department unless CheckBox1 is checked, and then also
    ''' to the service when CheckBox2 is unchecked. With CheckBox3 unchecked only the employee in
    ''' CmbPersonnel.Tag is kept.
    ''' </summary>
    Private Sub Get_Pointages()
        'affichage de pointage
        Dim part As String
        Dim DD, DF As Date
        DD = DTP1.Value
        DF = DTP2.Value
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' Deleting first makes a repeated search replace the company's rows rather than add to
            ' them; rows of other companies are left as they are.
            .CommandText = "Delete from TblPointBrut where cod_soc='" & SqlText(CmbCompany.Tag) & "'"
            .ExecuteNonQuery()
        End With
        ListViewPointages.Items.Clear()
        ' With PgtsRDB, only employee-days having at least one punch in V_POINTAGE become rows.
        ' The other branch lists every active employee for every day, so days without punches
        ' appear with empty times.
        If PgtsRDB.Checked Then
            With ClassCon.ORACommand
                .Connection = ClassCon.SqlORA
                If CheckBox3.Checked Then
                    If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                        ' The range is sent as text in the machine's short date format, and
                        ' between makes both ends inclusive.
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                       " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                       DF.ToShortDateString() + "' and active='O'" & _
                                       " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'"
                    ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                       " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                       DF.ToShortDateString() + "' and active='O'"
                    ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                       " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                       DF.ToShortDateString() + "' and active='O'" & _
                                       " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'" & _
                                       " and cod_srv='" & SqlText(BtnService.Tag) & "'"
                    ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                       " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                       DF.ToShortDateString() + "' and active='O'"
                    End If
                Else
                    .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                   " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                   DF.ToShortDateString() + "' and active='O'" & _
                                   " and mat_pers='" & SqlText(CmbPersonnel.Tag) & "'"
                End If
            End With
            ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
            While ClassCon.SQLReadORA.Read()
                'ajoute le personnel dans la listview
                With ListViewPointages
                    .Items.Add(ClassCon.SQLReadORA(0))
                    ' The new item is fetched back as the last one. Its subitem 0 is the item text
                    ' (mat_pers), so the five adds give indices 1 to 5, the last being the punch
                    ' column, left empty for the punch pass.
                    Dim SubItems As ListViewItem.ListViewSubItemCollection = .Items(.Items.Count() - 1).SubItems
                    SubItems.Add(ClassCon.SQLReadORA(1))
                    SubItems.Add(ClassCon.SQLReadORA(2))
                    SubItems.Add(ClassCon.SQLReadORA(3))
                    SubItems.Add(ClassCon.SQLReadORA(4))
                    SubItems.Add("")
                End With
            End While
            ClassCon.SQLReadORA.Close()
        Else
            Dim dmy As Date
            ' Round-tripping through the short date string drops the time of day, so the loop
            ' compares whole days. From day 3 at 14:20 to day 5 at 09:00 it runs for days 3, 4 and
            ' 5, whereas the raw values would stop after day 4.
            Dim DD1 As Date = DD.ToShortDateString()
            Dim DF1 As Date = DF.ToShortDateString()
            dmy = DD1
            ' The same V_PERS query runs once per day, so 3 days with 40 matching employees give
            ' 120 rows.
            While dmy <= DF1
                With ClassCon.ORACommand
                    .Connection = ClassCon.SqlORA
                    If CheckBox3.Checked Then
                        If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlText(CmbCompany.Tag) & "' and active='O'" & _
                                           " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'"
                        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlText(CmbCompany.Tag) & "' and active='O'"
                        ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlText(CmbCompany.Tag) & "' and active='O'" & _
                                           " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'" & _
                                           " and cod_srv='" & SqlText(BtnService.Tag) & "'"
                        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlText(CmbCompany.Tag) & "' and active='O'"
                        End If
                    Else
                        .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlText(CmbCompany.Tag) & "' and active='O'" & _
                                       " and mat_pers='" & SqlText(CmbPersonnel.Tag) & "'"
                    End If
                End With
                ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
                While ClassCon.SQLReadORA.Read()
                    'ajoute le personnel dans la listview
                    With ListViewPointages
                        .Items.Add(ClassCon.SQLReadORA(0))
                        Dim SubItems As ListViewItem.ListViewSubItemCollection = .Items(.Items.Count() - 1).SubItems
                        SubItems.Add(ClassCon.SQLReadORA(1))
                        SubItems.Add(ClassCon.SQLReadORA(2))
                        SubItems.Add(ClassCon.SQLReadORA(3))
                        ' dmy.Date is the loop day at midnight, stored as the row's day text.
                        SubItems.Add(dmy.Date)
                        SubItems.Add("")
                    End With
                End While
                ' Closed before the next day's query reuses the shared command.
                ClassCon.SQLReadORA.Close()
                dmy = dmy.AddDays(1)
            End While
        End If
        ' Fetches every punch in scope, one row per time, ordered by heure so each row's times are
        ' appended in ascending heure order. The scope branches mirror the ones above, so the same
        ' employees are read.
        With ClassCon.ORACommand
            .Connection = ClassCon.SqlORA
            If CheckBox3.Checked Then
                If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                   " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                   DF.ToShortDateString() + "' and active='O'" & _
                                   " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'" & _
                                   " order by heure asc"
                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                   " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                   DF.ToShortDateString() + "' and active='O'" & _
                                   " order by heure asc"
                ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                   " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                   DF.ToShortDateString() + "' and active='O'" & _
                                   " and cod_dep='" & SqlText(CmbDepartement.Tag) & "'" & _
                                   " and cod_srv='" & SqlText(BtnService.Tag) & "'" & _
                                   " order by heure asc"
                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                                   " and jour between '" + DD.ToShortDateString() + "' and '" + _
                                   DF.ToShortDateString() + "' and active='O'" & _
                                   " order by heure asc"
                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlText(CmbCompany.Tag) & "'" & _
                               " and jour between '" + DD.ToShortDateString() + "' and '" + _
                               DF.ToShortDateString() + "' and active='O'" & _
                               " and mat_pers='" & SqlText(CmbPersonnel.Tag) & "'" & _
                               " order by heure asc"
            End If
        End With
        ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
        While ClassCon.SQLReadORA.Read()
            ' With no employee-days collected, the punches are read and discarded.
            If ListViewPointages.Items.Count = 0 Then

            Else
                ' Every row is scanned for each punch, so the cost grows with rows times punches,
                ' and every matching row receives the time.
                For Each Item As ListViewItem In ListViewPointages.Items
                    ' A punch is attached only when both its matricule and its day compare equal
                    ' to the row's text. Punches with no matching row are dropped.
                    If Item.SubItems(0).Text = ClassCon.SQLReadORA(0) And Item.SubItems(4).Text = ClassCon.SQLReadORA(4) Then
                        ' Each time is prefixed by a space, so punches at 08:01 and 17:30 give "
                        ' 08:01 17:30". The steps below rely on that leading space.
                        Item.SubItems(5).Text &= " " & ClassCon.SQLReadORA(5)
                    Else
                        Continue For
                    End If
                Next
            End If
        End While
        ClassCon.SQLReadORA.Close()
        ' part, ent and srt are reset once here and then reassigned per row in the mode that uses
        ' them.
        part = Nothing
        Dim ent, srt As String
        ent = Nothing
        srt = Nothing
        For Each Item As ListViewItem In ListViewPointages.Items
            ' An exception on a row, whether from cutting the times or from the insert, skips only
            ' that row; the loop goes on with the next.
            Try
                ' single_mode picks the layout: first and last time into ent1 and srt1, or the
                ' whole list into point_brut. It is read per row, so it reflects the value saved
                ' by CheckBox4.
                If My.Settings.single_mode = True Then
                    ' Twelve characters is the length of two times with their spaces, " 08:01
                    ' 17:30". Two or more punches give ent from characters 1 to 5 ("08:01") and
                    ' srt from the last five ("17:30"); punches in between are left out.
                    If Item.SubItems(5).Text.Length >= 12 Then
                        ent = Item.SubItems(5).Text.Substring(1, 5)
                        srt = Item.SubItems(5).Text.Substring(Item.SubItems(5).Text.Length - 5)
                    Else
                        If Not Item.SubItems(5).Text = "" Then
                            ' A single time becomes an entry or an exit by plain text comparison
                            ' with "12:00": "09:45" is an entry, "13:10" an exit, and exactly
                            ' "12:00" an entry. This holds for two-digit hours.
                            If Replace(Item.SubItems(5).Text, " ", "") <= "12:00" Then
                                ' ent keeps its leading space here; the Replace in the insert
                                ' removes it.
                                ent = Item.SubItems(5).Text
                                srt = ""
                            Else
                                ent = ""
                                srt = Item.SubItems(5).Text
                            End If
                        Else
                            ent = ""
                            srt = ""
                        End If
                    End If
                Else
                    If Not Item.SubItems(5).Text = "" Then
                        ' Drops the leading space, so " 08:01 12:03 17:30" is stored as "08:01
                        ' 12:03 17:30".
                        part = Item.SubItems(5).Text.Substring(1, Item.SubItems(5).Text.Length - 1)
                    Else
                        part = Item.SubItems(5).Text
                    End If
                End If

                ' Inserts go through ClassCon.mycommand on sqlcon, the connection used by the
                ' delete above, not the Oracle one.
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    If My.Settings.single_mode = True Then
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1)" & _
                                    "values('" & SqlText(CmbCompany.Tag) & "','" & SqlText(Item.SubItems(0).Text) & "','" & Item.SubItems(1).Text.Replace("'", "''") & "','" & Item.SubItems(2).Text.Replace("'", "''") & _
                                    "','" & Item.SubItems(3).Text.Replace("'", "''") & "','" & SqlText(Item.SubItems(4).Text) & "','" & SqlText(Replace(ent, " ", "")) & "','" & SqlText(Replace(srt, " ", "")) & "')"
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut)" & _
                                    "values('" & SqlText(CmbCompany.Tag) & "','" & SqlText(Item.SubItems(0).Text) & "','" & Item.SubItems(1).Text.Replace("'", "''") & "','" & Item.SubItems(2).Text.Replace("'", "''") & _
                                    "','" & Item.SubItems(3).Text.Replace("'", "''") & "','" & SqlText(Item.SubItems(4).Text) & "','" & SqlText(part) & "')"
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Runs a search. It checks the dates, locks the criteria controls while Get_Pointages rebuilds
    ''' the rows, then applies sort and filter and refills the dataset so the grid shows the new
    ''' rows, and finally unlocks the controls.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' Only the date parts are compared, so the same day with an earlier end time passes.
        If CDate(DTP1.Value.ToShortDateString()) > CDate(DTP2.Value.ToShortDateString()) Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Dim sort, srt As String
            Me.Cursor = Cursors.WaitCursor
            DTP1.Enabled = False
            DTP2.Enabled = False
            CmbSort.Enabled = False
            CmbSortType.Enabled = False
            ' Only controls that are enabled get disabled, and the lines near the end re-enable
            ' exactly those. Controls turned off by CheckBox1 and CheckBox3 stay as they were.
            If CheckBox1.Checked = False Then CmbDepartement.Enabled = False
            If CheckBox3.Checked = False Then CmbPersonnel.Enabled = False
            Pnl1.Enabled = False
            'affichage dans le grid
            Get_Pointages()
            Thread.Sleep(1000)
            ' Each sort key is followed by jour, so rows of the same employee, department or
            ' service come out day by day.
            If CmbSort.SelectedIndex = 0 Then 'matricule per
                sort = "mat_pers,jour"
            ElseIf CmbSort.SelectedIndex = 1 Then 'nom personnel
                sort = "nom_pers,jour"
            ElseIf CmbSort.SelectedIndex = 2 Then 'departement
                sort = "lib_dep,jour"
            ElseIf CmbSort.SelectedIndex = 3 Then 'service
                sort = "lib_srv,jour"

            Else
                sort = "jour"
            End If
            If CmbSortType.SelectedIndex = 0 Then 'Ascendant
                srt = "ASC"
            Else
                srt = "DESC"
            End If
            ' DataView sort gives each column its own direction, so the chosen direction is
            ' applied to every key: "nom_pers DESC,jour DESC".
            TblPointBrutBindingSource.Sort = sort.Replace(",", " " & srt & ",") + " " + srt
            ' Replaces the mat_pers='-1' filter set by the change handlers, limiting the grid to
            ' the company whose rows were just rebuilt.
            TblPointBrutBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"
            ' Fill reloads TblPointBrut after the inserts. The binding source applies the sort and
            ' filter set just before to the refilled data.
            TblPointBrutTableAdapter.Fill(Me.EnrollPntDataSet.TblPointBrut)
            ' Printing is enabled only when the grid has rows.
            If TblPointBrutDataGridView.RowCount <= 0 Then CmdPrint.Enabled = False Else CmdPrint.Enabled = True
            DTP1.Enabled = True
            DTP2.Enabled = True
            CmbSort.Enabled = True
            CmbSortType.Enabled = True
            If CheckBox1.Checked = False Then CmbDepartement.Enabled = True
            If CheckBox3.Checked = False Then CmbPersonnel.Enabled = True
            Pnl1.Enabled = True
            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Fills CmbDepartement with the department labels of the company in LblCodSoc. Clearing the
    ''' items first drops the previous selection; the code behind a label is fetched later by
    ''' CmbDepartement_SelectedIndexChanged.
    ''' </summary>
    Private Sub Read_Departement()
        With ClassCon.ORACommand
            .Connection = ClassCon.SqlORA
            .CommandText = "select LIB_DEP from departement where COD_SOC='" & SqlText(LblCodSoc.Text) & "'"
        End With
        ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
        CmbDepartement.Items.Clear()
        While ClassCon.SQLReadORA.Read
            CmbDepartement.Items.Add(ClassCon.SQLReadORA(0).ToString)
        End While
        ClassCon.SQLReadORA.Close()
    End Sub
    ''' <summary>
    ''' Lists only active staff of the company in LblCodSoc, one "name firstname" string each,
    ''' ordered by NOM_PERS.
    ''' </summary>
    Private Sub Read_Personnel()
        With ClassCon.ORACommand
            .Connection = ClassCon.SqlORA
            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS from personnel where COD_SOC='" & SqlText(LblCodSoc.Text) & "' and ACTIVE='O' order by NOM_PERS"
        End With
        ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
        CmbPersonnel.Items.Clear()
        While ClassCon.SQLReadORA.Read
            CmbPersonnel.Items.Add(ClassCon.SQLReadORA(0).ToString)
        End While
        ClassCon.SQLReadORA.Close()
    End Sub
    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        ' The report follows CheckBox4, which also sets single_mode. Because toggling CheckBox4
        ' disables printing until the next search, the report always matches the columns last
        ' filled: ent1 and srt1 when checked, point_brut otherwise.
        If CheckBox4.Checked Then
            FrmReportPointagesBrutPritenoSingle.ShowDialog()
        Else
            FrmReportPointagesBrutPriteno.ShowDialog()

        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-sorts the grid on a single key, without the jour key that BtnSearch_Click adds; the next
    ''' search sets the compound sort again. This also fires when Load sets the index.
    ''' </summary>
    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged
        Dim sort, srt As String
        If CmbSort.SelectedIndex = 0 Then 'matricule per
            sort = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then 'nom personnel
            sort = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then 'departement
            sort = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then 'service
            sort = "lib_srv"
        Else
            sort = "jour"
        End If
        If CmbSortType.SelectedIndex = 0 Then 'Ascendant
            srt = "ASC"
        Else
            srt = "DESC"
        End If
        TblPointBrutBindingSource.Sort = sort + " " + srt
    End Sub

    ''' <summary>
    ''' Builds the same single-key sort as CmbSort_SelectedIndexChanged, so changing either combo
    ''' yields the same ordering.
    ''' </summary>
    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged
        Dim sort, srt As String
        If CmbSort.SelectedIndex = 0 Then 'matricule per
            sort = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then 'nom personnel
            sort = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then 'departement
            sort = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then 'service
            sort = "lib_srv"

        Else
            sort = "jour"
        End If
        If CmbSortType.SelectedIndex = 0 Then 'Ascendant
            srt = "ASC"
        Else
            srt = "DESC"
        End If
        TblPointBrutBindingSource.Sort = sort + " " + srt
    End Sub

    ''' <summary>
    ''' Runs on every activation and deactivation of the form. Any exception from SaveMemory is
    ''' ignored, so a focus change never fails on it.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Activated, Me.Deactivate
        ' Reduire la consomation de la RAM
        Try
            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Like the other change handlers, this sets the grid filter to mat_pers='-1' and disables
    ''' printing, so rows built for earlier criteria are not shown or printed until the next search.
    ''' Checking CheckBox1 drops the department and service filters, so their controls are disabled.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            BtnService.Enabled = False
        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True
            ' BtnService comes back only while CheckBox2 is unchecked, keeping it consistent with
            ' CheckBox2_CheckedChanged.
            If CheckBox2.Checked = False Then BtnService.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' CheckBox2 checked means the department is not narrowed to a service, so the service button
    ''' is turned off.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox2.Checked = True Then
            BtnService.Enabled = False
        Else
            BtnService.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmAddServiceOracle modally; Get_Pointages takes the service code from BtnService.Tag.
    ''' </summary>
    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        FrmAddServiceOracle.ShowDialog()
    End Sub


    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        ' The service chosen belonged to the previous department, so its code and label are
        ' cleared. With CheckBox1 and CheckBox2 unchecked, the next search filters on cod_srv=''
        ' until a service is picked again.
        Me.BtnService.Tag = Nothing
        Me.BtnService.Text = Nothing
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        With ClassCon.ORACommand
            .Connection = ClassCon.SqlORA
            ' The code is looked up by department label. If several rows match, the last one wins.
            ' If none match, Tag keeps its previous value. The company comes from LblCodSoc, as in
            ' Read_Departement: under Mono CmbCompany.Tag still holds the earlier company when
            ' LblCodSoc_TextChanged selects the first department of a newly chosen company.
            .CommandText = "select COD_DEP from departement where COD_SOC='" & SqlText(LblCodSoc.Text) & "'" & _
                                " and lib_dep ='" & Replace(CmbDepartement.Text, "'", "''") & "'"
        End With
        ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
        While ClassCon.SQLReadORA.Read()
            CmbDepartement.Tag = ClassCon.SQLReadORA(0).ToString
        End While
        ClassCon.SQLReadORA.Close()
    End Sub

    ''' <summary>
    ''' CheckBox3 checked drops the single-employee filter, so CmbPersonnel is disabled.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox3.Checked = True Then
            CmbPersonnel.Enabled = False
        Else
            CmbPersonnel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+P prints and F5 searches, each only while its button is enabled. The click handlers are
    ''' called directly with Nothing arguments, which they do not use.
    ''' </summary>
    Private Sub FrmPointagesBrutPriteno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case True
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
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' PgtsRDB selects which branch Get_Pointages uses to collect employee-days, so switching it
    ''' invalidates the rows shown.
    ''' </summary>
    Private Sub PgtsRDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PgtsRDB.CheckedChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub TotalityRDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalityRDB.CheckedChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub

    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        With ClassCon.ORACommand
            .Connection = ClassCon.SqlORA
            ' The name must be built exactly as in Read_Personnel to match. With homonyms the last
            ' matricule read wins, and with no match Tag keeps the previous employee. The company comes
            ' from LblCodSoc, as in Read_Personnel: under Mono CmbCompany.Tag still holds the earlier one.
            .CommandText = "select mat_pers from personnel where COD_SOC='" & SqlText(LblCodSoc.Text) & "'" & _
                                " and NOM_PERS||' '||PRN_PERS ='" & Replace(CmbPersonnel.Text, "'", "''") & "'" & _
                                " and ACTIVE='O'"
        End With
        ClassCon.SQLReadORA = ClassCon.ORACommand.ExecuteReader
        While ClassCon.SQLReadORA.Read()
            CmbPersonnel.Tag = ClassCon.SQLReadORA(0).ToString
        End While
        ClassCon.SQLReadORA.Close()
    End Sub

    ''' <summary>
    ''' CmbCompany can be changed only in multi-company mode. CheckBox1 and CheckBox3 stay disabled
    ''' when their combo text is empty (Nothing equals "" in this comparison).
    ''' </summary>
    Private Sub FrmPointagesBrutPriteno_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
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

    Private Sub FrmPointagesBrutPriteno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        ' Under Mono a bound DropDownList stays blank after a Fill, so it is put on the binding's company.
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' Both lists use LblCodSoc.Text as the company. Selecting the first entry fires the
        ' SelectedIndexChanged handlers, which look up the codes into the Tags used by
        ' Get_Pointages.
        Read_Departement()
        Read_Personnel()
        If CmbDepartement.Items.Count <> 0 Then CmbDepartement.SelectedIndex = 0
        If CmbPersonnel.Items.Count <> 0 Then CmbPersonnel.SelectedIndex = 0
        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0
        ' Setting Checked fires CheckBox4_CheckedChanged only if the value differs, and that
        ' handler writes the same value back to the settings. The visibility block below covers
        ' the case where no event fires.
        CheckBox4.Checked = My.Settings.single_mode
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
        TblPointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' CheckState converts to Boolean, Unchecked giving False and Checked True. Saving at once
        ' means Get_Pointages and the next Load use the new mode.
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
    ''' A new company code reloads both lists and re-selects their first entries, so the Tags take
    ''' codes of that company. A list that comes back empty leaves its Tag at the previous company's
    ''' value.
    ''' </summary>
    Private Sub LblCodSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        Read_Personnel()
        Read_Departement()
        If CmbDepartement.Items.Count <> 0 Then CmbDepartement.SelectedIndex = 0
        If CmbPersonnel.Items.Count <> 0 Then CmbPersonnel.SelectedIndex = 0
    End Sub
End Class
