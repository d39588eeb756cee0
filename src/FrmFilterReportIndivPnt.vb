' Builds one employee's daily clock-in record for a chosen company and date range, writes it into
' TblPointBrut, then opens one of two report forms. Get_Pointages first deletes the company's rows
' in TblPointBrut. It then fills a hidden ListView with one row per employee-day, appends each
' punch time to the matching row, and inserts each row either as entry/exit times or as a raw time
' string. It uses the shared mycommand, sqlcon and SQLread objects and exposes the department and
' service label in the shared strDepSrv. The company combo, employee combo and matricule text box
' keep each other in sync through their change handlers.
Imports System.Data.OleDb

Public Class FrmFilterReportIndivPnt
    ''' <summary>
    ''' Never shown on screen; it serves as an in-memory table whose subitems are 0 matricule, 1
    ''' name, 2 department, 3 service, 4 day and 5 the punch times gathered for that day.
    ''' </summary>
    Dim ListViewPointages As New ListView
    ''' <summary>
    ''' Shared so other classes can read it; Get_Pointages clears it and then sets it from the first
    ''' row it reads.
    ''' </summary>
    Public Shared strDepSrv As String = ""
    
    Private Sub FrmFilterReportIndivPnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        CmbCompany.SelectedIndex = TblSocieteBindingSource.Position
        ' Shows only active staff of the selected company; the company code is concatenated into
        ' the filter text.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='" + "Oui" + "'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position
        ' Setting Checked raises CheckBox4_CheckedChanged, which writes the same value back to the
        ' settings.
        CheckBox4.Checked = My.Settings.single_mode
        Try
            If CmbPersonnel.Text <> "" Then
                ' Setting the text raises TxtMatPers_TextChanged, which selects the same employee
                ' again in the combo.
                TxtMatPers.Text = CmbPersonnel.SelectedValue
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try
            ' The round trip through a short date string drops the time of day, so the subtraction
            ' counts whole days.
            Dim DebDt As Date = CType(DTP1.Value.ToShortDateString, Date)
            Dim FinDt As Date = CType(DTP2.Value.ToShortDateString, Date)
            ' From 1 Jan to 31 Jan gives 30 and is allowed; 1 Jan to 1 Feb gives 31 and is
            ' refused, so at most 31 calendar days pass. If the check throws, the error is ignored
            ' and the report still runs.
            Dim NmbJrs As Integer = FinDt.Subtract(DebDt).TotalDays
            If NmbJrs > 30 Then
                MsgBox("Vérifier la date,période maximale 31 jours", MsgBoxStyle.Information, My.Application.Info.Title)
                DTP1.Focus()
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Try
            Call Get_Pointages()
            System.Threading.Thread.Sleep(1000)
            ' The checkbox chooses which report form opens.
            If CheckBox4.Checked = True Then
                FrmReportIndivPntSingle.ShowDialog()
            Else
                FrmReportIndivPnt.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Runs each time the form gains or loses focus; any failure is ignored.
            SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Get_Pointages()
        '********************
        Dim StartDate As Date = DTP1.Value
        Dim EndDate As Date = DTP2.Value
        ' Builds a year-and-day number: 5 March 2024 gives "2024" & "065", which is 2024065.
        ' Ranges across a new year still order correctly, e.g. 2023365 to 2024010.
        Dim DtJourDebut As Integer = StartDate.Year & StartDate.DayOfYear.ToString.PadLeft(3, "0"c)
        Dim DtJourFin As Integer = EndDate.Year & EndDate.DayOfYear.ToString.PadLeft(3, "0"c)
        '*******************
        'Efface les pointages bruts 
        With mycommand
            .Connection = sqlcon
            ' Removes every row for the company, not just this employee's, before the rows are
            ' rebuilt.
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", CmbCompany.SelectedValue & "")
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
        '********************

        strDepSrv = ""
        ListViewPointages.Items.Clear()
        ' With PgtsRDB checked, only days that have punches get a row; otherwise every calendar
        ' day in the range gets one.
        If PgtsRDB.Checked = True Then
            With mycommand
                .Connection = sqlcon
                ' OleDb binds "?" placeholders by position, so the AddWithValue calls must stay in
                ' the order cod_soc, then mat_pers. The day bounds are written into the text as
                ' numbers.
                .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=?" & " and cod_jour between " & DtJourDebut & " and " & DtJourFin & " and activ_prv='" + "Oui" + "'" & " and mat_pers=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", CmbCompany.SelectedValue & "")
                .Parameters.AddWithValue("mat_pers", CmbPersonnel.SelectedValue & "")
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                If strDepSrv = "" Then
                    ' Only the first row sets the label; later rows do not change it.
                    strDepSrv = SQLread(2) & " , " & SQLread(3)
                End If
                ListViewPointages.Items.Add(SQLread(0))
                With ListViewPointages.Items(ListViewPointages.Items.Count - 1).SubItems
                    .Add(SQLread(1))
                    .Add(SQLread(2))
                    .Add(SQLread(3))
                    .Add(SQLread(4))
                    ' Reserves subitem 5 for the times appended below; without it SubItems(5)
                    ' would fail.
                    .Add("")
                End With
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
        Else
            Dim DB As Date = CType(StartDate.ToShortDateString, Date)
            Dim DF As Date = CType(EndDate.ToShortDateString, Date)
            Dim dt As Date = DB
            ' Runs one V_PERS query per day, so 1 to 3 March gives three rows for the employee,
            ' each with that day's date in subitem 4.
            While dt <= DF
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS where cod_soc=? and activ_prv='" + "Oui" + "'" & " and mat_pers=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("cod_soc", CmbCompany.SelectedValue & "")
                    .Parameters.AddWithValue("mat_pers", CmbPersonnel.SelectedValue & "")
                End With
                SQLread = mycommand.ExecuteReader
                While SQLread.Read
                    If strDepSrv = "" Then
                        strDepSrv = SQLread(2) & " , " & SQLread(3)
                    End If
                    ListViewPointages.Items.Add(SQLread(0))
                    With ListViewPointages.Items(ListViewPointages.Items.Count - 1).SubItems
                        .Add(SQLread(1))
                        .Add(SQLread(2))
                        .Add(SQLread(3))
                        .Add(dt.Date)
                        .Add("")
                    End With
                End While
                SQLread.Close()
                mycommand.Parameters.Clear()
                dt = dt.AddDays(1)
            End While
        End If

        With mycommand
            .Connection = sqlcon
            ' Ordered by time so each day's times are appended in chronological order.
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where  cod_soc=?" & " and cod_jour between " & DtJourDebut & " and " & DtJourFin & " and activ_prv='" + "Oui" + "'" & " and mat_pers=?" & " order by heure asc"
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", CmbCompany.SelectedValue & "")
            .Parameters.AddWithValue("mat_pers", CmbPersonnel.SelectedValue & "")
        End With

        '---
        SQLread = mycommand.ExecuteReader
        Try
        While SQLread.Read
            If ListViewPointages.Items.Count <> 0 Then
                For Each lstv As ListViewItem In ListViewPointages.Items

                    ' A punch is attached only when both matricule and day text match. Each time
                    ' is added with a leading space, giving text such as " 08:02 12:30 17:45".
                    If lstv.SubItems(0).Text = SQLread(0) AndAlso lstv.SubItems(4).Text = SQLread(4) Then
                        Dim DtHeure As Date = SQLread(5)
                        lstv.SubItems(5).Text += " " + DtHeure.ToShortTimeString
                    End If
                Next
            End If
        End While
        Finally
            SQLread.Close()
        End Try
        mycommand.Parameters.Clear()

        '*********************
        Dim StrEntree As String
        Dim StrSortie As String
        Dim StrPntBrut As String
        Dim NbErr As Integer = 0

        For Each lstv As ListViewItem In ListViewPointages.Items
            ' A failed row is counted in NbErr and the loop moves on to the next row.
            Try
                ' Reads the saved setting, which CheckBox4_CheckedChanged keeps equal to the
                ' checkbox.
                If My.Settings.single_mode = True Then
                    ' Twelve or more characters means at least two times. From " 08:02 12:30
                    ' 17:45", Substring(1, 5) gives 08:02 as entry and the last five characters
                    ' give 17:45 as exit.
                    If lstv.SubItems(5).Text.Length >= 12 Then
                        StrEntree = lstv.SubItems(5).Text.Substring(1, 5)
                        StrSortie = lstv.SubItems(5).Text.Substring(lstv.SubItems(5).Text.Length - 5)
                        '----
                    ElseIf lstv.SubItems(5).Text <> "" Then
                        ' A lone time is compared as text after its spaces are removed: " 09:15"
                        ' becomes the entry and " 13:40" becomes the exit.
                        If Replace(lstv.SubItems(5).Text, " ", "") <= "12:00" Then
                            StrEntree = lstv.SubItems(5).Text
                            StrSortie = ""
                        Else
                            StrEntree = ""
                            StrSortie = lstv.SubItems(5).Text
                        End If

                    Else
                        StrEntree = ""
                        StrSortie = ""
                    End If
                Else
                    If lstv.SubItems(5).Text <> "" Then
                        '---point brut
                        StrPntBrut = lstv.SubItems(5).Text.Substring(1, lstv.SubItems(5).Text.Length - 1)
                    Else
                        StrPntBrut = lstv.SubItems(5).Text
                    End If
                End If
                '*********************************

                '************
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    If My.Settings.single_mode = True Then
                        ' The columns depend on the mode: single mode stores the entry and exit
                        ' pair, otherwise the raw string.
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,ent1,srt1)values(?,?,?,?,?,?,?,?)"
                    Else
                        .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut)values(?,?,?,?,?,?,?)"
                    End If
                    .Parameters.AddWithValue("cod_soc", CmbCompany.SelectedValue & "")
                    .Parameters.AddWithValue("mat_pers", lstv.SubItems(0).Text)
                    .Parameters.AddWithValue("nom_pers", lstv.SubItems(1).Text)
                    .Parameters.AddWithValue("lib_dep", lstv.SubItems(2).Text)
                    .Parameters.AddWithValue("lib_srv", lstv.SubItems(3).Text)
                    .Parameters.AddWithValue("jour", lstv.SubItems(4).Text)
                    If My.Settings.single_mode = True Then
                        .Parameters.AddWithValue("ent1", Replace(StrEntree, " ", "") & "")
                        .Parameters.AddWithValue("srt1", Replace(StrSortie, " ", "") & "")
                    Else
                        .Parameters.AddWithValue("point_brut", StrPntBrut & "")
                    End If
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception
                NbErr += 1
            End Try
        Next
        mycommand.Parameters.Clear()
        ' The rows that did insert stay in TblPointBrut; the user is only told how many days
        ' failed.
        If NbErr > 0 Then
            MsgBox("Certains jours n'ont pas pu être enregistrés (" & NbErr & "), le rapport est incomplet.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        '*****************************************
    End Sub
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' Converts the CheckState to the Boolean setting and saves it at once, so the choice
        ' persists between sessions.
        My.Settings.single_mode = CheckBox4.CheckState
        My.Settings.Save()
    End Sub

    Private Sub FrmFilterReportIndivPnt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Datetimepicker
        Try
            ' The tags hold the company's start and end day of the month. A start day of 1 takes
            ' the whole previous month. Otherwise the period runs from the previous month into the
            ' current one, e.g. 26 and 25 on 10 March give 26 Feb to 25 March. A day past the
            ' month's end is taken as its last day.
            If DTP1.Tag <> "" AndAlso DTP2.Tag <> "" Then
                Dim MoisPrec As Date = Today.Date.AddMonths(-1)
                ' Clamping example: with tags 1 and 31 on 10 March 2024, February has 29 days, so
                ' the range is 1 to 29 Feb. A non-numeric tag throws and the error is ignored,
                ' leaving the pickers unchanged.
                Dim Deb As Date = New Date(MoisPrec.Year, MoisPrec.Month, Math.Min(CInt(DTP1.Tag), Date.DaysInMonth(MoisPrec.Year, MoisPrec.Month)))
                If DTP1.Tag = "1" Then
                    Dim Fin As Date = New Date(MoisPrec.Year, MoisPrec.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(MoisPrec.Year, MoisPrec.Month)))
                    DTP1.Value = Deb
                    DTP2.Value = Fin
                Else
                    Dim Fin As Date = New Date(Today.Date.Year, Today.Date.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(Today.Date.Year, Today.Date.Month)))
                    DTP1.Value = Deb
                    DTP2.Value = Fin
                End If
            End If
        Catch ex As Exception

        End Try

        ' The company can be changed only when multi-company mode is on.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
    End Sub

    Private Sub TxtMatPers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMatPers.TextChanged
        Try
            ' An empty value or "0" leaves the combo as it is; otherwise the typed matricule
            ' selects the employee.
            If TxtMatPers.Text <> "" AndAlso TxtMatPers.Text <> "0" Then
                CmbPersonnel.SelectedValue = TxtMatPers.Text
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmFilterReportIndivPnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F7 Then
            ' Passes Nothing because the handler does not use its arguments; F7 runs the same
            ' checks as the button.
            BtnValider_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged
        ' Applies the same filter as the load, so the employee list follows the selected company.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'" & " and activ_prv='" + "Oui" + "'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        CmbPersonnel.SelectedIndex = TblPersonnelBindingSource.Position
    End Sub

    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        Try
            If CmbPersonnel.Text <> "" Then
                ' Changing the text raises TxtMatPers_TextChanged, which sets the combo to the
                ' value it already holds.
                TxtMatPers.Text = CType(CmbPersonnel.SelectedValue, String)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
