Imports System.IO
Imports StaffManager.My

''' <summary>Clock-in imports and exports, fingerprint transfer and the virtual terminal.</summary>
<TestFixture>
Public Class ImportExportTests
    Inherits TestBase

    ''' <summary>Answers the next message box with Yes.</summary>
    Private Shared Sub AnswerYes()
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      f.DialogResult = DialogResult.Yes
                      Return True
                  End Function)
    End Sub

    Private Shared Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>An attendance .mdb as the terminals' software writes it (schema src/Database/Attendance.sql), named by str_mdb_att.</summary>
    Private Sub MakeAttendanceMdb(file As String, ParamArray punches() As Date)
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.File.Exists(Path.Combine(dir.FullName, "src", "Database", "Attendance.sql"))
            dir = dir.Parent
        End While
        IO.File.WriteAllBytes(file, {})
        MySettings.Default.str_mdb_att = file
        ClassCon.EstablishConnection_Mdb()
        With ClassCon.mycommandMdb
            .Connection = ClassCon.sqlconMdb
            .CommandText = IO.File.ReadAllText(Path.Combine(dir.FullName, "src", "Database", "Attendance.sql"))
            .ExecuteNonQuery()
            .CommandText = "Insert into USERINFO(USERID,Badgenumber) values(?,?)"
            .Parameters.AddWithValue("?", 1)
            .Parameters.AddWithValue("?", "7")
            .ExecuteNonQuery()
            .CommandText = "Insert into CHECKINOUT(USERID,CHECKTIME) values(?,?)"
            For Each punch In punches
                .Parameters.Clear()
                .Parameters.AddWithValue("?", 1)
                .Parameters.AddWithValue("?", punch)
                .ExecuteNonQuery()
            Next
            .Parameters.Clear()
        End With
        ClassCon.sqlconMdb.Close()
    End Sub

    Private Shared Function CountCheckInOut() As Integer
        ClassCon.EstablishConnection_Mdb()
        ClassCon.mycommandMdb.Connection = ClassCon.sqlconMdb
        ClassCon.mycommandMdb.CommandText = "select count(*) from CHECKINOUT"
        Dim n = CInt(ClassCon.mycommandMdb.ExecuteScalar())
        ClassCon.sqlconMdb.Close()
        Return n
    End Function

    ''' <summary>Imports the days firstDay to lastDay from the attendance .mdb with "delete" ticked, and waits for the end.</summary>
    Private Shared Sub ImportMdbDaysAndDelete(main As MainMenu, firstDay As Date, lastDay As Date)
        WhenShown(Of FrmImportFromMdb)(Sub(f)
                                           f.DTP1.Value = firstDay
                                           f.DTP2.Value = lastDay
                                           f.DeletePntCheckBox.Checked = True
                                           StartTests.Click(f.BtnValider)
                                       End Sub)
        main.CMSGeneralLogDataFromMdb.PerformClick()
        Assert.That(WaitFor(Function() main.ToolStrip2.Enabled AndAlso Not main.BackgroundWorkerImportMdb.IsBusy), "import done")
    End Sub

    Private Function WritePntLog(lines As IEnumerable(Of String)) As String
        MySettings.Default.str_path_import = Path.Combine(Folder, "import")
        Directory.CreateDirectory(MySettings.Default.str_path_import)
        Dim file = Path.Combine(MySettings.Default.str_path_import, "PNT-S1-05022024-1-2-0810.log")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>Answers the next file dialog with the path, as a user typing it and pressing Open.</summary>
    Private Shared Sub ChooseFile(path As String)
        WhenShown(Function(f)
                      If TypeOf f.AcceptButton IsNot Button Then Return False
                      Dim name = AllControls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                      If name Is Nothing Then Return False
                      name.Text = path
                      DirectCast(f.AcceptButton, Button).PerformClick()
                      Return True
                  End Function)
    End Sub

    ''' <summary>One terminal in the list of the main window, company S1, and an employee with enroll number 7.</summary>
    Private Function MainWithTerminal() As MainMenu
        Execute("Update TblSociete set cod_soc=?,lib_soc=?", "S1", "Société 1")
        Execute("Insert into TblDevices(ID_DEV,LIB_DEV,TYPE_DEV,IP_DEV,PORT_DEV,COLOR_DEV,AUTO_CNX,AUTO_LOGDATA,COD_SOC) values(?,?,?,?,?,?,?,?,?)", 1, "Entrée", "BW", "127.0.0.1", "4370", "000128000", "False", "False", "S1")
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,activ_prv) values(?,?,?,?,?,?)", "S1", "0007", "7", "ALI BEN SALAH", "Homme", "Oui")
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_SHIFT,cod_jour) values(?,?,?,?,?)", "S1", "0007", New Date(Today.Year, 1, 1), "GLB", Today.Year & "001")
        Dim main = Forms.MainMenu
        main.Load_Devices()
        main.Show()
        Application.DoEvents()
        main.ListDevicesConnection.Items(0).Selected = True
        Return main
    End Function

    ''' <summary>A new process starts with the trial gate open; Product_Activation leaves it as it was for a full key.</summary>
    <SetUp>
    Public Sub TrialGateOpen()
        ClassCon.BlCheck = False
    End Sub

    ''' <summary>Mono's balloon tip window hangs when hidden (as the base TearDown does): it is disposed first.</summary>
    <TearDown>
    Public Sub CloseBalloonTips()
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(w) w.GetType().Name = "BalloonWindow").ToList()
            f.Dispose()
        Next
    End Sub

    <Test>
    Public Sub AUsbDatFileIsListedAndWrittenToThePunches()
        Dim dat = Path.Combine(Folder, "1_attlog.dat")
        File.WriteAllLines(dat, Enumerable.Range(0, 50).Select(Function(i) If(i = 1, "       99", "        7") & vbTab & "2024-02-05 " & TimeSpan.FromMinutes(480 + i).ToString("hh\:mm") & ":00" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0"))
        Dim main = MainWithTerminal()
        main.CMS.Show(main.ListDevicesConnection, New Point(5, 5))
        ChooseFile(dat)
        main.CMSGeneralLogDataFromUSB.PerformClick()
        Assert.That(WaitFor(Function() main.ToolStrip2.Enabled AndAlso Not main.ImportUSBBackgroundWorker.IsBusy), "import done")
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(50), String.Join("|", Messages))
        Assert.That(main.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("ALI BEN SALAH"))
        Assert.That(main.LblWriteCount.Text, [Is].EqualTo("50/50 ligne(s)"))
        Assert.That(Query("select enroll_id from TblPointages where cod_soc=? and mouchard='I' order by enroll_id", "S1").Distinct(), [Is].EqualTo({"7", "99"}))
        Assert.That(Query("select count(*) from TblPointages where mouchard='I'")(0), [Is].EqualTo(50))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub TheTrialStopsAUsbImportBeforeTheFileIsRead()
        MySettings.Default.product_key = "TR-TEST"
        For d = 1 To 50
            Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "1", New Date(2023, 1, 1).AddDays(d).ToString("dd/MM/yyyy"), "08:00", "1", 2023000 + d, "A")
        Next
        Dim dat = Path.Combine(Folder, "1_attlog.dat")
        File.WriteAllLines(dat, {"        7" & vbTab & "2024-02-05 08:05:00" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0"})
        Dim main = MainWithTerminal()
        main.CMS.Show(main.ListDevicesConnection, New Point(5, 5))
        ChooseFile(dat)
        main.CMSGeneralLogDataFromUSB.PerformClick()
        WaitFor(Function() Not main.ImportUSBBackgroundWorker.IsBusy, 3)
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(0))
        Assert.That(Query("select count(*) from TblPointages where mouchard='I'")(0), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub PunchesOfTheChosenDaysAreImportedFromAnAttendanceMdbAndDeletedThere()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb, Enumerable.Range(0, 50).Select(Function(i) New Date(2024, 2, 5 + i \ 25, 8, i Mod 25, 0)).Append(New Date(2024, 2, 8, 8, 0, 0)).ToArray())
        Dim main = MainWithTerminal()
        ListPunches(main) ' an earlier import of this terminal, dropped from the list first
        ImportMdbDaysAndDelete(main, New Date(2024, 2, 5), New Date(2024, 2, 6))
        Assert.That(Messages, [Is].Empty)
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(50))
        Assert.That(main.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("ALI BEN SALAH"))
        Assert.That(main.lvLogs.Items.Cast(Of ListViewItem).Count(Function(r) r.SubItems(8).BackColor = Color.DarkSeaGreen), [Is].EqualTo(50))
        Assert.That(Query("select heure from TblPointages where cod_soc=? and enroll_id=? and mouchard='A' order by jour, heure", "S1", "7").Last(), [Is].EqualTo(Date.FromOADate(0).Add(New TimeSpan(8, 24, 0))))
        Assert.That(Query("select count(*) from TblPointages where mouchard='A'")(0), [Is].EqualTo(50))
        Assert.That(CountCheckInOut(), [Is].EqualTo(1), "the imported days are deleted from the attendance database")
    End Sub

    <Test>
    Public Sub AnMdbImportWhoseLookupFailsDeletesNothingThere()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb, New Date(2024, 2, 5, 8, 0, 0), New Date(2024, 2, 5, 17, 0, 0))
        Dim main = MainWithTerminal()
        MySettings.Default.plat_form = "1" ' the HR server is not reached: the first badge's lookup fails
        ImportMdbDaysAndDelete(main, New Date(2024, 2, 5), New Date(2024, 2, 5))
        Assert.That(Query("select count(*) from TblPointages")(0), [Is].EqualTo(0))
        Assert.That(CountCheckInOut(), [Is].EqualTo(2), "punches that were not imported stay in the attendance database")
        Assert.That(Messages.Count, [Is].EqualTo(1), "the failure is shown")
    End Sub

    <Test>
    Public Sub AnMdbImportWhoseReadFailsDeletesNothingThere()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb, New Date(2024, 2, 5, 8, 0, 0), New Date(2024, 2, 5, 17, 0, 0))
        ClassCon.EstablishConnection_Mdb() ' a file without the badge table: the day's read fails
        ClassCon.mycommandMdb.Connection = ClassCon.sqlconMdb
        ClassCon.mycommandMdb.CommandText = "drop table USERINFO"
        ClassCon.mycommandMdb.ExecuteNonQuery()
        ClassCon.sqlconMdb.Close()
        Dim main = MainWithTerminal()
        ImportMdbDaysAndDelete(main, New Date(2024, 2, 5), New Date(2024, 2, 5))
        Assert.That(Messages.Count, [Is].EqualTo(1), "the failure is shown")
        Assert.That(CountCheckInOut(), [Is].EqualTo(2), "punches that were not read stay in the attendance database")
    End Sub

    <Test>
    Public Sub ASecondMdbChosenInTheSameSessionIsRead()
        Dim first = Path.Combine(Folder, "first.mdb"), second = Path.Combine(Folder, "second.mdb")
        MakeAttendanceMdb(first, New Date(2024, 2, 5, 8, 0, 0))
        MakeAttendanceMdb(second, New Date(2024, 2, 5, 12, 0, 0), New Date(2024, 2, 5, 17, 0, 0))
        Dim main = MainWithTerminal()
        For Each mdb In {first, second}
            WhenShown(Of FrmImportFromMdb)(Sub(f)
                                               f.TxtFilename.Text = mdb
                                               f.DTP1.Value = New Date(2024, 2, 5)
                                               f.DTP2.Value = New Date(2024, 2, 5)
                                               StartTests.Click(f.BtnValider)
                                           End Sub)
            main.CMSGeneralLogDataFromMdb.PerformClick()
            Assert.That(WaitFor(Function() main.ToolStrip2.Enabled AndAlso Not main.BackgroundWorkerImportMdb.IsBusy), "import done")
        Next
        Assert.That(Query("select count(*) from TblPointages where mouchard='A'")(0), [Is].EqualTo(3), "the second file's two rows arrive")
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub AnMdbImportNeedsAnExistingFile()
        Dim main = MainWithTerminal()
        MySettings.Default.str_mdb_att = ""
        WhenShown(Of FrmImportFromMdb)(Sub(f) StartTests.Click(f.BtnValider))
        main.CMSGeneralLogDataFromMdb.PerformClick()
        Assert.That(Messages, [Is].EqualTo({"Svp sélectionner un fichier base de données."}))
        WhenShown(Of FrmImportFromMdb)(Sub(f)
                                           f.TxtFilename.Text = Path.Combine(Folder, "absent.mdb")
                                           StartTests.Click(f.BtnValider)
                                       End Sub)
        main.CMSGeneralLogDataFromMdb.PerformClick()
        Assert.That(Messages.Last(), [Is].EqualTo("Fichier base de données introuvable."))
        Assert.That(main.BackgroundWorkerImportMdb.IsBusy, [Is].False)
    End Sub

    <Test>
    Public Sub TheMatriculeCorrespondenceOfTheMdbImportWindowIsUsed()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb, Enumerable.Range(0, 200).Select(Function(i) New Date(2024, 2, 5 + i \ 100, 8, 0, 0).AddMinutes(i Mod 100)).ToArray())
        Dim main = MainWithTerminal()
        ' HR platform 1 (the replacement's SQLite file): badge 7 is card 000007 of matricule 000012.
        OpenHrDatabase(1, "INSERT INTO SOCIETE(COD_SOC,LIB_SOC) VALUES('S1','Société Un');" &
            "INSERT INTO SERVICE(COD_SOC,COD_SRV,LIB_SRV,COD_DEP,PRD_SRV) VALUES('S1','SV1','Montage','D1','O');" &
            "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PRN_PERS,SEX_PERS,COD_NAT,ACTIVE,COD_AFF,RETR_TYPE,COD_SF,CHEF_FAM,COD_PAY,COD_DEP,COD_SRV,COD_FONC,COD_QUAL,TAUX_CONGE,COD_STATUT,COD_GRILLE,COD_GRAD,COD_ECH,REGIME)" &
            " VALUES('S1','000012','BEN ALI','Sami','M','N','O','A','R','C','N','TN','D1','SV1','F','Q',1,'S','G','G',1,'M');" &
            "INSERT INTO point_personnel(COD_SOC,MAT_PERS,NUM_CARTE) VALUES('S1','000012','000007');")
        WhenShown(Of FrmImportFromMdb)(Sub(f)
                                           f.DTP1.Value = New Date(2024, 2, 5)
                                           f.DTP2.Value = New Date(2024, 2, 6)
                                           f.CorrespondenceCheckBox.Checked = True
                                           StartTests.Click(f.BtnValider)
                                       End Sub)
        main.CMSGeneralLogDataFromMdb.PerformClick()
        Assert.That(WaitFor(Function() main.ToolStrip2.Enabled AndAlso Not main.BackgroundWorkerImportMdb.IsBusy, 20), "import done")
        Assert.That(Messages, [Is].Empty)
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(200))
        Assert.That(main.lvLogs.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text & " " & r.SubItems(3).Text).Distinct(), [Is].EqualTo({"000012 BEN ALI Sami"}), "the card is looked up as the window says")
        Assert.That(main.lvLogs.Items.Cast(Of ListViewItem).Count(Function(r) r.SubItems(8).BackColor = Color.DarkSeaGreen), [Is].EqualTo(200))
    End Sub

    <Test>
    Public Sub APntLogFileIsImportedFromTheImportWindow()
        WritePntLog(Enumerable.Range(0, 50).Select(Function(i) If(i = 0, "S1#0007#7#", "S1##99#") & "05/02/2024#" & TimeSpan.FromMinutes(480 + i).ToString("hh\:mm") & "#1"))
        Dim main = MainWithTerminal()
        WhenShown(Of FrmImport)(Sub(f) f.BeginInvoke(New Action(Sub() StartTests.Click(f.BtnValider))))
        AnswerYes()
        main.ImporterToolStripMenuItem.PerformClick()
        Assert.That(WaitFor(Function() main.ToolStrip2.Enabled AndAlso Not main.ImportFromFileBackgroundWorker.IsBusy), "import done")
        Assert.That(Messages, [Is].EqualTo({"Le nombre des lignes de pointages dans le fichier est 50." & vbCrLf & "Voulez vous continuer l'importation ?"}))
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(50))
        Assert.That(main.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("ALI BEN SALAH"))
        Assert.That(main.LblOnPnt.Text, [Is].EqualTo("50 ligne(s)"))
        Assert.That(Query("select enroll_id from TblPointages where cod_soc=? and mouchard='I' order by enroll_id", "S1").Distinct(), [Is].EqualTo({"7", "99"}))
        Assert.That(Query("select count(*) from TblPointages where mouchard='I'")(0), [Is].EqualTo(50))
    End Sub

    <Test>
    Public Sub AFileImportCanBeCancelled()
        WritePntLog(Enumerable.Range(0, 3000).Select(Function(i) "S1##7#" & New Date(2024, 1, 1).AddDays(i \ 600).ToString("dd/MM/yyyy") & "#" & TimeSpan.FromMinutes(i Mod 600).ToString("hh\:mm") & "#1"))
        Dim main = MainWithTerminal()
        ' The user clicks the link once the list has scrolled (the 21st line is read).
        AddHandler main.LblReadCount.TextChanged, Sub() If main.LblReadCount.Text = "21 ligne(s)" Then main.BeginInvoke(New Action(Sub() ClickLink(main.LinkCancelAsync)))
        WhenShown(Of FrmImport)(Sub(f) f.BeginInvoke(New Action(Sub() StartTests.Click(f.BtnValider))))
        AnswerYes()
        ' The question is answered once it is drawn, as the user reads it: it must be drawn while the import runs.
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      AddHandler f.Paint, Sub() f.DialogResult = DialogResult.Yes
                      f.Invalidate()
                      Return True
                  End Function)
        main.ImporterToolStripMenuItem.PerformClick()
        Assert.That(WaitFor(Function() Not main.ImportFromFileBackgroundWorker.IsBusy), "import stopped")
        Assert.That(Messages.Last(), [Is].EqualTo("Êtes-vous sûr que vous voulez annuler l'opération ?"))
        Dim written = CInt(Query("select count(*) from TblPointages")(0))
        Assert.That(written, [Is].InRange(21, 2999), "stopped, keeping the rows written")
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(written))
        Assert.That(main.LinkCancelAsync.Enabled, [Is].False)
    End Sub

    ''' <summary>Two punches in the main window's list, as a download leaves them.</summary>
    Private Shared Sub ListPunches(main As MainMenu)
        main.lvLogs.Items.Add("S1").SubItems.AddRange({"0007", "7", "ALI BEN SALAH", "", "05/02/2024", "08:05", "1", ""})
        main.lvLogs.Items.Add("S1").SubItems.AddRange({"0007", "7", "ALI BEN SALAH", "", "05/02/2024", "17:30", "1", ""})
    End Sub

    <Test>
    Public Sub DownloadedPunchesAreExportedToAPntLogFile()
        MySettings.Default.str_path_export = Path.Combine(Folder, "export")
        Directory.CreateDirectory(MySettings.Default.str_path_export)
        Dim main = MainWithTerminal()
        ListPunches(main)
        WhenShown(Of FrmExport)(Sub(f) f.BeginInvoke(New Action(Sub()
                                                                    StartTests.Click(f.BtnValider)
                                                                    f.Close()
                                                                End Sub)))
        main.ExporterToolStripMenuItem.PerformClick()
        Assert.That(Messages, [Is].EqualTo({"Pointages exportés avec succès"}))
        Dim files = Directory.GetFiles(MySettings.Default.str_path_export)
        Assert.That(files.Length, [Is].EqualTo(1))
        Assert.That(Path.GetFileName(files(0)), Does.StartWith("PNT-").And.Contain("-00002-"))
        Assert.That(File.ReadAllLines(files(0)), [Is].EqualTo({"S1#0007#7#05/02/2024#08:05#1", "S1#0007#7#05/02/2024#17:30#1"}))
    End Sub

    <Test>
    Public Sub DownloadedPunchesAreExportedToExcel()
        Dim main = MainWithTerminal()
        ListPunches(main)
        Dim xls = Path.Combine(Folder, "pointages.xls")
        Dim form = Forms.FrmExport
        form.Show()
        ChooseFile(xls)
        ClickLink(form.LinkExportToExcel)
        Assert.That(File.ReadAllLines(xls), [Is].EqualTo({"S1" & vbTab & "0007" & vbTab & "7" & vbTab & "05/02/2024" & vbTab & "08:05" & vbTab & "1", "S1" & vbTab & "0007" & vbTab & "7" & vbTab & "05/02/2024" & vbTab & "17:30" & vbTab & "1"}))
        Assert.That(form.LblPercentProgress.Text, [Is].EqualTo("100%"))
    End Sub

    <Test>
    Public Sub NothingIsExportedWithoutPunches()
        Dim main = MainWithTerminal()
        MySettings.Default.str_path_export = Folder
        Dim form = Forms.FrmExport
        form.Show()
        StartTests.Click(form.BtnValider)
        ClickLink(form.LinkExportToExcel)
        Assert.That(Messages, [Is].EqualTo({"Pas de pointages", "Pas de pointages"}))
        Assert.That(Directory.GetFiles(Folder, "PNT*"), [Is].Empty)
    End Sub

    <Test>
    Public Sub DownloadedPunchesAreExportedToAnAttendanceDatabaseOnce()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb)
        Dim main = MainWithTerminal()
        ListPunches(main)
        WhenShown(Of FrmExportPointagesBrut)(Sub(f) f.BeginInvoke(New Action(Sub()
                                                                                  StartTests.Click(f.BtnValider)
                                                                                  StartTests.Click(f.BtnValider)
                                                                                  f.Close()
                                                                              End Sub)))
        main.ExporterPointagesBrutToolStripMenuItem.PerformClick()
        Assert.That(Messages, [Is].EqualTo({"Exportation terminée : 2 pointage(s) exporté(s), 0 déjà existant(s), 0 illisible(s).", "Exportation terminée : 0 pointage(s) exporté(s), 2 déjà existant(s), 0 illisible(s)."}))
        Assert.That(CountCheckInOut(), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub StoredPunchesOfAPeriodAreTransferredToAnAttendanceDatabase()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb)
        Dim insert = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)"
        Execute(insert, "S1", "7", "05/02/2024", "08:05", "1", "2024036", "A")
        Execute(insert, "S1", "8", "06/02/2024", "08:10", "1", "2024037", "A")
        Execute(insert, "S1", "7", "09/02/2024", "08:00", "1", "2024040", "A")
        Dim main = MainWithTerminal()
        WhenShown(Of FrmExportPointagesBrutToDB)(Sub(f)
                                                     f.DTP1.Value = New Date(2024, 2, 5)
                                                     f.DTP2.Value = New Date(2024, 2, 6)
                                                     f.BeginInvoke(New Action(Sub()
                                                                                  StartTests.Click(f.BtnValider)
                                                                                  f.Close()
                                                                              End Sub))
                                                 End Sub)
        AnswerYes()
        main.CmdTransferToDB.PerformClick()
        Assert.That(Messages.Last(), [Is].EqualTo("Transfert terminé : 2 pointage(s) transféré(s), 0 déjà existant(s)."))
        Assert.That(CountCheckInOut(), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub DatabaseExportsCheckTheirFileAndPeriod()
        Dim main = MainWithTerminal()
        ListPunches(main)
        MySettings.Default.str_mdb_att = Path.Combine(Folder, "absent.mdb")
        Dim brut = Forms.FrmExportPointagesBrut
        brut.Show()
        StartTests.Click(brut.BtnValider)
        Dim toDb = Forms.FrmExportPointagesBrutToDB
        toDb.Show()
        StartTests.Click(toDb.BtnValider)
        MakeAttendanceMdb(MySettings.Default.str_mdb_att)
        toDb.DTP1.Value = New Date(2024, 2, 6)
        toDb.DTP2.Value = New Date(2024, 2, 5)
        StartTests.Click(toDb.BtnValider)
        toDb.DTP1.Value = New Date(2024, 2, 5)
        StartTests.Click(toDb.BtnValider)
        Assert.That(Messages, [Is].EqualTo({"Svp sélectionner un fichier base de données.", "Svp sélectionner un fichier base de données.", "Vérifier la date", "Pas de pointages pour cette période"}))
    End Sub

    <Test>
    Public Sub TheVirtualTerminalPunchesForAKnownEnrollNumberOnly()
        Dim main = MainWithTerminal()
        main.TxtID.Text = "99"
        Assert.That(main.BtnTest.Enabled, [Is].False, "unknown enroll number")
        main.TxtID.Text = "7"
        Assert.That(main.BtnTest.Enabled, [Is].True)
        StartTests.Click(main.BtnTest)
        Assert.That(main.TxtLbl.Text, [Is].EqualTo("ALI BEN SALAH"))
        Assert.That(Query("select jour from TblPointages where cod_soc=? and enroll_id=? and mouchard='V'", "S1", "7"), [Is].EqualTo({Today}))
    End Sub

    <Test>
    Public Sub TheVirtualFeedLinkFillsThePunchesFromAnAttendanceDatabase()
        Dim mdb = Path.Combine(Folder, "att2000.mdb")
        MakeAttendanceMdb(mdb, Today.AddHours(8), Today.AddHours(17))
        Dim main = MainWithTerminal()
        WhenShown(Of FrmAlimentationDB)(Sub(f) f.BeginInvoke(New Action(Sub()
                                                                            StartTests.Click(f.BtnValider)
                                                                            f.Close()
                                                                        End Sub)))
        AnswerYes()
        ClickLink(main.LinkLabel1)
        Assert.That(Messages.Last(), [Is].EqualTo("Alimentation terminée : 2 pointage(s) ajouté(s), 0 déjà existant(s), 0 badge(s) inconnu(s)."))
        Assert.That(Query("select count(*) from TblPointages where cod_soc=? and enroll_id=? and jour=?", "S1", "7", Today)(0), [Is].EqualTo(2))
    End Sub

    ''' <summary>Answers the next folder dialog with the folder.</summary>
    Private Shared Sub ChooseFolder(folder As String)
        WhenShown(Function(f)
                      Dim owner = f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)?.GetValue(f)
                      If TypeOf owner IsNot FolderBrowserDialog Then Return False
                      DirectCast(owner, FolderBrowserDialog).SelectedPath = folder
                      f.DialogResult = DialogResult.OK
                      Return True
                  End Function)
    End Sub

    <Test>
    Public Sub FingerprintsAreCopiedFromOneTerminalToAnotherAndThroughAFile()
        Dim f = TransferWindow("USER|7|ALI|123|0|1|555", "TEMPLATE|7|0|1|TPL7A")
        StartTests.Click(f.BtnDownload)
        Assert.That(f.lvDownload.Items.Count, [Is].EqualTo(1))
        Assert.That(f.lvDownload.Items(0).SubItems(3).Text, [Is].EqualTo("TPL7A"))
        ConnectTo(f, "127.0.0.2")
        StartTests.Click(f.BtnUpload)
        Assert.That(Messages.Last(), [Is].EqualTo("Empreintes envoyées avec succès, Total : 1"))
        Dim target = File.ReadAllText(Path.Combine(Folder, "terminals", "127.0.0.2.txt"))
        Assert.That(target, Does.Contain("USER|7|ALI|123|0|1|555").And.Contain("TEMPLATE|7|0|1|TPL7A"))
        ChooseFolder(Folder)
        StartTests.Click(f.BtnExport)
        Dim fp = Directory.GetFiles(Folder, "FP-*.log")
        Assert.That(fp.Length, [Is].EqualTo(1), String.Join("|", Messages))
        Assert.That(File.ReadAllLines(fp(0)), [Is].EqualTo({"7#ALI#0#TPL7A#0#123#Oui#1#555"}))
        f.lvDownload.Items.Clear()
        ChooseFile(fp(0))
        StartTests.Click(f.BtnImport)
        Assert.That(f.lvDownload.Items.Count, [Is].EqualTo(1))
        Assert.That(f.lvDownload.Items(0).Checked, [Is].True)
    End Sub

    <Test>
    Public Sub FingerprintTransferNeedsAnAddressAndAConnectedTerminal()
        Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", Folder)
        Dim main = MainWithTerminal()
        Dim f = Forms.FrmTransferFingerPrint
        f.Show()
        f.TxtIP.Text = ""
        StartTests.Click(f.SplitBtnConnect)
        StartTests.Click(f.BtnDownload)
        f.TxtIP.Text = "127.0.0.1"
        f.TxtPort.Text = "4370"
        StartTests.Click(f.SplitBtnConnect)
        StartTests.Click(f.BtnExport)
        Assert.That(Messages, [Is].EqualTo({"Adresse IP et le port ne peut pas être nulle", "S'il vous plaît connecter d'abord la machine", "Pas de connexion avec la machine,Code d'erreur = -2", "Pas de données"}))
    End Sub

    ''' <summary>Opens the transfer window connected to the terminal file 127.0.0.1 with these lines; 127.0.0.2 is an empty terminal.</summary>
    Private Function TransferWindow(ParamArray terminalLines() As String) As FrmTransferFingerPrint
        Dim terminals = Path.Combine(Folder, "terminals")
        Directory.CreateDirectory(terminals)
        Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", terminals)
        File.WriteAllLines(Path.Combine(terminals, "127.0.0.1.txt"), terminalLines)
        File.WriteAllLines(Path.Combine(terminals, "127.0.0.2.txt"), {"SerialNumber=B"})
        Dim main = MainWithTerminal()
        Dim f = Forms.FrmTransferFingerPrint
        f.Show()
        f.TxtIP.Text = "127.0.0.1"
        f.TxtPort.Text = "4370"
        StartTests.Click(f.SplitBtnConnect)
        Assert.That(f.SplitBtnConnect.Text, [Is].EqualTo("Connectée"), String.Join("|", Messages))
        Return f
    End Function

    Private Shared Sub ConnectTo(f As FrmTransferFingerPrint, address As String)
        StartTests.Click(f.SplitBtnConnect)
        f.TxtIP.Text = address
        StartTests.Click(f.SplitBtnConnect)
        Assert.That(f.SplitBtnConnect.Text, [Is].EqualTo("Connectée"), String.Join("|", Messages))
    End Sub

    <Test>
    Public Sub FingerprintUploadSendsTheEnrollNumberAsItIs()
        Dim f = TransferWindow("USER|007|ALI|123|0|1|555", "TEMPLATE|007|0|1|TPL7A")
        StartTests.Click(f.BtnDownload)
        ConnectTo(f, "127.0.0.2")
        StartTests.Click(f.BtnUpload)
        Assert.That(Messages.Last(), [Is].EqualTo("Empreintes envoyées avec succès, Total : 1"))
        Assert.That(File.ReadAllLines(Path.Combine(Folder, "terminals", "127.0.0.2.txt")), [Is].EqualTo({"SerialNumber=B", "USER|007|ALI|123|0|1|555", "TEMPLATE|007|0|1|TPL7A"}))
    End Sub

    <Test>
    Public Sub FingerprintUploadStopsAtARowWithAFieldThatIsNotANumberAndReenablesTheTerminal()
        Dim f = TransferWindow()
        ConnectTo(f, "127.0.0.2")
        Dim fp = Path.Combine(Folder, "FP-edited.log")
        File.WriteAllLines(fp, {"8#SAMI#0#TPL8A#0#456#Oui#1#888", "9#MONA#x#TPL9A#0#789#Oui#1#999"})
        ChooseFile(fp)
        StartTests.Click(f.BtnImport)
        Assert.That(f.lvDownload.Items.Count, [Is].EqualTo(2), String.Join("|", Messages))
        StartTests.Click(f.BtnUpload)
        Assert.That(Messages, Has.Count.EqualTo(1).And.None.StartWith("Empreintes envoyées"), "the bad row is reported, not the success")
        Assert.That(GetType(zkemkeeper.CZKEM).GetField("deviceEnabled", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f.axCZKEM1), [Is].True, "terminal enabled again")
        Assert.That(f.Cursor, [Is].EqualTo(Cursors.Default))
        Assert.That(File.ReadAllLines(Path.Combine(Folder, "terminals", "127.0.0.2.txt")), [Is].EqualTo({"SerialNumber=B", "USER|8|SAMI|456|0|1|888", "TEMPLATE|8|0|1|TPL8A"}), "rows before the bad one stay written")
    End Sub
End Class
