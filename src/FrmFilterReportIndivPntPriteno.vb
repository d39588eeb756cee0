' The form lets the user pick one active person of the current company (MainMenu.LblCompany.Tag)
' and a date range, then rebuilds the local TblPointBrut table before opening
' FrmReportIndivPntPriteno. Load fills CmbPersonnel and a list of matricules kept in the same
' order. Selecting an entry stores the matricule in CmbPersonnel.Tag, which every later Oracle
' query filters on. Get_Pointages builds one row per person and day in a hidden ListView, appends
' each time entry to its matching row, then inserts every row locally. ORAcommand, SQLReadORA and
' mycommand are shared, so each reader is closed before the next query runs.
Imports System.Data.OracleClient
Imports System.Data.OleDb
Public Class FrmFilterReportIndivPntPriteno
    ''' <summary>
    ''' Working table that is never displayed. Sub-item 0 is the matricule, 1 the name, 2 and 3 the
    ''' department and service labels, 4 the day, and 5 the collected times, which start empty.
    ''' </summary>
    Dim ListViewPointages As New ListView
    ''' <summary>
    ''' Holds matricules in the same index order as CmbPersonnel.Items, so a selected index maps
    ''' directly to its matricule.
    ''' </summary>
    Private MatriculesPersonnel As New List(Of String)

    Private Sub FrmFilterReportIndivPntPriteno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Read_Personnel()
        ' Selecting index 0 raises SelectedIndexChanged, which loads the matricule into
        ' CmbPersonnel.Tag. With no active staff, the list is empty and nothing is selected.
        If CmbPersonnel.Items.Count > 0 Then CmbPersonnel.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Column 0 is the last name and first name joined by a space, and column 1 is the matricule.
    ''' Adding both in the same loop keeps the two lists aligned by index.
    ''' </summary>
    Private Sub Read_Personnel()
        With ORAcommand
            .Connection = sqlORA
            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS, MAT_PERS from personnel where COD_SOC=:cod_soc" & _
                " and ACTIVE='O' order by NOM_PERS"
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", MainMenu.LblCompany.Tag & "")
        End With
        SQLReadORA = ORAcommand.ExecuteReader
        ORAcommand.Parameters.Clear()
        CmbPersonnel.Items.Clear()
        MatriculesPersonnel.Clear()
        While SQLReadORA.Read
            MatriculesPersonnel.Add(SQLReadORA.Item(1).ToString)
            CmbPersonnel.Items.Add(SQLReadORA.Item(0).ToString)
        End While
        SQLReadORA.Close()
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        ' Converting each value to its short date string and back drops the time of day, so the
        ' difference is a whole number of days. A range from the 1st to the 31st gives 30 and is
        ' accepted, while the 1st to the next month's 1st after a 31-day month gives 31 and is
        ' refused.
        Dim Date1, Date2 As Date
        Dim DateDiff As Integer
        Try
            Date1 = DTP1.Value.ToShortDateString
            Date2 = DTP2.Value.ToShortDateString
            DateDiff = Date2.Subtract(Date1).TotalDays
            If DateDiff > 30 Then
                MsgBox("Vérifier la date,période maximale 31 jours", MsgBoxStyle.Information, My.Application.Info.Title)
                DTP1.Focus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Try
            Get_Pointages()
            System.Threading.Thread.Sleep(1000)
            FrmReportIndivPntPriteno.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Get_Pointages()
        Dim DateDeb As Date = DTP1.Value, DateFin As Date = DTP2.Value
        With mycommand
            .Connection = sqlcon
            ' Removes every row of the company, not only this person's, so the table holds only
            ' the current run.
            .CommandText = "Delete from TblPointBrut where cod_soc=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", MainMenu.LblCompany.Tag & "")
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
        ListViewPointages.Items.Clear()
        ' When checked, rows come only from days that have entries. Otherwise the else branch
        ' makes one row for every calendar day in the range, even with no entries.
        If PgtsRDB.Checked = True Then
            With ORAcommand
                .Connection = sqlORA
                .CommandText = "select DISTINCT mat_pers,nom_pers,lib_dep,lib_srv,jour from V_POINTAGE where cod_soc=:cod_soc" & _
                    " and jour between :date_deb and :date_fin" & _
                    " and active='O'" & " and mat_pers=:mat_pers"
                .Parameters.Clear()
                .Parameters.AddWithValue("cod_soc", MainMenu.LblCompany.Tag & "")
                .Parameters.AddWithValue("date_deb", DateDeb.ToShortDateString)
                .Parameters.AddWithValue("date_fin", DateFin.ToShortDateString)
                .Parameters.AddWithValue("mat_pers", CmbPersonnel.Tag & "")
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            ORAcommand.Parameters.Clear()
            While SQLReadORA.Read
                With ListViewPointages
                    .Items.Add(SQLReadORA(0))
                    With .Items.Item(.Items.Count - 1).SubItems
                        .Add(SQLReadORA(1))
                        .Add(SQLReadORA(2))
                        .Add(SQLReadORA(3))
                        .Add(SQLReadORA(4))
                        .Add("")
                    End With
                End With
            End While
            SQLReadORA.Close()
        Else
            ' Truncating both ends to midnight makes the loop include the last day, whatever times
            ' the pickers hold. A range of three days runs the V_PERS query three times and adds
            ' one row per day.
            Dim Db As Date = DateDeb.ToShortDateString
            Dim Fn As Date = DateFin.ToShortDateString
            Dim dt As Date = Db
            Do While dt <= Fn
                With ORAcommand
                    .Connection = sqlORA
                    .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv from V_PERS " & "where cod_soc=:cod_soc" & _
                        " and active='O'" & " and mat_pers=:mat_pers"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("cod_soc", MainMenu.LblCompany.Tag & "")
                    .Parameters.AddWithValue("mat_pers", CmbPersonnel.Tag & "")
                End With
                SQLReadORA = ORAcommand.ExecuteReader
                ORAcommand.Parameters.Clear()
                While SQLReadORA.Read
                    With ListViewPointages
                        .Items.Add(SQLReadORA(0))
                        With .Items.Item(.Items.Count - 1).SubItems
                            .Add(SQLReadORA(1))
                            .Add(SQLReadORA(2))
                            .Add(SQLReadORA(3))
                            .Add(dt.Date)
                            .Add("")
                        End With
                    End With
                End While
                SQLReadORA.Close()
                dt = dt.AddDays(1)
            Loop
        End If
        ' Returns one row per time entry, not per day, so a day with several entries is read
        ' several times.
        With ORAcommand
            .Connection = sqlORA
            .CommandText = "select mat_pers,nom_pers,lib_dep,lib_srv,jour,heure from V_POINTAGE where " & " cod_soc=:cod_soc" & _
                " and jour between :date_deb and :date_fin and active='O'" & " and mat_pers=:mat_pers"
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", MainMenu.LblCompany.Tag & "")
            .Parameters.AddWithValue("date_deb", DateDeb.ToShortDateString)
            .Parameters.AddWithValue("date_fin", DateFin.ToShortDateString)
            .Parameters.AddWithValue("mat_pers", CmbPersonnel.Tag & "")
        End With
        SQLReadORA = ORAcommand.ExecuteReader
        ORAcommand.Parameters.Clear()
        While SQLReadORA.Read
            ' With no working rows there is nothing to attach a time to.
            If ListViewPointages.Items.Count = 0 Then Continue While
            ' Every row is scanned, and each row with the same matricule and day text receives the
            ' time. Two entries on a day give text that begins with a space and then lists both
            ' short times in read order.
            For Each Emp As ListViewItem In ListViewPointages.Items
                If Emp.SubItems(0).Text = SQLReadORA(0) AndAlso Emp.SubItems(4).Text = SQLReadORA(4) Then
                    Dim Hr As Date = SQLReadORA(5)
                    With Emp.SubItems(5)
                        .Text &= " " & Hr.ToShortTimeString()
                    End With
                Else
                    Continue For
                End If
            Next
        End While
        SQLReadORA.Close()
        ' OleDb binds "?" markers by position, so the AddWithValue calls must keep the column
        ' order of the insert. A row that fails to insert is skipped and the loop continues.
        For Each Emp As ListViewItem In ListViewPointages.Items
            Try
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut)values(?,?,?,?,?,?,?)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", MainMenu.LblCompany.Tag & "")
                    .Parameters.AddWithValue("@mat_pers", Emp.SubItems(0).Text)
                    .Parameters.AddWithValue("@nom_pers", Emp.SubItems(1).Text)
                    .Parameters.AddWithValue("@lib_dep", Emp.SubItems(2).Text)
                    .Parameters.AddWithValue("@lib_srv", Emp.SubItems(3).Text)
                    .Parameters.AddWithValue("@jour", Emp.SubItems(4).Text)
                    .Parameters.AddWithValue("@point_brut", Emp.SubItems(5).Text)
                    .ExecuteNonQuery()
                End With
            Catch ex As Exception

            End Try
        Next
        mycommand.Parameters.Clear()
    End Sub

    ''' <summary>
    ''' Both lookups write the same Tag that Get_Pointages reads. The index lookup also separates
    ''' people whose joined names are identical, which the name query cannot do.
    ''' </summary>
    Private Sub CmbPersonnel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPersonnel.SelectedIndexChanged
        With ORAcommand
            .Connection = sqlORA
            .CommandText = "select mat_pers from personnel where COD_SOC=:cod_soc" _
                & " and NOM_PERS||' '||PRN_PERS =:nom_pers"
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", MainMenu.LblCompany.Tag & "")
            .Parameters.AddWithValue("nom_pers", CmbPersonnel.Text)
        End With
        SQLReadORA = ORAcommand.ExecuteReader
        ORAcommand.Parameters.Clear()
        While SQLReadORA.Read
            ' The matricule loaded with the selected entry then takes precedence. If no row
            ' matches, Tag keeps its previous value.
            CmbPersonnel.Tag = SQLReadORA(0).ToString
        End While
        SQLReadORA.Close()
        ' SelectedIndex is -1 when the selection is cleared, so the bounds check leaves Tag
        ' unchanged then.
        If CmbPersonnel.SelectedIndex >= 0 AndAlso CmbPersonnel.SelectedIndex < MatriculesPersonnel.Count Then
            CmbPersonnel.Tag = MatriculesPersonnel(CmbPersonnel.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' DTP1.Tag and DTP2.Tag hold day-of-month numbers for a default range, and empty tags leave
    ''' the pickers as they are. Tags "1" and "31" give the first and last day of the previous
    ''' month, even if it has fewer days. Tags "26" and "25" run from the 26th of the previous month
    ''' to the 25th of this month. A non-numeric tag makes CInt throw, and the pickers keep their
    ''' values.
    ''' </summary>
    Private Sub FrmFilterReportIndivPntPriteno_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            If DTP1.Tag <> "" AndAlso DTP2.Tag <> "" Then
                Dim PrevMonth As Date = Today.Date.AddMonths(-1)
                Dim D2 As Date
                ' A day that does not exist in that month is taken as the month's last day.
                Dim D1 As Date = New Date(PrevMonth.Year, PrevMonth.Month, Math.Min(CInt(DTP1.Tag), Date.DaysInMonth(PrevMonth.Year, PrevMonth.Month)))
                If DTP1.Tag = "1" Then
                    D2 = New Date(PrevMonth.Year, PrevMonth.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(PrevMonth.Year, PrevMonth.Month)))
                Else
                    D2 = New Date(Today.Date.Year, Today.Date.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(Today.Date.Year, Today.Date.Month)))
                End If
                DTP1.Value = D1
                DTP2.Value = D2
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
