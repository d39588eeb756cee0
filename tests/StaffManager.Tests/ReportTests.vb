Imports System.Reflection
Imports Microsoft.Reporting.WinForms
Imports StaffManager.My

''' <summary>Reports and the list printouts through the real query, filter and report forms.</summary>
<TestFixture>
Public Class ReportTests
    Inherits TestBase

    ' Two people of company S1 on shift M (08:00-12:00 / 13:00-17:00, 10 minutes' tolerance), Monday
    ' 5 and Tuesday 6 February 2024: ALI works both days and comes 25 minutes late on the 6th; BEN
    ' works the 5th (leaves 17:30) and is absent the 6th with the reason AB.
    Private Sub ArrangeAttendance()
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "S1", "Societe Un")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D1", "Production")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V1", "Atelier", "D1")
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01,ENT02,SRT02,TOL_RETARD,TOL_PAUSE,TOL_SORTIE,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                "M", "Matin", "08:00", "12:00", "13:00", "17:00", "10", "0", "10", "06:00", "10:00", "11:00", "12:30", "12:31", "14:00", "15:00", "20:00", "True", "False")
        Execute("Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE) values(?,?,?)", "PR", "Présent", "Non")
        Execute("Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE) values(?,?,?)", "AB", "Absence", "Oui")
        Dim pers = "Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)"
        Execute(pers, "S1", "001", "1", "ALI", "Homme", "D1", "V1", "M", "Oui", "Dimanche")
        Execute(pers, "S1", "002", "2", "BEN", "Homme", "D1", "V1", "M", "Oui", "Dimanche")
        Dim punch = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)"
        For Each p In {({"1", "05/02/2024", "08:00"}), ({"1", "05/02/2024", "12:00"}), ({"1", "05/02/2024", "13:00"}), ({"1", "05/02/2024", "17:00"}),
                       ({"1", "06/02/2024", "08:25"}), ({"1", "06/02/2024", "12:00"}), ({"1", "06/02/2024", "13:00"}), ({"1", "06/02/2024", "17:00"}),
                       ({"2", "05/02/2024", "08:00"}), ({"2", "05/02/2024", "12:00"}), ({"2", "05/02/2024", "13:00"}), ({"2", "05/02/2024", "17:30"})}
            Dim d = Date.ParseExact(p(1), "dd/MM/yyyy", Nothing)
            Execute(punch, "S1", p(0), p(1), p(2), "1", CInt(d.Year & d.DayOfYear.ToString().PadLeft(3, "0"c)), "A")
        Next
        Dim cal = "Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)"
        Execute(cal, "S1", "001", "05/02/2024", "PR", "M", 2024036)
        Execute(cal, "S1", "001", "06/02/2024", "PR", "M", 2024037)
        Execute(cal, "S1", "002", "05/02/2024", "PR", "M", 2024036)
        Execute(cal, "S1", "002", "06/02/2024", "AB", "M", 2024037)
    End Sub

    ' CHA, of a second department (Achats), on shift M too: a half day on the 5th (08:00-12:00),
    ' absent the 6th.
    Private Sub ArrangeHalfDayThenAbsence()
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D2", "Achats")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V2", "Bureau", "D2")
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)", "S1", "003", "3", "CHA", "Femme", "D2", "V2", "M", "Oui", "Dimanche")
        For Each t In {"08:00", "12:00"}
            Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "3", "05/02/2024", t, "1", 2024036, "A")
        Next
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "003", "05/02/2024", "PR", "M", 2024036)
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "003", "06/02/2024", "AB", "M", 2024037)
    End Sub

    ''' <summary>The rows a report viewer was given, data source by data source.</summary>
    Private Shared Function ReportRows(viewer As ReportViewer, source As String) As List(Of DataRowView)
        Dim ds = viewer.LocalReport.DataSources.First(Function(x) x.Name.EndsWith(source))
        Return CType(ds.Value, BindingSource).Cast(Of DataRowView).ToList()
    End Function

    Private Shared Function Parameter(viewer As ReportViewer, name As String) As String
        Dim list = CType(GetType(LocalReport).GetProperty("Parameters", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(viewer.LocalReport), List(Of ReportParameter))
        Return list.First(Function(p) p.Name = name).Values(0)
    End Function

    <Test>
    Public Sub RawClockInReportListsEachPersonsDayAndPrintsIt()
        ArrangeAttendance()
        MySettings.Default.single_mode = False
        Dim f = Forms.FrmPointagesBrut
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.TotalityRDB.Checked = True
        StartTests.Click(f.BtnSearch)
        Dim rows = f.V_PointBrutBindingSource.Cast(Of DataRowView).ToList()
        Assert.That(rows.Select(Function(r) r("mat_pers") & " " & CDate(r("jour")).ToString("dd/MM") & " " & r("point_brut") & " " & r("COD_MOTIF")),
                    [Is].EqualTo({"001 05/02 08:00 12:00 13:00 17:00 PR", "001 06/02 08:25 12:00 13:00 17:00 PR", "002 05/02 08:00 12:00 13:00 17:30 PR", "002 06/02  AB"}))
        Assert.That(f.CmdPrint.Enabled, [Is].True)
        Dim printed As List(Of DataRowView) = Nothing
        WhenShown(Of FrmReportPointagesBrut)(Sub(r)
                                                  printed = ReportRows(r.ReportViewer1, "V_PointBrut")
                                                  r.Close()
                                              End Sub)
        StartTests.Click(f.CmdPrint)
        Assert.That(printed.Count, [Is].EqualTo(4))
        f.DTP1.Value = New Date(2024, 2, 7)
        StartTests.Click(f.BtnSearch)
        Assert.That(Messages, Does.Contain("Vérifier la date"))
    End Sub

    Private Shared Function Show(rows As IEnumerable(Of DataRowView), ParamArray columns() As String) As List(Of String)
        Return rows.Select(Function(r) String.Join("|", columns.Select(Function(c) If(TypeOf r(c) Is Date, CDate(r(c)).ToString("dd/MM"), CStr("" & r(c).ToString()))))).ToList()
    End Function

    <Test>
    Public Sub DetailedShiftReportSplitsEachDayIntoInsAndOutsAndFixesAReason()
        ArrangeAttendance()
        ArrangeHalfDayThenAbsence()
        ' A second company, S2, with two departments of its own, DAN, who works the 5th, and ERIC.
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", "S2", "Societe Deux")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S2", "E1", "Montage")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S2", "E2", "Qualité")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S2", "W1", "Ligne", "E1")
        For Each p In {({"201", "21", "DAN"}), ({"202", "22", "ERIC"})}
            Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)", "S2", p(0), p(1), p(2), "Homme", "E1", "W1", "M", "Oui", "Dimanche")
        Next
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S2", "201", "05/02/2024", "PR", "M", 2024036)
        For Each t In {"08:00", "17:00"}
            Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S2", "21", "05/02/2024", t, "1", 2024036, "A")
        Next
        MySettings.Default.multi_cmp_mode = True
        Dim f = Forms.FrmPointagesBrutShift
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        ' The first company, its department and person are shown as opened; the department is
        ' searched alone once its "Totalité" is unticked, then the person the same way.
        Assert.That(f.CmbCompany.Text, [Is].EqualTo("Societe Un"))
        Assert.That(f.CmbDepartement.Text, [Is].EqualTo("Production"))
        Assert.That(f.CheckBox1.Enabled, "the departments' Totalité can be unticked")
        f.CheckBox1.Checked = False
        StartTests.Click(f.BtnSearch)
        Assert.That(WaitFor(Function() f.ProgressBar1.Style = ProgressBarStyle.Blocks), "search ends")
        Assert.That(Show(f.V_PointBrutBindingSource.Cast(Of DataRowView), "mat_pers", "lib_dep").Distinct(), [Is].EqualTo({"001|Production", "002|Production"}))
        f.CheckBox1.Checked = True
        f.CheckBox3.Checked = False
        StartTests.Click(f.BtnSearch)
        Assert.That(WaitFor(Function() f.ProgressBar1.Style = ProgressBarStyle.Blocks), "search ends")
        Assert.That(Show(f.V_PointBrutBindingSource.Cast(Of DataRowView), "mat_pers", "jour"), [Is].EqualTo({"001|05/02", "001|06/02"}))
        f.CheckBox3.Checked = True
        StartTests.Click(f.BtnSearch)
        Assert.That(WaitFor(Function() f.ProgressBar1.Style = ProgressBarStyle.Blocks), "search ends")
        Dim rows = f.V_PointBrutBindingSource.Cast(Of DataRowView).ToList()
        ' CHA's absence after her half day stays empty.
        Assert.That(Show(rows, "mat_pers", "jour", "ent1", "srt1", "ent2", "srt2", "COD_MOTIF"),
                    [Is].EqualTo({"001|05/02|08:00|12:00|13:00|17:00|PR", "001|06/02|08:25|12:00|13:00|17:00|PR", "002|05/02|08:00|12:00|13:00|17:30|PR", "002|06/02|||||AB", "003|05/02|08:00|12:00|||PR", "003|06/02|||||AB"}))
        ' BEN's absence of the 6th is changed to a presence from the grid.
        f.V_PointBrutDataGridView.ClearSelection()
        f.V_PointBrutDataGridView.Rows(3).Selected = True
        WhenShown(Of FrmTotalUpdateMotif)(Sub(m)
                                               m.CmbMotif.SelectedValue = "Présent"
                                               StartTests.Click(m.BtnValider)
                                           End Sub)
        StartTests.Click(f.BtnTotalUpdateMotif)
        Assert.That(Query("select COD_MOTIF from TblCalendar where mat_pers=? and cod_jour=?", "002", 2024037), [Is].EqualTo({"PR"}))
        ' ALI's 6th is moved to the evening shift the same way.
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01) values(?,?,?,?)", "S", "Soir", "14:00", "22:00")
        f.V_PointBrutDataGridView.ClearSelection()
        f.V_PointBrutDataGridView.Rows(1).Selected = True
        WhenShown(Of FrmTotalUpdateShift)(Sub(m)
                                               m.CmbShift.SelectedValue = "Soir"
                                               StartTests.Click(m.BtnValider)
                                           End Sub)
        StartTests.Click(f.BtnTotalUpdateShift)
        Assert.That(Query("select COD_SHIFT from TblCalendar where mat_pers=? and cod_jour=?", "001", 2024037), [Is].EqualTo({"S"}))
        Dim printed As List(Of DataRowView) = Nothing
        WhenShown(Of FrmReportPointagesBrutShift)(Sub(r)
                                                       printed = ReportRows(r.ReportViewer1, "V_PointBrut")
                                                       r.Close()
                                                   End Sub)
        StartTests.Click(f.CmdPrint)
        Assert.That(printed.Count, [Is].EqualTo(6))
        ' Once S2 is picked, its department is shown and its person shown is searched.
        f.CmbCompany.SelectedIndex = 1
        Assert.That(f.CmbDepartement.Text, [Is].EqualTo("Montage"))
        f.CheckBox3.Checked = False
        StartTests.Click(f.BtnSearch)
        Assert.That(WaitFor(Function() f.ProgressBar1.Style = ProgressBarStyle.Blocks), "search ends")
        Assert.That(Show(f.V_PointBrutBindingSource.Cast(Of DataRowView), "cod_soc", "mat_pers", "jour", "ent1", "srt2"), [Is].EqualTo({"S2|201|05/02|08:00|17:00"}))
    End Sub

    <Test>
    Public Sub DetailedShiftReportFindsTheNightExitAfterANewYearInAPeriodFromAnEarlierYear()
        ' NOE, on night shift N (22:00-06:00, exits read from 05:00 to 07:00), works the night of
        ' 31 December 2024 and leaves at 06:00 on 1 January 2025; the period starts in 2023.
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "S1", "Societe Un")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D1", "Production")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V1", "Atelier", "D1")
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01,ENT02,SRT02,TOL_RETARD,TOL_PAUSE,TOL_SORTIE,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT,DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                "N", "Nuit", "22:00", "06:00", "00:00", "00:00", "10", "0", "0", "21:00", "23:00", "00:00", "00:00", "00:00", "00:00", "05:00", "07:00", "False", "True")
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)", "S1", "004", "4", "NOE", "Homme", "D1", "V1", "N", "Oui", "Dimanche")
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "004", "31/12/2024", "PR", "N", 2024366)
        For Each p In {({"31/12/2024", "22:00", "2024366"}), ({"01/01/2025", "06:00", "2025001"})}
            Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "4", p(0), p(1), "1", CInt(p(2)), "A")
        Next
        Dim f = Forms.FrmPointagesBrutShift
        f.Show()
        f.DTP1.Value = New Date(2023, 12, 1)
        f.DTP2.Value = New Date(2024, 12, 31)
        StartTests.Click(f.BtnSearch)
        Assert.That(WaitFor(Function() f.ProgressBar1.Style = ProgressBarStyle.Blocks), "search ends")
        Assert.That(Show(f.V_PointBrutBindingSource.Cast(Of DataRowView), "mat_pers", "jour", "ent1", "srt2"), [Is].EqualTo({"004|31/12|22:00|06:00"}))
    End Sub
    ' Clicks the button and returns the named data source's rows of the report form it opens (the
    ' first six columns of each, and first the value of a header parameter when one is named).
    Private Function Printed(Of T As Form)(button As Object, source As String, Optional header As String = Nothing) As List(Of String)
        Dim rows As List(Of String) = Nothing
        WhenShown(Of T)(Sub(r)
                            Dim viewer = CType(r.Controls.Find("ReportViewer1", True)(0), ReportViewer)
                            rows = ReportRows(viewer, source).Select(Function(x) String.Join("|", x.Row.Table.Columns.Cast(Of DataColumn).Where(Function(c) c.DataType IsNot GetType(Byte())).Take(6).Select(Function(c) If(TypeOf x(c.ColumnName) Is Date, CDate(x(c.ColumnName)).ToString("dd/MM/yyyy"), x(c.ColumnName).ToString())))).ToList()
                            If header IsNot Nothing Then rows.Insert(0, Parameter(viewer, header))
                            r.Close()
                        End Sub)
        If TypeOf button Is ToolStripItem Then CType(button, ToolStripItem).PerformClick() Else StartTests.Click(CType(button, Control))
        Assert.That(rows, [Is].Not.Null, GetType(T).Name & " shown")
        Return rows
    End Function

    <Test>
    Public Sub ListPrintoutsShowTheCompanysReferenceDataInTheChosenOrder()
        ArrangeAttendance()
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", "S2", "Societe Deux")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D2", "Achats")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S2", "D9", "Autre")
        Execute("Update TblPersonnel set activ_prv='Non' where mat_pers='002'")
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "F1", "2024", "Fête du travail", "01/05/2024", 2024122)
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "F2", "2024", "Nouvel an", "01/01/2024", 2024001)
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "F1", "2023", "Fête du travail", "01/05/2023", 2023121)

        Dim dep = Forms.FrmFilterRptDepartement
        dep.Show()
        dep.CmbSort.SelectedIndex = 3
        Assert.That(Printed(Of FrmReportDepartement)(dep.BtnValider, "V_DEP", "str_company"), [Is].EqualTo({"Societe Un", "S1|Societe Un|D2|Achats", "S1|Societe Un|D1|Production"}))

        Dim srv = Forms.FrmFilterRptService
        srv.Show()
        Assert.That(Printed(Of FrmReportService)(srv.BtnValider, "V_SERV"), [Is].EqualTo({"S1|Societe Un|V1|Atelier|D1|Production"}))

        Dim pers = Forms.FrmFilterRptPersonnel
        pers.Show()
        pers.Rdb2.Checked = True
        Assert.That(Printed(Of FrmReportPersonnel)(pers.BtnValider, "V_PERS", "str_com"), [Is].EqualTo({"Tous les shifts,Tous les jours,Personnels actifs", "S1|Societe Un|001|1|ALI|Homme"}))

        Dim shift = Forms.FrmFilterRptShift
        shift.Show()
        Assert.That(Printed(Of FrmReportShift)(shift.BtnValider, "TblShift"), [Is].EqualTo({"M|Matin|08:00|12:00|13:00|17:00"}))

        Dim motif = Forms.FrmMotif
        motif.Show()
        Assert.That(Printed(Of FrmReportMotif)(motif.CmdPrint, "TblMotifs"), [Is].EqualTo({"PR|Présent|Non", "AB|Absence|Oui"}))

        Dim holidays = Forms.FrmFerie
        holidays.Show()
        Dim asked = False
        WhenShown(Of FrmFilterRptFerie)(Sub(x)
                                             asked = True
                                             x.Close()
                                         End Sub)
        holidays.CmdPrint.PerformClick()
        Assert.That(asked, "the holiday list's print asks for the year")
        Dim ferie = Forms.FrmFilterRptFerie
        ferie.Show()
        ferie.CmbYear.Text = "2024"
        Assert.That(Printed(Of FrmReportFerie)(ferie.BtnValider, "TblFeries"), [Is].EqualTo({"F2|2024|Nouvel an|01/01/2024|2024001", "F1|2024|Fête du travail|01/05/2024|2024122"}))
        ferie.CmbYear.SelectedIndex = -1
        StartTests.Click(ferie.BtnValider)
        Assert.That(Messages, Does.Contain("Sélectionner l'année"))
    End Sub

    ' The report's rows as "person|day|reason", and its legend, for the calendar reports.
    Private Function PrintedCalendar(Of T As Form)(button As Control, ByRef legend As String) As List(Of String)
        Dim rows As List(Of String) = Nothing
        Dim text As String = Nothing
        WhenShown(Of T)(Sub(r)
                            Dim viewer = CType(r.Controls.Find("ReportViewer1", True)(0), ReportViewer)
                            rows = Show(ReportRows(viewer, "V_CALENDAR"), "mat_pers", "JOUR", "COD_MOTIF")
                            text = Parameter(viewer, "str_legend")
                            r.Close()
                        End Sub)
        StartTests.Click(button)
        legend = text
        Return rows
    End Function

    <Test>
    Public Sub MonthlySlipListsEachPersonsDaysWithTheirReasonsAndRefusesABadPeriod()
        ArrangeAttendance()
        Dim f = Forms.FrmFilterReportBordereauMensuel
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 6)
        f.DTP2.Value = New Date(2024, 2, 5)
        StartTests.Click(f.BtnValider)
        Assert.That(Messages, Does.Contain("Vérifier la date,la date début est supérieure à la date fin"))
        f.DTP1.Value = New Date(2024, 1, 1)
        f.DTP2.Value = New Date(2024, 2, 6)
        StartTests.Click(f.BtnValider)
        Assert.That(Messages, Does.Contain("Vérifier la date,période maximale 31 jours"))
        f.DTP1.Value = New Date(2024, 2, 5)
        Dim legend As String = Nothing
        Assert.That(PrintedCalendar(Of FrmReportBordereauMensuel)(f.BtnValider, legend), [Is].EqualTo({"001|05/02|PR", "001|06/02|PR", "002|05/02|PR", "002|06/02|AB"}))
        Assert.That(legend, Does.Contain("AB : Absence"))
    End Sub

    <Test>
    Public Sub MonthlySummaryCountsTheDaysOfTheChosenPersonAndRefusesOverAMonth()
        ArrangeAttendance()
        Dim f = Forms.FrmFilterReportRecapMensuel
        f.Show()
        f.DTP1.Value = New Date(2024, 1, 1)
        f.DTP2.Value = New Date(2024, 2, 6)
        StartTests.Click(f.BtnValider)
        Assert.That(Messages, Does.Contain("Vérifier la date,période maximale 31 jours"))
        f.DTP1.Value = New Date(2024, 2, 5)
        f.CheckBox3.Checked = False
        f.CmbPersonnel.SelectedValue = "BEN"
        Dim legend As String = Nothing
        Assert.That(PrintedCalendar(Of FrmReportRecapMensuel)(f.BtnValider, legend), [Is].EqualTo({"002|05/02|PR", "002|06/02|AB"}))
        Assert.That(legend, Does.Contain("AB : Absence"))
    End Sub

    ' The rows of the V_PointBrut report the button opens (after a background search when there is one).
    ''' <summary>Clicks Validate on a shift sheet's filter whose calculation fails on "13h00": the error is shown and no report T opens.</summary>
    Private Shared Sub AssertAFailedCalculationOpensNoReport(Of T As Form)(validate As Button, progress As ProgressBar)
        Dim opened = False
        WhenShown(Of T)(Sub(r)
                            opened = True
                            r.Close()
                        End Sub)
        StartTests.Click(validate)
        Assert.That(WaitFor(Function() progress.Style = ProgressBarStyle.Blocks AndAlso Messages.Count > 0 OrElse opened), "run ends")
        Assert.That(opened, [Is].False, "no report on a failed run")
        Assert.That(Messages, [Is].EqualTo({Assert.Throws(Of FormatException)(Sub() TimeSpan.Parse("13h00")).Message}), "the error is shown")
    End Sub

    Private Function PrintedPointBrut(Of T As Form)(button As Control, ParamArray columns() As String) As List(Of String)
        Dim rows As List(Of String) = Nothing
        WhenShown(Of T)(Sub(r)
                            rows = Show(ReportRows(CType(r.Controls.Find("ReportViewer1", True)(0), ReportViewer), "V_PointBrut"), columns)
                            r.Close()
                        End Sub)
        StartTests.Click(button)
        WaitFor(Function() rows IsNot Nothing)
        Return rows
    End Function

    <Test>
    Public Sub IndividualSheetShowsTheChosenPersonsDays()
        ArrangeAttendance()
        MySettings.Default.single_mode = True
        Dim f = Forms.FrmFilterReportIndivPnt
        f.Show()
        ' As opened, the sheet is the person shown, headed with the matricule.
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        Assert.That(Printed(Of FrmReportIndivPntSingle)(f.BtnValider, "V_PointBrut", "str_com"),
                    [Is].EqualTo({"[001]-ALI , Production , Atelier", "S1|001|ALI|Production|Atelier|05/02/2024", "S1|001|ALI|Production|Atelier|06/02/2024"}))
        Assert.That(f.TxtMatPers.Text, [Is].EqualTo("001"))
        f.CmbPersonnel.SelectedValue = "001"
        f.DTP1.Value = New Date(2024, 1, 1)
        f.DTP2.Value = New Date(2024, 2, 6)
        StartTests.Click(f.BtnValider)
        Assert.That(Messages, Does.Contain("Vérifier la date,période maximale 31 jours"))
        f.DTP1.Value = New Date(2024, 2, 5)
        Assert.That(PrintedPointBrut(Of FrmReportIndivPntSingle)(f.BtnValider, "mat_pers", "jour", "ent1", "srt1", "point_brut", "COD_MOTIF"), [Is].EqualTo({"001|05/02|08:00|17:00||PR", "001|06/02|08:25|17:00||PR"}))
    End Sub

    <Test>
    Public Sub IndividualShiftSheetComputesHoursLatenessAndOvertime()
        ArrangeAttendance()
        ArrangeHalfDayThenAbsence()
        Dim f = Forms.FrmFilterReportIndivPntShift
        f.Show()
        f.CmbPersonnel.SelectedValue = "001"
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.CalcCheckBox.Checked = True
        f.HourSuppCheckBox.Checked = True
        Assert.That(PrintedPointBrut(Of FrmReportIndivPntShift)(f.BtnValider, "mat_pers", "jour", "ent1", "srt1", "ent2", "srt2", "hour_total", "retard", "hour_supp", "COD_MOTIF"),
                    [Is].EqualTo({"001|05/02|08:00|12:00|13:00|17:00|08:00|||PR", "001|06/02|08:25|12:00|13:00|17:00|07:35|00:15||PR"}))
        Assert.That({FrmFilterReportIndivPntShift.strTotalHourWorked, FrmFilterReportIndivPntShift.strRetard, FrmFilterReportIndivPntShift.strSupp}, [Is].EqualTo({"015:35", "000:15", "000:00"}), "the sheet's totals")
        f.CmbPersonnel.SelectedValue = "003"
        Assert.That(PrintedPointBrut(Of FrmReportIndivPntShift)(f.BtnValider, "mat_pers", "jour", "ent1", "srt1", "ent2", "srt2", "COD_MOTIF"),
                    [Is].EqualTo({"003|05/02|08:00|12:00|||PR", "003|06/02|||||AB"}), "an absence after a half day stays empty")
    End Sub

    <Test>
    Public Sub IndividualShiftSheetShowsAFailedCalculationAndOpensNoReport()
        ' Shift M's afternoon entry is written "13h00", which no time reads.
        ArrangeAttendance()
        Execute("Update TblShift set ENT02=? where COD_SHIFT=?", "13h00", "M")
        Dim f = Forms.FrmFilterReportIndivPntShift
        f.Show()
        f.CmbPersonnel.SelectedValue = "001"
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.CalcCheckBox.Checked = True
        AssertAFailedCalculationOpensNoReport(Of FrmReportIndivPntShift)(f.BtnValider, f.ProgressBar1)
    End Sub

    <Test>
    Public Sub IndividualShiftSheetTakesTheToleranceOffEachLatePartDownToZero()
        ' DAN, on shift M (10 minutes' tolerance), comes 5 minutes late and returns from the break 30
        ' minutes late on the 5th, and the other way round on the 6th: 20 minutes late each day.
        ArrangeAttendance()
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)", "S1", "005", "5", "DAN", "Homme", "D1", "V1", "M", "Oui", "Dimanche")
        For Each p In {({"05/02/2024", "08:05", "13:30", "2024036"}), ({"06/02/2024", "08:30", "13:05", "2024037"})}
            For Each h In {p(1), "12:00", p(2), "17:00"}
                Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "5", p(0), h, "1", CInt(p(3)), "A")
            Next
            Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "005", p(0), "PR", "M", CInt(p(3)))
        Next
        Dim f = Forms.FrmFilterReportIndivPntShift
        f.Show()
        f.CmbPersonnel.SelectedValue = "005"
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.CalcCheckBox.Checked = True
        Assert.That(PrintedPointBrut(Of FrmReportIndivPntShift)(f.BtnValider, "mat_pers", "jour", "ent1", "ent2", "retard"),
                    [Is].EqualTo({"005|05/02|08:05|13:30|00:20", "005|06/02|08:30|13:05|00:20"}))
    End Sub

    <Test>
    Public Sub CollectiveSheetComputesEveryonesHours()
        ArrangeAttendance()
        ArrangeHalfDayThenAbsence()
        Dim f = Forms.FrmFilterReportCollectPntShift
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.CalcCheckBox.Checked = True
        f.HourSuppCheckBox.Checked = True
        Assert.That(PrintedPointBrut(Of FrmReportCollectPntShift)(f.BtnValider, "mat_pers", "jour", "ent1", "srt1", "ent2", "srt2", "hour_total", "retard", "hour_supp", "COD_MOTIF"),
                    [Is].EqualTo({"001|05/02|08:00|12:00|13:00|17:00|08:00|||PR", "002|05/02|08:00|12:00|13:00|17:30|08:00||00:30|PR", "003|05/02|08:00|12:00||||||PR",
                                  "001|06/02|08:25|12:00|13:00|17:00|07:35|00:15||PR", "002|06/02||||||||AB", "003|06/02||||||||AB"}))
    End Sub

    <Test>
    Public Sub CollectiveSheetShowsAFailedCalculationAndOpensNoReport()
        ' Shift M's afternoon entry is written "13h00", which no time reads.
        ArrangeAttendance()
        Execute("Update TblShift set ENT02=? where COD_SHIFT=?", "13h00", "M")
        Dim f = Forms.FrmFilterReportCollectPntShift
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.CalcCheckBox.Checked = True
        AssertAFailedCalculationOpensNoReport(Of FrmReportCollectPntShift)(f.BtnValider, f.ProgressBar1)
    End Sub

    <Test>
    Public Sub PunctualityReportShowsEachDaysHoursOnAndOffAndOnePersonsTotals()
        ArrangeAttendance()
        Dim f = Forms.FrmPointagesPunctuality
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        StartTests.Click(f.BtnSearch)
        WaitFor(Function() f.CmdPrint.Enabled, 10)
        Assert.That(PrintedPointBrut(Of FrmReportPointagesPunctuality)(f.CmdPrint, "mat_pers", "jour", "ent1", "srt1", "point_brut", "COD_MOTIF"),
                    [Is].EqualTo({"001|05/02|08:00|01:00|08:00 12:00 13:00 17:00|PR", "001|06/02|07:35|01:00|08:25 12:00 13:00 17:00|PR", "002|05/02|08:30|01:00|08:00 12:00 13:00 17:30|PR", "002|06/02||||AB"}))
        ' One person's sheet carries the totals of the period.
        f.CheckBox3.Checked = False
        f.CmbPersonnel.SelectedValue = "ALI"
        StartTests.Click(f.BtnSearch)
        WaitFor(Function() f.CmdPrint.Enabled, 10)
        Dim totals As String = Nothing
        WhenShown(Of FrmReportPointagesPunctualityIndiv)(Sub(r)
                                                              totals = Parameter(r.ReportViewer1, "str_on") & " " & Parameter(r.ReportViewer1, "str_off") & " " & ReportRows(r.ReportViewer1, "V_PointBrut").Count
                                                              r.Close()
                                                          End Sub)
        StartTests.Click(f.CmdPrint)
        Assert.That(totals, [Is].EqualTo("015:35 002:00 2"), "hours worked, hours off, days")
    End Sub

    <Test>
    Public Sub MonthlySlipOfAllDepartmentsListsAndHeadsEveryServiceWhenOneWasChosenBefore()
        ArrangeAttendance()
        ArrangeHalfDayThenAbsence()
        Dim f = Forms.FrmFilterReportBordereauMensuel
        f.Show()
        f.CheckBox1.Checked = False
        f.CheckBox2.Checked = False
        f.BtnService.Tag = "V1" : f.BtnService.Text = "Atelier"
        f.CheckBox1.Checked = True
        Assert.That(f.BtnService.Enabled, [Is].False, "no service is picked for all departments")
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        Dim printed As String = Nothing
        WhenShown(Of FrmReportBordereauMensuel)(Sub(r)
                                                    printed = Parameter(r.ReportViewer1, "str_com") & " " & ReportRows(r.ReportViewer1, "V_CALENDAR").Count
                                                    r.Close()
                                                End Sub)
        StartTests.Click(f.BtnValider)
        Assert.That(printed, [Is].EqualTo("Tous les départements 6"), "heading, rows of both services")
    End Sub

    ' The form the menu item's handler opens (closed at once), by its type name.
    Private Function Opens(handler As String) As String
        Dim shown As String = Nothing
        WhenShown(Function(f)
                      If f.GetType().Name = "MessageBoxForm" Then Return False
                      shown = f.GetType().Name
                      f.Close()
                      Return True
                  End Function)
        GetType(MainMenu).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Forms.MainMenu, {Nothing, EventArgs.Empty})
        Return shown
    End Function

    <Test>
    Public Sub ReportsMenuOpensEachQueryFormAndTheShiftVersionsWhenReportsAreUpgraded()
        MySettings.Default.upgrade_reports = ""
        Assert.That(Opens("CmdPointages_Click"), [Is].EqualTo("FrmPointagesBrut"))
        Assert.That(Opens("CmdPointagesBrut_Click"), [Is].EqualTo("FrmPointagesBrut"))
        Assert.That(Opens("FicheIndividuelleDePointageToolStripMenuItem_Click"), [Is].EqualTo("FrmFilterReportIndivPnt"))
        Assert.That(Opens("FichecollectivedepointageToolStripMenuItem_Click"), [Is].EqualTo("FrmFilterReportCollectPntShift"))
        Assert.That(Opens("BordereauMensuelDePrésenceToolStripMenuItem_Click"), [Is].EqualTo("FrmFilterReportBordereauMensuel"))
        Assert.That(Opens("RécapitulatifMensuelDePrésenceToolStripMenuItem_Click"), [Is].EqualTo("FrmFilterReportRecapMensuel"))
        Assert.That(Opens("RapportDétailléDePonctualitéToolStripMenuItem_Click"), [Is].EqualTo("FrmPointagesPunctuality"))
        MySettings.Default.upgrade_reports = "upgrade_reports"
        Assert.That(Opens("CmdPointages_Click"), [Is].EqualTo("FrmPointagesBrutShift"))
        Assert.That(Opens("FicheIndividuelleDePointageToolStripMenuItem_Click"), [Is].EqualTo("FrmFilterReportIndivPntShift"))
        MySettings.Default.upgrade_reports = ""
        Forms.MainMenu = Nothing
    End Sub

    <Test>
    Public Sub QueryFormsRefuseAMissingCompanyAndDatesOutOfOrder()
        Execute("Delete from TblSociete")
        Dim slip = Forms.FrmFilterReportBordereauMensuel
        slip.Show()
        StartTests.Click(slip.BtnValider)
        Assert.That(Messages, Does.Contain("Sélectionner la société"))
        Execute("Insert into TblSociete(cod_soc) values('01')")
        ArrangeAttendance()
        Dim punctual = Forms.FrmPointagesPunctuality
        punctual.Show()
        punctual.DTP1.Value = New Date(2024, 2, 6)
        punctual.DTP2.Value = New Date(2024, 2, 5)
        StartTests.Click(punctual.BtnSearch)
        Assert.That(Messages, Does.Contain("Vérifier la date"))
        Dim shift = Forms.FrmPointagesBrutShift
        shift.Show()
        shift.DTP1.Value = New Date(2024, 2, 6)
        shift.DTP2.Value = New Date(2024, 2, 5)
        StartTests.Click(shift.BtnSearch)
        Assert.That(Messages.Where(Function(m) m = "Vérifier la date").Count(), [Is].EqualTo(2))
        Assert.That(shift.ProgressBar1.Style, [Is].EqualTo(ProgressBarStyle.Blocks), "no search started")
    End Sub

    <Test>
    Public Sub RawClockInReportOfOneServiceKeepsFirstEntryAndLastExitWhenInSingleMode()
        ArrangeAttendance()
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V2", "Bureau", "D1")
        Execute("Update TblPersonnel set cod_srv='V2' where mat_pers='002'")
        MySettings.Default.single_mode = True
        Dim f = Forms.FrmPointagesBrut
        f.Show()
        f.DTP1.Value = New Date(2024, 2, 5)
        f.DTP2.Value = New Date(2024, 2, 6)
        f.PgtsRDB.Checked = True
        f.CheckBox1.Checked = False
        f.CheckBox2.Checked = False
        WhenShown(Of FrmAddService)(Sub(s)
                                         Dim grid = s.TblServicesDataGridView
                                         Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) "" & c.Value.ToString() = "V1"))
                                         grid.ClearSelection()
                                         row.Selected = True
                                         GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {EventArgs.Empty})
                                     End Sub)
        StartTests.Click(f.BtnService)
        Assert.That(f.BtnService.Tag, [Is].EqualTo("V1"))
        StartTests.Click(f.BtnSearch)
        Assert.That(Show(f.V_PointBrutBindingSource.Cast(Of DataRowView), "mat_pers", "jour", "ent1", "srt1", "point_brut"),
                    [Is].EqualTo({"001|05/02|08:00|17:00|", "001|06/02|08:25|17:00|"}))
        Assert.That(PrintedPointBrut(Of FrmReportPointagesBrutSingle)(f.CmdPrint, "mat_pers", "ent1", "srt1"), [Is].EqualTo({"001|08:00|17:00", "001|08:25|17:00"}))
    End Sub
End Class
