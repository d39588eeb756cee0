Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports Mono.Data.Sqlite
Imports StaffManager.My

''' <summary>
''' The Contrôle menu's attendance processing: yearly calendar, presence updates,
''' clock-in validation, feeding from an attendance database, manual clock-ins.
''' </summary>
<TestFixture>
Public Class AttendanceTests
    Inherits TestBase

    Private Shared Failure As Exception

    ' Company S1: ALI (001, badge 1, department D1, rest day Sunday) and BEN (002, badge 2,
    ' department D2, rest day Saturday), both on shift M; shift N and the reasons PR, AB, RH, JF.
    Private Sub ArrangeStaff()
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "S1", "Societe Un")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D1", "Production")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D2", "Qualité")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V1", "Atelier", "D1")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V2", "Contrôle", "D2")
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01) values(?,?,?,?)", "M", "Matin", "08:00", "17:00")
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01) values(?,?,?,?)", "N", "Nuit", "22:00", "06:00")
        For Each m In {({"PR", "Présent"}), ({"AB", "Absence"}), ({"RH", "Repos hebdomadaire"}), ({"JF", "Jour férié"})}
            Execute("Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE) values(?,?,?)", m(0), m(1), "Non")
        Next
        Dim pers = "Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?)"
        Execute(pers, "S1", "001", "1", "ALI", "D1", "V1", "M", "Oui", "Dimanche")
        Execute(pers, "S1", "002", "2", "BEN", "D2", "V2", "M", "Oui", "Samedi")
        MySettings.Default.matricule_length = 3
    End Sub

    ' Calendar rows of S1 on shift M: matricule, day, reason, day code.
    Private Sub ArrangeCalendar(ParamArray days()() As String)
        For Each d In days
            Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", d(0), d(1), d(2), "M", CInt(d(3)))
        Next
    End Sub

    Private Sub Punch(badge As String, day As String, time As String, Optional source As String = "A")
        Dim d = CDate(day)
        Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", badge, day, time, "1", CInt(d.Year & d.DayOfYear.ToString("000")), source)
    End Sub

    Private Function Motif(mat As String, codJour As Integer) As String
        Return CStr(Query("select COD_MOTIF from TblCalendar where cod_soc=? and mat_pers=? and cod_jour=?", "S1", mat, codJour).Single())
    End Function

    ''' <summary>The next message box whose text starts so is answered with the result.</summary>
    Private Shared Sub AnswerMessage(start As String, result As DialogResult)
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      Dim field = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                      If Not CStr(field.GetValue(f)).StartsWith(start) Then Return False
                      f.DialogResult = result
                      Return True
                  End Function)
    End Sub

    ''' <summary>
    ''' Runs the script on the next modal T once its handler has returned, inside T's own message loop,
    ''' so that the dialogs the script opens are answered too; closes T at the end.
    ''' </summary>
    Private Shared Sub WhenShownRun(Of T As Form)(script As Action(Of T))
        WhenShown(Of T)(Sub(f) f.BeginInvoke(New Action(Sub()
                                                             Try
                                                                 script(f)
                                                             Catch ex As Exception
                                                                 If Failure Is Nothing Then Failure = ex
                                                             Finally
                                                                 If f.Visible Then f.Close()
                                                             End Try
                                                         End Sub)))
    End Sub

    Private Shared Sub ClickLater(f As Form, button As Control)
        f.BeginInvoke(New Action(Sub() StartTests.Click(button)))
    End Sub

    Private Shared Sub ThrowScriptFailure()
        Dim ex = Failure
        Failure = Nothing
        If ex IsNot Nothing Then ExceptionDispatchInfo.Capture(ex).Throw()
    End Sub

    ''' <summary>Logs in as admin, as a user starts; the menus of platform 0 are then enabled (MainMenu_Load).</summary>
    Private Shared Function OpenMainMenu() As MainMenu
        LogIn("admin", "ADMIN")
        ' The data of these tests has no calendar for this year, so MainMenu_Shown asks first.
        WaitFor(Function() Messages.Any(Function(m) m.StartsWith("Calendrier manqué")), 5)
        Return Forms.MainMenu
    End Function

    ''' <summary>Each grid row as the texts of the columns, space-separated.</summary>
    Private Shared Function GridText(grid As DataGridView, ParamArray columns() As Integer) As String()
        Dim rows As New List(Of String)
        For i = 0 To grid.Rows.Count - 1
            Dim r = grid.Rows(i)
            rows.Add(String.Join(" ", columns.Select(Function(c) Convert.ToString(r.Cells(c).Value))))
        Next
        Return rows.ToArray()
    End Function

    Private Shared Sub SelectRow(combo As ComboBox, column As String, value As String)
        combo.SelectedIndex = combo.Items.Cast(Of DataRowView).ToList().FindIndex(Function(r) CStr(r(column)) = value)
    End Sub

    <Test>
    Public Sub InitialisingTheCalendarGivesEachPersonRestDaysAndHolidaysOnceAndRemovesTheYear()
        ArrangeStaff()
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?)", "S1", "003", "3", "DAN", "M", "Oui", "Lundi")
        ' Eight more on shift N, resting on Tuesday: ten people from February, a realistic size.
        For i = 4 To 11
            Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?)", "S1", i.ToString("000"), i, "P" & i, "N", "Oui", "Mardi")
        Next
        ArrangeCalendar({"003", "01/01/2024", "PR", "2024001"}, {"003", "01/01/2025", "PR", "2025001"})
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "NA", "2024", "Nouvel an", "01/01/2024", 2024001)
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "NO", "2024", "Noël", "25/12/2024", 2024360)
        Dim listed As String() = Nothing, again As String() = Nothing
        Dim initialAllowed = True
        AnswerMessage("Êtes-vous sûr que vous voulez initialiser", DialogResult.Yes)
        AnswerMessage("Êtes-vous sûr que vous voulez supprimer", DialogResult.Yes)
        WhenShownRun(Of FrmInitialCalendar)(
            Sub(f)
                f.TxtYear.Value = 2024
                f.CmbMonth.SelectedIndex = 1
                StartTests.Click(f.BtnCheck)
                listed = f.LVPers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(3).Text).ToArray()
                Dim offThread = 0
                AddHandler f.LblProgressInsert.TextChanged, Sub() If f.InvokeRequired Then offThread += 1
                StartTests.Click(f.BtnInitial)
                ' Served at once, not at WaitFor's pace: the worker waits on this thread for each change of the labels.
                Dim limit = Now.AddSeconds(120)
                While (f.BackgroundWorker1.IsBusy OrElse f.ProgressInsert.Value < 100) AndAlso Now < limit
                    Application.DoEvents()
                End While
                Assert.That(Not f.BackgroundWorker1.IsBusy AndAlso f.ProgressInsert.Value = 100, "initialisation ends")
                Assert.That(offThread, [Is].EqualTo(0), "the labels change on the form's thread")
                StartTests.Click(f.BtnCheck)
                again = f.LVPers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                initialAllowed = f.BtnInitial.Enabled
                ' What was made for 2024 is looked at before the year is removed.
                Assert.That(Query("select count(*) from TblCalendar where mat_pers=? and COD_SHIFT=?", "001", "M")(0), [Is].EqualTo(336), "1 February-31 December and 1 January")
                Assert.That(Query("select count(*) from TblCalendar where COD_SHIFT=? and COD_MOTIF=?", "N", "RH")(0), [Is].EqualTo(8 * 48), "Tuesdays from February")
                Assert.That(Query("select count(*) from TblCalendar where cod_jour<2025000")(0), [Is].EqualTo(10 * 336 + 1), "and DAN's day")
                Assert.That({Motif("001", 2024336), Motif("002", 2024336), Motif("001", 2024342), Motif("002", 2024342)}, [Is].EqualTo({"RH", "PR", "PR", "RH"}), "Sunday 1 and Saturday 7 December")
                Assert.That({Motif("001", 2024360), Motif("002", 2024360), Motif("001", 2024001), Motif("002", 2024001)}, [Is].EqualTo({"JF", "JF", "JF", "JF"}), "holidays")
                StartTests.Click(f.BtnDeleteCalender)
            End Sub)
        OpenMainMenu().ToolStripMenuItem2.PerformClick()
        ThrowScriptFailure()
        Assert.That(listed, [Is].EqualTo({"001 Dimanche", "002 Samedi"}.Concat(Enumerable.Range(4, 8).Select(Function(i) i.ToString("000") & " Mardi"))), "DAN already has 2024")
        Assert.That(again, [Is].Empty)
        Assert.That(initialAllowed, [Is].False, "nothing left to initialise")
        Assert.That(Messages, Does.Contain("Calendrier supprimé avec succès"))
        Assert.That(Query("select cod_jour from TblCalendar"), [Is].EqualTo({2025001}))
    End Sub

    <Test>
    Public Sub ACalendarRowThatCannotBeWrittenIsReportedAndADayAlreadyThereIsKept()
        ArrangeStaff()
        ' ALI already has 2 December 2024 but no 1 January, as after a run that stopped early.
        ArrangeCalendar({"001", "02/12/2024", "AB", "2024337"})
        Dim initialise = Sub(year As Integer)
                             AnswerMessage("Êtes-vous sûr que vous voulez initialiser", DialogResult.Yes)
                             WhenShownRun(Of FrmInitialCalendar)(
                                 Sub(f)
                                     f.TxtYear.Value = year
                                     f.CmbMonth.SelectedIndex = 11
                                     StartTests.Click(f.BtnCheck)
                                     StartTests.Click(f.BtnInitial)
                                     Dim limit = Now.AddSeconds(120)
                                     While (f.BackgroundWorker1.IsBusy OrElse f.ProgressInsert.Value < 100) AndAlso Now < limit
                                         Application.DoEvents()
                                     End While
                                     Assert.That(Not f.BackgroundWorker1.IsBusy AndAlso f.ProgressInsert.Value = 100, "initialisation ends")
                                 End Sub)
                         End Sub
        initialise(2024)
        Dim mm = OpenMainMenu()
        mm.ToolStripMenuItem2.PerformClick()
        ThrowScriptFailure()
        Assert.That(Messages, Has.None.StartsWith("Calendrier incomplet"), "the day ALI has is no failure")
        Assert.That(Motif("001", 2024337), [Is].EqualTo("AB"), "and is kept")
        Assert.That(Query("select count(*) from TblCalendar where cod_jour<2025000")(0), [Is].EqualTo(2 * 32), "December and 1 January")
        ' Matricules padded to 11 characters do not fit the table's 10: no row of 2025 can be written.
        MySettings.Default.matricule_length = 11
        initialise(2025)
        mm.ToolStripMenuItem2.PerformClick()
        ThrowScriptFailure()
        Assert.That(Messages, Has.Some.StartsWith("Calendrier incomplet : 64/64 ligne(s) non enregistrée(s)."))
        Assert.That(Query("select count(*) from TblCalendar where cod_jour>2025000")(0), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AtStartAYearWithoutCalendarIsOfferedForInitialisationAndAYearWithOneIsNot()
        ArrangeStaff()
        Dim year = 0D
        Dim listed As String() = Nothing
        AnswerMessage("Calendrier manqué pour l'année actuelle", DialogResult.Yes)
        WhenShownRun(Of FrmInitialCalendar)(
            Sub(f)
                year = f.TxtYear.Value
                StartTests.Click(f.BtnCheck)
                listed = f.LVPers.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
            End Sub)
        Dim mm = OpenMainMenu()
        Assert.That(WaitFor(Function() listed IsNot Nothing, 10), "initialisation opened")
        ThrowScriptFailure()
        Assert.That(year, [Is].EqualTo(Today.Year))
        Assert.That(listed, [Is].EqualTo({"001", "002"}))
        ArrangeCalendar({"001", "01/01/" & Today.Year, "PR", Today.Year & "001"})
        Messages.Clear()
        GetType(MainMenu).GetMethod("MainMenu_Shown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(mm, {mm, EventArgs.Empty})
        Application.DoEvents()
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub PresencesOfAServiceGetANewReasonAndShiftForEveryListedDay()
        ArrangeStaff()
        ArrangeCalendar({"001", "05/02/2024", "PR", "2024036"}, {"001", "06/02/2024", "PR", "2024037"},
                        {"002", "05/02/2024", "PR", "2024036"}, {"002", "06/02/2024", "PR", "2024037"})
        Dim listed As String() = Nothing
        Dim motifReady = False, shiftReady = False
        WhenShownRun(Of FrmUpdatePresence)(
            Sub(f)
                f.CheckBox1.Checked = False
                f.CheckBox2.Checked = False
                SelectRow(f.CmbDepartement, "cod_dep", "D1")
                f.DTP1.Value = New Date(2024, 2, 6)
                f.DTP2.Value = New Date(2024, 2, 5)
                StartTests.Click(f.BtnSearch)
                f.DTP1.Value = New Date(2024, 2, 5)
                f.DTP2.Value = New Date(2024, 2, 6)
                StartTests.Click(f.BtnSearch)
                Dim services As String() = Nothing
                WhenShown(Of FrmAddService)(Sub(a)
                                                services = GridText(a.TblServicesDataGridView, 0, 1)
                                                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(a.TblServicesDataGridView, {EventArgs.Empty})
                                            End Sub)
                StartTests.Click(f.BtnService)
                Assert.That(services, [Is].EqualTo({"V1 Atelier"}), "D1's services")
                Assert.That(f.BtnService.Text, [Is].EqualTo("Atelier"))
                StartTests.Click(f.BtnSearch)
                listed = GridText(f.V_CALENDARDataGridView, 0, 4, 5)
                WhenShown(Of FrmTotalUpdateMotif)(Sub(m)
                                                      SelectRow(m.CmbMotif, "COD_MOTIF", "AB")
                                                      motifReady = m.BtnValider.Enabled
                                                      StartTests.Click(m.BtnValider)
                                                  End Sub)
                StartTests.Click(f.BtnMotif)
                WhenShown(Of FrmTotalUpdateShift)(Sub(m)
                                                      SelectRow(m.CmbShift, "COD_SHIFT", "N")
                                                      shiftReady = m.BtnValider.Enabled
                                                      StartTests.Click(m.BtnValider)
                                                  End Sub)
                StartTests.Click(f.BtnShift)
                Assert.That(f.BtnSave.Enabled, "changes to save")
                StartTests.Click(f.BtnSave)
            End Sub)
        OpenMainMenu().ToolStripMenuItem22.PerformClick()
        ThrowScriptFailure()
        Assert.That(Messages, Does.Contain("Vérifier la date"))
        Assert.That(Messages, Does.Contain("Svp sélectionner un service"))
        Assert.That(listed, [Is].EqualTo({"001 2024036 PR", "001 2024037 PR"}), "ALI's days in service V1")
        Assert.That(motifReady And shiftReady, "Valider enabled once a reason / shift is picked")
        Assert.That(Messages, Does.Contain("Mise à jour effectuée avec succès (4 modification(s))"))
        Assert.That(Query("select COD_MOTIF from TblCalendar order by mat_pers, cod_jour"), [Is].EqualTo({"AB", "AB", "PR", "PR"}))
        Assert.That(Query("select COD_SHIFT from TblCalendar order by mat_pers, cod_jour"), [Is].EqualTo({"N", "N", "M", "M"}))
    End Sub

    <Test>
    Public Sub ValidationMarksPresentDaysWithoutClockInAbsentAndAbsentDaysWithClockInsPresent()
        ArrangeStaff()
        ArrangeCalendar({"001", "05/02/2024", "PR", "2024036"}, {"001", "06/02/2024", "PR", "2024037"},
                        {"002", "05/02/2024", "PR", "2024036"}, {"002", "06/02/2024", "AB", "2024037"})
        Punch("1", "05/02/2024", "08:00")
        Punch("1", "05/02/2024", "17:00")
        Punch("2", "05/02/2024", "08:10")
        Punch("2", "06/02/2024", "08:05")
        Dim listed As String() = Nothing
        AnswerMessage("Valider 2 jour(s)", DialogResult.Yes)
        WhenShownRun(Of FrmValidationPnt)(
            Sub(f)
                f.DTP1.Value = New Date(2024, 2, 5)
                f.DTP2.Value = New Date(2024, 2, 6)
                SelectRow(f.CmbMotif, "COD_MOTIF", "PR")
                StartTests.Click(f.BtnCheck)
                SelectRow(f.CmbMotif, "COD_MOTIF", "AB")
                StartTests.Click(f.BtnCheck)
                listed = f.LvValidation.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(2).Text & " " & i.SubItems(3).Text & " " & i.SubItems(4).Text & ">" & i.SubItems(5).Text).ToArray()
                StartTests.Click(f.BtnValider)
            End Sub)
        OpenMainMenu().ToolStripMenuItem24.PerformClick()
        ThrowScriptFailure()
        Assert.That(Messages, Does.Contain("Svp sélectionner un motif d'absence"))
        Assert.That(listed, [Is].EqualTo({"001 06/02/2024 0 PR>AB", "002 06/02/2024 1 AB>PR"}))
        Assert.That(Messages, Does.Contain("2 jour(s) validé(s) avec succès"))
        Assert.That(Query("select COD_MOTIF from TblCalendar order by mat_pers, cod_jour"), [Is].EqualTo({"PR", "AB", "PR", "PR"}))
    End Sub
    ''' <summary>
    ''' An attendance database (src/Database/Attendance.sql) with badges 1, 2 and 99 (unknown here) and
    ''' their clock-ins, written through the program's OleDb replacement.
    ''' </summary>
    Private Function MakeAttendanceDatabase() As String
        Dim dir = New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
        While Not File.Exists(Path.Combine(dir.FullName, "src", "Database", "Attendance.sql"))
            dir = dir.Parent
        End While
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        Using con As New SqliteConnection("Data Source=" & mdb), schema = con.CreateCommand()
            con.Open()
            schema.CommandText = File.ReadAllText(Path.Combine(dir.FullName, "src", "Database", "Attendance.sql"))
            schema.ExecuteNonQuery()
        End Using
        MySettings.Default.str_mdb_att = mdb
        ClassCon.EstablishConnection_Mdb()
        Dim cmd = ClassCon.mycommandMdb
        cmd.Connection = ClassCon.sqlconMdb
        For Each u In {({"1", "1"}), ({"2", "2"}), ({"3", "99"})}
            cmd.CommandText = "insert into USERINFO(USERID,Badgenumber) values(?,?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CInt(u(0)))
            cmd.Parameters.AddWithValue("?", u(1))
            cmd.ExecuteNonQuery()
        Next
        For Each c In {({"1", "05/02/2024 08:00:00"}), ({"1", "05/02/2024 17:00:00"}), ({"2", "05/02/2024 08:10:00"}), ({"2", "06/02/2024 08:05:00"}),
                       ({"3", "05/02/2024 09:00:00"}), ({"1", "07/02/2024 08:00:00"})}
            cmd.CommandText = "insert into CHECKINOUT(USERID,CHECKTIME) values(?,?)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CInt(c(0)))
            cmd.Parameters.AddWithValue("?", CDate(c(1)))
            cmd.ExecuteNonQuery()
        Next
        cmd.Parameters.Clear()
        ClassCon.sqlconMdb.Close()
        Return mdb
    End Function

    <Test>
    Public Sub FeedingTakesTheKnownBadgesClockInsOfThePeriodOnce()
        ArrangeStaff()
        Dim mdb = MakeAttendanceDatabase()
        AnswerMessage("Le nombre des lignes de pointages dans la base de données est 5.", DialogResult.Yes)
        AnswerMessage("Le nombre des lignes de pointages dans la base de données est 5.", DialogResult.Yes)
        WhenShownRun(Of FrmAlimentationDB)(
            Sub(f)
                f.TxtFilename.Text = Path.Combine(Folder, "absent.mdb")
                StartTests.Click(f.BtnValider)
                f.TxtFilename.Text = mdb
                f.DTP1.Value = New Date(2024, 2, 5)
                f.DTP2.Value = New Date(2024, 2, 6)
                StartTests.Click(f.BtnValider)
                StartTests.Click(f.BtnValider)
            End Sub)
        OpenMainMenu().ToolStripMenuItem21.PerformClick()
        ThrowScriptFailure()
        Assert.That(Messages, Does.Contain("Svp sélectionner un fichier base de données."))
        Assert.That(Messages, Does.Contain("Alimentation terminée : 4 pointage(s) ajouté(s), 0 déjà existant(s), 1 badge(s) inconnu(s)."))
        Assert.That(Messages, Does.Contain("Alimentation terminée : 0 pointage(s) ajouté(s), 4 déjà existant(s), 1 badge(s) inconnu(s)."))
        Assert.That(Query("select enroll_id from TblPointages where cod_soc=? and mouchard=? order by cod_jour, heure", "S1", "I"), [Is].EqualTo({"1", "2", "1", "2"}))
        Assert.That(Query("select Format(heure, 'hh:mm') from TblPointages where cod_jour=? order by heure", 2024037), [Is].EqualTo({"08:05"}))
    End Sub

    <Test>
    Public Sub ManualClockInsAreAddedEditedFoundBySourceAndDeletedAfterThePassword()
        ArrangeStaff()
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", "S2", "Societe Deux")
        Punch("1", "05/02/2024", "08:00")
        Punch("1", "05/02/2024", "17:00")
        Punch("2", "05/02/2024", "08:10")
        Dim company = "", all As New List(Of String), manual As String() = Nothing, edited As String() = Nothing
        Dim left = -1, matricules As New List(Of String)
        WhenShownRun(Of FrmConnection)(
            Sub(c)
                c.TxtPassword.Text = "secret"
                StartTests.Click(c.BtnValider)
                c.TxtPassword.Text = "admin"
                StartTests.Click(c.BtnValider)
            End Sub)
        WhenShownRun(Of FrmManualPnt)(
            Sub(f)
                company = f.CmbCompany.Text
                f.DTP1.Value = New Date(2024, 2, 6)
                f.DTP2.Value = New Date(2024, 2, 5)
                StartTests.Click(f.BtnSearch)
                f.DTP1.Value = New Date(2024, 2, 5)
                f.DTP2.Value = New Date(2024, 2, 6)
                For Each mat In {Nothing, "002"}
                    ' ALI, shown as opened, then BEN picked from the list.
                    If mat IsNot Nothing Then SelectRow(f.CmbPersonnel, "mat_pers", mat)
                    AnswerMessage("Êtes-vous sûr que vous voulez enregistrer", DialogResult.Yes)
                    WhenShown(Of FrmSaveManualPnt)(Sub(m)
                                                       matricules.Add(m.LblMatPers.Text)
                                                       m.DTP1.Value = New Date(2024, 2, 6)
                                                       m.TxtTime1.Value = New Date(2024, 2, 6, 8, 20, 0)
                                                       ClickLater(m, m.CmdSave)
                                                   End Sub)
                    f.BtnAdd.PerformClick()
                    StartTests.Click(f.BtnSearch)
                    all.AddRange(GridText(f.V_POINTAGEDataGridView, 1, 5, 6))
                Next
                f.CmbMouchard.SelectedIndex = 2
                StartTests.Click(f.BtnSearch)
                manual = GridText(f.V_POINTAGEDataGridView, 1, 5, 6)
                AnswerMessage("Êtes-vous sûr que vous voulez enregistrer", DialogResult.Yes)
                WhenShown(Of FrmSaveManualPnt)(Sub(m)
                                                   m.TxtTime1.Value = New Date(2024, 2, 6, 8, 30, 0)
                                                   ClickLater(m, m.CmdSave)
                                               End Sub)
                StartTests.Click(f.BtnEdit)
                edited = Query("select Format(heure, 'hh:mm') from TblPointages where mouchard=? order by enroll_id", "M").Cast(Of String).ToArray()
                AnswerMessage("Êtes-vous sûr que vous voulez supprimer le pointage", DialogResult.Yes)
                StartTests.Click(f.BtnDelete)
                left = f.V_POINTAGEDataGridView.Rows.Count
            End Sub)
        OpenMainMenu().ToolStripMenuItem23.PerformClick()
        ThrowScriptFailure()
        Assert.That(Messages, Does.Contain("Verifier le mot de passe"))
        Assert.That(Messages, Does.Contain("Vérifier la date"))
        Assert.That(company, [Is].EqualTo("Societe Un"))
        Assert.That(all, [Is].EqualTo({"1 2024036 A", "1 2024036 A", "1 2024037 M", "2 2024036 A", "2 2024037 M"}), "ALI's clock-ins, then BEN's")
        Assert.That(matricules, [Is].EqualTo({"001", "002"}))
        Assert.That(manual, [Is].EqualTo({"2 2024037 M"}))
        Assert.That(Messages, Does.Contain("Pointage ajouté avec succès"))
        Assert.That(edited, [Is].EqualTo({"08:20", "08:30"}))
        Assert.That(Messages, Does.Contain("Pointage modifié avec succès"))
        Assert.That(left, [Is].EqualTo(0))
        Assert.That(Query("select enroll_id from TblPointages where cod_soc=? and mouchard=?", "S1", "M"), [Is].EqualTo({"1"}))
        Assert.That(Query("select count(*) from TblPointages")(0), [Is].EqualTo(4))
    End Sub
End Class
