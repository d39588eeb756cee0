' Builds a raw punch report for a date range and shows it in a grid. Get_Pointages clears this
' company's rows in TblPointBrut, fills a hidden ListView with one row per person and day, appends
' each punch time to its row, then writes every row back to TblPointBrut. BtnSearch_Click locks
' the filter controls, runs Get_Pointages, then refills V_PointBrut into the grid, sorted and
' filtered on the company. Each control that changes the selection sets the grid filter to
' mat_pers='-1' and disables printing until the next search. The single_mode setting, toggled by
' CheckBox4, decides whether punches are stored as an ent1/srt1 pair or as one point_brut list,
' and which report is printed.
Imports System.Data.OleDb
Imports Microsoft.WindowsAPICodePack.Dialogs
Public Class FrmPointagesBrut
    ''' <summary>
    ''' Working buffer that is never shown. Item text is mat_pers, then sub-items 1 to 4 are
    ''' nom_pers, lib_dep, lib_srv and jour, and sub-item 5 gathers the punch times.
    ''' </summary>
    Dim ListViewPointages As New ListView
    ''' <summary>
    ''' Joining with "" turns Nothing into an empty string. Doubling each single quote lets the
    ''' value sit inside a quoted SQL literal, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlStr(ByVal value As Object) As String
        Return CStr("" & value).Replace("'", "''")
    End Function
    Private Sub Get_Pointages()
        Dim D1 As Date = DTP1.Value
        Dim D2 As Date = DTP2.Value
        ' Both parts are strings, so + joins them and the result is converted to an Integer. For 5
        ' February 2024 this gives "2024" & "036" = 2024036. Numeric order then follows calendar
        ' order across years, which is what the cod_jour BETWEEN test relies on.
        Dim val1 As Integer = CStr(D1.Year) + D1.DayOfYear.ToString().PadLeft(3, "0")
        Dim val2 As Integer = CStr(D2.Year) + D2.DayOfYear.ToString().PadLeft(3, "0")
        With mycommand
            .Connection = sqlcon
            ' Deleting first keeps repeated searches from piling up duplicate rows. Only the
            ' selected company's rows are removed.
            .CommandText = "Delete from TblPointBrut where cod_soc='" & SqlStr(CmbCompany.Tag) & "'"
            .ExecuteNonQuery()
        End With
        ListViewPointages.Items.Clear()
        ' PgtsRDB lists only the person-days that have punches in V_POINTAGE. The other choice
        ' lists every calendar day for every matching person in V_PERS, so days without punches
        ' also get a row.
        If PgtsRDB.Checked = True Then
            With mycommand
                .Connection = sqlcon
                ' CheckBox3 means all staff, and unchecked it narrows to CmbPersonnel.Tag. Inside
                ' it, CheckBox1 means all departments and ignores CheckBox2. CheckBox2 alone means
                ' the whole department, and with both unchecked the BtnService.Tag service is also
                ' required.
                If CheckBox3.Checked = True Then
                    If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui' and cod_dep='" & SqlStr(CmbDepartement.Tag) & "'"
                    ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'"
                    ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui' and cod_dep='" & SqlStr(CmbDepartement.Tag) & "' and cod_srv='" & SqlStr(BtnService.Tag) & "'"
                    ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                        .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'"
                    End If
                Else
                    .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui' and mat_pers='" & SqlStr(CmbPersonnel.Tag) & "'"
                End If
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                With ListViewPointages
                    .Items.Add(SQLread(0))
                    ' Five sub-items are added after the item text. The last one starts empty and
                    ' receives the times later, so sub-item 5 always exists for the append and
                    ' parse steps.
                    With .Items(.Items.Count - 1).SubItems                      '--------LISTVIEW FILLING
                        .Add(SQLread(1))
                        .Add(SQLread(2))
                        .Add(SQLread(3))
                        .Add(SQLread(4))
                        .Add("")
                    End With
                End With
            End While
            SQLread.Close()
        Else

            ' Converting through ToShortDateString drops the time of day, so the loop steps by
            ' whole days. The range is inclusive: picking the 3rd to the 5th runs three passes.
            Dim DT1 As Date = D1.ToShortDateString
            Dim DT2 As Date = D2.ToShortDateString
            Dim currentDate As Date = DT1
            ' One V_PERS query runs per day, and each returned person gets a row whose jour is
            ' currentDate.Date.
            While currentDate <= DT2
                With mycommand
                    .Connection = sqlcon
                    If CheckBox3.Checked = True Then

                        If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and activ_prv='Oui'" & " and cod_dep='" & SqlStr(CmbDepartement.Tag) & "'"
                        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and activ_prv='Oui'"
                        ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and activ_prv='Oui'" & " and cod_dep='" & SqlStr(CmbDepartement.Tag) & "'" & " and cod_srv='" & SqlStr(BtnService.Tag) & "'"
                        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and activ_prv='Oui'"
                        End If
                    Else
                        .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc='" & SqlStr(CmbCompany.Tag) & "' and activ_prv='Oui'" & " and mat_pers='" & SqlStr(CmbPersonnel.Tag) & "'"
                    End If
                End With
                SQLread = mycommand.ExecuteReader
                While SQLread.Read
                    With ListViewPointages
                        .Items.Add(SQLread(0))
                        With .Items(.Items.Count - 1).SubItems                      '--------LISTVIEW FILLING
                            .Add(SQLread(1))
                            .Add(SQLread(2))
                            .Add(SQLread(3))
                            .Add(currentDate.Date)
                            .Add("")
                        End With
                    End With
                End While
                SQLread.Close()
                currentDate = currentDate.AddDays(1)
            End While
        End If

        ' This query is the same as the listing queries but returns each punch with heure, ordered
        ' by heure so times are appended to a row in that order.
        With mycommand
            .Connection = sqlcon
            If CheckBox3.Checked = True Then
                If CheckBox1.Checked = False And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlStr(CmbCompany.Tag) & "'" & " and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'" & " and cod_dep='" & SqlStr(CmbDepartement.Tag) & "'" & " order by heure asc"
                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlStr(CmbCompany.Tag) & "'" & " and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'" & " order by heure asc"
                ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlStr(CmbCompany.Tag) & "'" & " and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'" & " and cod_dep='" & SqlStr(CmbDepartement.Tag) & "'" & " and cod_srv='" & SqlStr(BtnService.Tag) & "'" & " order by heure asc"
                ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlStr(CmbCompany.Tag) & "'" & " and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'" & " order by heure asc"
                End If
            Else
                .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc='" & SqlStr(CmbCompany.Tag) & "'" & " and cod_jour between " & val1 & " and " & val2 & " and activ_prv='Oui'" & " and mat_pers='" & SqlStr(CmbPersonnel.Tag) & "'" & " order by heure asc"
            End If
        End With

        SQLread = mycommand.ExecuteReader
        While SQLread.Read
            ' With nothing listed, the loop still reads every row to the end but does no matching.
            If ListViewPointages.Items.Count = 0 Then
                Continue While
            End If
            For Each LVI As ListViewItem In ListViewPointages.Items
                ' A row matches when both the matricule text and the day text equal the reader's
                ' values. Each match appends a space and a short time, building text such as "
                ' 08:02 12:30 17:45" that starts with a space.
                If LVI.SubItems(0).Text = SQLread(0) AndAlso LVI.SubItems(4).Text = SQLread(4) Then
                    Dim DATE2 As Date = SQLread(5)
                    LVI.SubItems(5).Text &= " " & DATE2.ToShortTimeString
                Else
                    Continue For
                End If
            Next
        End While
        SQLread.Close()
        ' HDeb and HFin feed the single-mode insert, and H feeds the other insert.
        Dim HDeb As String, HFin As String, H As String
        For Each LVI As ListViewItem In ListViewPointages.Items
            ' Any failure on one row, whether a substring, a conversion or the insert, is caught
            ' and only that row is skipped.
            Try
                If My.Settings.single_mode = True Then
                    ' Each appended time takes six characters, so a length of 12 or more means at
                    ' least two times. Substring(1, 5) skips the leading space to take the first
                    ' time, and the last five characters give the last time. For " 08:02 12:30
                    ' 17:45", HDeb is "08:02" and HFin is "17:45".
                    If LVI.SubItems(5).Text.Length >= 12 Then
                        HDeb = LVI.SubItems(5).Text.Substring(1, 5)
                        HFin = LVI.SubItems(5).Text.Substring(LVI.SubItems(5).Text.Length - 5)
                    ElseIf LVI.SubItems(5).Text <> "" Then
                        ' A single time is compared as text once its spaces are removed. " 09:15"
                        ' gives "09:15" <= "12:00", so it becomes the entry and the exit stays
                        ' empty.
                        If Replace(LVI.SubItems(5).Text, " ", "") <= "12:00" Then
                            HDeb = LVI.SubItems(5).Text
                            HFin = ""
                        Else
                            HDeb = ""
                            HFin = LVI.SubItems(5).Text
                        End If
                    Else
                        HDeb = ""
                        HFin = ""
                    End If
                Else
                    If LVI.SubItems(5).Text <> "" Then
                        ' Only the leading space is removed, so the whole list is kept, for
                        ' example "08:02 12:30".
                        H = LVI.SubItems(5).Text.Substring(1, LVI.SubItems(5).Text.Length - 1)
                    Else
                        H = LVI.SubItems(5).Text
                    End If
                End If

                With mycommand
                    .Connection = sqlcon
                    If My.Settings.single_mode = True Then
                        ' Removing the spaces from HDeb and HFin clears the leading space that the
                        ' single-time branch leaves on its value.
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1)values('" & SqlStr(CmbCompany.Tag) & "','" & LVI.SubItems(0).Text.Replace("'", "''") & "','" & LVI.SubItems(1).Text.Replace("'", "''") & "','" & LVI.SubItems(2).Text.Replace("'", "''") & "','" & LVI.SubItems(3).Text.Replace("'", "''") & "','" & LVI.SubItems(4).Text & "','" & Replace(HDeb, " ", "") & "','" & Replace(HFin, " ", "") & "')"
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut)values('" & SqlStr(CmbCompany.Tag) & "','" & LVI.SubItems(0).Text.Replace("'", "''") & "','" & LVI.SubItems(1).Text.Replace("'", "''") & "','" & LVI.SubItems(2).Text.Replace("'", "''") & "','" & LVI.SubItems(3).Text.Replace("'", "''") & "','" & LVI.SubItems(4).Text & "','" & H & "')"
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                Continue For
            End Try
        Next
    End Sub
    Private Sub BtnSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnSearch.Click
        ' Only the date parts are compared, so the same day with different times still passes.
        If CDate(DTP1.Value.ToShortDateString) > CDate(DTP2.Value.ToShortDateString) Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Me.Cursor = Cursors.WaitCursor
            DTP1.Enabled = False
            DTP2.Enabled = False
            CmbSort.Enabled = False
            CmbSortType.Enabled = False
            ' The department and personnel combos are locked here and unlocked after the search
            ' only when their checkbox has not already disabled them. This keeps the
            ' checkbox-driven state intact.
            If Not CheckBox1.Checked Then
                CmbDepartement.Enabled = False
            End If
            If Not CheckBox3.Checked Then
                CmbPersonnel.Enabled = False
            End If
            Pnl1.Enabled = False
            Call Get_Pointages()
            System.Threading.Thread.Sleep(1000)
            Dim VarSort As String
            ' Every sort choice except the last adds jour as a second key, so rows for one person
            ' or group stay in day order.
            If CmbSort.SelectedIndex = 0 Then
                VarSort = "mat_pers,jour"
            ElseIf CmbSort.SelectedIndex = 1 Then
                VarSort = "nom_pers,jour"
            ElseIf CmbSort.SelectedIndex = 2 Then
                VarSort = "lib_dep,jour"
            ElseIf CmbSort.SelectedIndex = 3 Then
                VarSort = "lib_srv,jour"
            Else
                VarSort = "jour"
            End If
            Dim SortT As String
            If CmbSortType.SelectedIndex = 0 Then
                SortT = "ASC"
            Else
                SortT = "DESC"
            End If
            ' The direction is applied to each key. "mat_pers,jour" with ASC becomes "mat_pers
            ' ASC,jour ASC".
            V_PointBrutBindingSource.Sort = VarSort.Replace(",", " " & SortT & ",") & " " & SortT
            ' Setting the company filter replaces the mat_pers='-1' filter left by the controls,
            ' which makes the new rows visible again.
            V_PointBrutBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"
            Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
            ' Printing is allowed only when the refreshed grid has rows.
            If V_PointBrutDataGridView.RowCount <= 0 Then
                CmdPrint.Enabled = False
            Else
                CmdPrint.Enabled = True
            End If
            DTP1.Enabled = True
            DTP2.Enabled = True
            CmbSort.Enabled = True
            CmbSortType.Enabled = True
            If Not CheckBox1.Checked Then
                CmbDepartement.Enabled = True
            End If
            If Not CheckBox3.Checked Then
                CmbPersonnel.Enabled = True
            End If
            Pnl1.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub FrmPointagesBrut_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        ' Each combo is set to its binding source's current position after the Fill.
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' The personnel list is limited to active staff of the selected company, and the
        ' department list to that company.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position
        TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        ' Under Mono a bound DropDownList shows no row after a Fill: it is put on the binding's department.
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0
        ' The saved mode decides which time columns are visible: pnt for the raw list, or ent1 and
        ' srt1 for the entry and exit pair.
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
    Private Sub CmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles CmdPrint.Click
        ' The report printed matches the mode that the data was stored in.
        If CheckBox4.Checked = True Then
            FrmReportPointagesBrutSingle.ShowDialog()
        Else
            FrmReportPointagesBrut.ShowDialog()
        End If
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' This handler and the sort-direction handler below sort on one column only, without the jour
    ''' second key that BtnSearch_Click adds.
    ''' </summary>
    Private Sub CmbSort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSort.SelectedIndexChanged
        Dim VarSort As String
        Dim SortT As String
        If CmbSort.SelectedIndex = 0 Then
            VarSort = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then
            VarSort = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then
            VarSort = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then
            VarSort = "lib_srv"
        Else
            VarSort = "jour"
        End If
        If CmbSortType.SelectedIndex = 0 Then
            SortT = "ASC"
        Else
            SortT = "DESC"
        End If
        V_PointBrutBindingSource.Sort = VarSort & " " & SortT
    End Sub
    Private Sub CmbSortType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSortType.SelectedIndexChanged
        Dim VarSort As String
        Dim SortT As String
        If CmbSort.SelectedIndex = 0 Then
            VarSort = "mat_pers"
        ElseIf CmbSort.SelectedIndex = 1 Then
            VarSort = "nom_pers"
        ElseIf CmbSort.SelectedIndex = 2 Then
            VarSort = "lib_dep"
        ElseIf CmbSort.SelectedIndex = 3 Then
            VarSort = "lib_srv"
        Else
            VarSort = "jour"
        End If
        If CmbSortType.SelectedIndex = 0 Then
            SortT = "ASC"
        Else
            SortT = "DESC"
        End If
        V_PointBrutBindingSource.Sort = VarSort & " " & SortT
    End Sub
    ''' <summary>
    ''' SaveMemory runs each time the form gains or loses focus, and any exception it raises is
    ''' ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(sender As Object, e As EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Choosing all departments disables the department, CheckBox2 and the service button.
    ''' Unchecking re-enables the service button only when CheckBox2 is not asking for all services.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            BtnService.Enabled = False
        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True
            If CheckBox2.Checked = False Then
                BtnService.Enabled = True
            End If
        End If
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox2.Checked = True Then
            BtnService.Enabled = False
        Else
            BtnService.Enabled = True
        End If
    End Sub
    Private Sub BtnService_Click(sender As Object, e As EventArgs) Handles BtnService.Click
        FrmAddService.ShowDialog()
    End Sub
    ''' <summary>
    ''' A new department clears the service chosen through BtnService, whose Tag feeds the cod_srv
    ''' filter in Get_Pointages.
    ''' </summary>
    Private Sub CmbDepartement_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDepartement.SelectedIndexChanged
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        If CheckBox3.Checked = True Then
            CmbPersonnel.Enabled = False
        Else
            CmbPersonnel.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Ctrl+P prints and F5 searches, each only while its button is enabled. The handlers are
    ''' called directly with Nothing arguments.
    ''' </summary>
    Private Sub FrmPointagesBrut_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case True
            Case (e.Control And e.KeyCode = Keys.P)
                If CmdPrint.Enabled Then
                    CmdPrint_Click(Nothing, Nothing)
                End If
            Case (e.KeyCode = Keys.F5)
                If BtnSearch.Enabled Then
                    BtnSearch_Click(Nothing, Nothing)
                End If
        End Select
    End Sub
    Private Sub DTP1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DTP1.ValueChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub DTP2_ValueChanged(sender As Object, e As EventArgs) Handles DTP2.ValueChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub PgtsRDB_CheckedChanged(sender As Object, e As EventArgs) Handles PgtsRDB.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub TotalityRDB_CheckedChanged(sender As Object, e As EventArgs) Handles TotalityRDB.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub CmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCompany.SelectedIndexChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub CmbPersonnel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
    End Sub
    Private Sub FrmPointagesBrut_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The company combo can be changed only in multi-company mode.
        If Not My.Settings.multi_cmp_mode Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
        ' The "all" checkboxes for department and staff are enabled only when the matching combo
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
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        V_PointBrutBindingSource.Filter = "mat_pers='-1'"
        CmdPrint.Enabled = False
        ' CheckState converts to Boolean, with Unchecked giving False and Checked giving True.
        ' Saving right away means the next Get_Pointages call reads the new mode.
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
    ''' When the company code label changes, the personnel and department lists are filtered and
    ''' refilled for that code, the same way Load does for the first company.
    ''' </summary>
    Private Sub LblCodSoc_TextChanged(sender As Object, e As EventArgs) Handles LblCodSoc.TextChanged
        TblPersonnelBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position
        TblDepartementsBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
    End Sub
    ''' <summary>
    ''' On every formatting event, all rows are recoloured by the code in column 8. PR is white and
    ''' DB is light blue, RH and JF have their own tints, and any other code gets the last colour.
    ''' Errors such as a missing value are ignored.
    ''' </summary>
    Private Sub V_PointBrutDataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles V_PointBrutDataGridView.CellFormatting
        Try
            For IR = 0 To V_PointBrutDataGridView.Rows.Count - 1
                If V_PointBrutDataGridView.Rows(IR).Cells(8).Value.ToString() = "PR" Then
                    V_PointBrutDataGridView.Rows(IR).Cells(8).Style.BackColor = Color.White
                ElseIf V_PointBrutDataGridView.Rows(IR).Cells(8).Value.ToString() = "RH" Then
                    V_PointBrutDataGridView.Rows(IR).Cells(8).Style.BackColor = ColorTranslator.FromHtml("#ffffc0")
                ElseIf V_PointBrutDataGridView.Rows(IR).Cells(8).Value.ToString() = "JF" Then
                    V_PointBrutDataGridView.Rows(IR).Cells(8).Style.BackColor = ColorTranslator.FromHtml("#c0ffc0")
                ElseIf V_PointBrutDataGridView.Rows(IR).Cells(8).Value.ToString() = "DB" Then
                    V_PointBrutDataGridView.Rows(IR).Cells(8).Style.BackColor = Color.LightBlue
                Else
                    V_PointBrutDataGridView.Rows(IR).Cells(8).Style.BackColor = ColorTranslator.FromHtml("#FFC0C0")
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
