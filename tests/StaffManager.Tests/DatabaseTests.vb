Imports System.IO
Imports StaffManager.My

''' <summary>The Enroll database as the program uses it: start-up work, and the Jet rules the program rests on.</summary>
<TestFixture>
Public Class DatabaseTests
    Inherits TestBase

    <Test>
    Public Sub RepairAtStartCompactsTheDatabaseAndKeepsACopy()
        Execute("Insert into TblPrivileges(cod_prv,lib_prv) values(?,?)", "P1", "Cadre")
        ClassCon.sqlcon.Close()
        ClassCon.Repair_DB()
        Assert.That(File.Exists(Path.Combine(Folder, "DataCopy", "Enroll.mdb")), "copy in DataCopy")
        Assert.That(File.Exists(Path.Combine(Folder, "Compact_Enroll.mdb")), [Is].False)
        ClassCon.EstablishConnection()
        Assert.That(Query("select lib_prv from TblPrivileges where cod_prv=?", "P1"), [Is].EqualTo({"Cadre"}))
    End Sub

    <Test>
    Public Sub SqlUpdatesLogRunsOnceAtLogin()
        File.WriteAllText(Path.Combine(Folder, "SqlUpdates.log"), "Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE) values('CM','Congé maladie','Non')" & vbCrLf & "this is not sql" & vbCrLf)
        Forms.LoginForm.Show()
        Application.DoEvents()
        Assert.That(Query("select LIB_MOTIF from TblMotifs"), [Is].EqualTo({"Congé maladie"}))
        Assert.That(File.Exists(Path.Combine(Folder, "SqlUpdates.log")), [Is].False)
    End Sub

    <Test>
    Public Sub PunchesKeepTheirKeyAndTheirDatesAndTimes()
        Dim insert = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)"
        Execute(insert, "S1", "12", "05/02/2024", "08:05", "1", "2024036", "A")
        Execute(insert, "S1", "12", "05/02/2024", "17:40", "1", "2024036", "A")
        Execute(insert, "S1", "12", "06/02/2024", "07:55", "1", "2024037", "A")
        Assert.Catch(Sub() Execute(insert, "S1", "12", "05/02/2024", "08:05", "1", "2024036", "A"), "a punch downloaded again is refused")
        Dim days = Query("select jour from TblPointages where cod_soc=? order by jour, heure", "S1")
        Assert.That(days(0), [Is].EqualTo(New Date(2024, 2, 5)))
        Assert.That(Query("select heure from TblPointages where cod_jour=? and heure between ? and #23:59#", "2024036", Date.FromOADate(0).AddHours(12)), [Is].EqualTo({Date.FromOADate(0).Add(New TimeSpan(17, 40, 0))}))
        Assert.That(Query("select Format(heure, 'hh:mm') from TblPointages where Format(heure, 'hh:mm') <= '08:00'"), [Is].EqualTo({"07:55"}))
        Assert.That(Query("select count(jour) as nbrjour from (select distinct jour from TblPointages)")(0), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub TheTrialCountsDistinctDaysOfPunches()
        MySettings.Default.product_key = "TR-TEST"
        For d = 1 To 50
            Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "1", New Date(2024, 1, 1).AddDays(d).ToString("dd/MM/yyyy"), "08:00", "1", 2024000 + d, "A")
        Next
        ClassCon.Product_Activation()
        Assert.That(ClassCon.BlCheck, [Is].True, "50 days used up the trial")
        Execute("Delete from TblPointages where cod_jour > ?", 2024049)
        ClassCon.Product_Activation()
        Assert.That(ClassCon.BlCheck, [Is].False)
    End Sub

    <Test>
    Public Sub TheReportViewJoinsCalendarDaysOnTheDate()
        Execute("Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE) values(?,?,?)", "AB", "Absence", "Oui")
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "001", "06/02/2024", "AB", "GLB", "2024037")
        Execute("Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut) values(?,?,?,?,?,?,?)", "S1", "001", "ALI", "D", "S", New Date(2024, 2, 6), "")
        Execute("Insert into TblPointBrut(cod_soc,mat_pers,nom_pers,lib_dep,lib_srv,jour,point_brut) values(?,?,?,?,?,?,?)", "S1", "001", "ALI", "D", "S", "07/02/2024", "08:00")
        Assert.That(Query("select LIB_MOTIF from V_PointBrut where cod_soc=? order by jour", "S1"), [Is].EqualTo({"Absence", DBNull.Value}))
        Assert.That(Query("select TOP 1 nom_pers from V_PointBrut where cod_soc=?", "S1").Count, [Is].EqualTo(1))
    End Sub
End Class
