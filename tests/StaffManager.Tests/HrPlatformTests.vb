Imports System.IO
Imports Mono.Data.Sqlite
Imports StaffManager.My

''' <summary>
''' HR platforms 1 (Priteno Soft) and 2 (Cedar Systems): the Oracle HR database is the replacement's SQLite
''' file made from stubs/OracleClient/platformN.sql, opened by the program's own EstablishORAConnection.
''' </summary>
<TestFixture>
Public Class HrPlatformTests
    Inherits TestBase

    Private Const Platform1Rows As String =
        "INSERT INTO SOCIETE(COD_SOC,LIB_SOC) VALUES('S1','Société Un');" &
        "INSERT INTO DEPARTEMENT(COD_SOC,COD_DEP,LIB_DEP,PRD_DEP) VALUES('S1','D1','Production','O');" &
        "INSERT INTO SERVICE(COD_SOC,COD_SRV,LIB_SRV,COD_DEP,PRD_SRV) VALUES('S1','SV1','Montage','D1','O');" &
        "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PRN_PERS,SEX_PERS,COD_NAT,ACTIVE,COD_AFF,RETR_TYPE,COD_SF,CHEF_FAM,COD_PAY,COD_DEP,COD_SRV,COD_FONC,COD_QUAL,TAUX_CONGE,COD_STATUT,COD_GRILLE,COD_GRAD,COD_ECH,REGIME)" &
        " VALUES('S1','000012','BEN ALI','Sami','M','N','O','A','R','C','N','TN','D1','SV1','F','Q',1,'S','G','G',1,'M');" &
        "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PRN_PERS,SEX_PERS,COD_NAT,ACTIVE,COD_AFF,RETR_TYPE,COD_SF,CHEF_FAM,COD_PAY,COD_DEP,COD_SRV,COD_FONC,COD_QUAL,TAUX_CONGE,COD_STATUT,COD_GRILLE,COD_GRAD,COD_ECH,REGIME)" &
        " VALUES('S1','000077','PARTI','Omar','M','N','N','A','R','C','N','TN','D1','SV1','F','Q',1,'S','G','G',1,'M');" &
        "INSERT INTO point_personnel(COD_SOC,MAT_PERS,NUM_CARTE) VALUES('S1','000012','000901');" &
        "INSERT INTO point_personnel(COD_SOC,MAT_PERS,NUM_CARTE) VALUES('S1','000077','000902');"

    Private Const Platform2Rows As String =
        "INSERT INTO SOCIETE(COD_SOC,LIB_SOC) VALUES('C2','Cèdre');" &
        "INSERT INTO DEPARTEMENT(COD_SOC,COD_DEPT,LIB_DEPT) VALUES('C2','D1','Atelier');" &
        "INSERT INTO SERVICE(COD_SOC,COD_SERV,LIB_SERV,COD_DEPT) VALUES('C2','SV1','Coupe','D1');" &
        "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PREN_PERS,SEXE,COD_DEPT,COD_SERV,COD_REG,ACTIVE) VALUES('C2','000034','HAMDI','Lina','F','D1','SV1','R1','A');" &
        "INSERT INTO PERS_CARTE(COD_SOC,MAT_PERS,N_CARTE) VALUES('C2','000034',34);"

    Private Shared Function HrQuery(sql As String) As List(Of Object)
        Dim result As New List(Of Object)
        Using command As New System.Data.OracleClient.OracleCommand()
            command.Connection = ClassCon.sqlORA
            command.CommandText = sql
            Dim reader = command.ExecuteReader()
            While reader.Read()
                result.Add(reader(0))
            End While
            reader.Close()
        End Using
        Return result
    End Function

    <TearDown>
    Public Sub CloseHr()
        ClassCon.sqlORA.Close()
    End Sub

    ''' <summary>A terminal device row as FrmDevice saves it, loaded into MainMenu's device list.</summary>
    Private Sub AddDevice(company As String)
        Execute("Insert into TblDevices(ID_DEV,LIB_DEV,TYPE_DEV,IP_DEV,PORT_DEV,COLOR_DEV,AUTO_CNX,AUTO_LOGDATA,COD_SOC) values(?,?,?,?,?,?,?,?,?)",
                1, "Entrée", "TFT", "127.0.0.1", "4370", "255128000", "False", "False", company)
        Forms.MainMenu.Show()
        Forms.MainMenu.Load_Devices()
    End Sub

    <Test>
    Public Sub ChoosingPritenoAtLoginOpensTheHrDatabase()
        OpenHrDatabase(1, Platform1Rows)
        ClassCon.sqlORA.Close()
        MySettings.Default.plat_form = "0"
        Dim login = Forms.LoginForm
        login.Show()
        WaitFor(Function() login.CmbUsername.Items.Count > 0, 5)
        login.CmbPlatform.SelectedIndex = 1
        Assert.That(ClassCon.sqlORA.State, [Is].EqualTo(ConnectionState.Open))
        login.CmbUsername.Text = "admin"
        login.PasswordTextBox.Text = "ADMIN"
        StartTests.Click(login.CmdOK)
        Assert.That(WaitFor(Function() Forms.MainMenu.Visible, 10), "main window shown")
        Assert.That(Forms.MainMenu.LblPlatform.Text, [Is].EqualTo("Priteno Soft"))
        Assert.That(MySettings.Default.plat_form, [Is].EqualTo("1"))
        Assert.That(ClassCon.sqlORA.State, [Is].EqualTo(ConnectionState.Open))
    End Sub

    ''' <summary>Opens FrmImport on a PNT log file in the import folder, with the company code typed in.</summary>
    Private Function OpenLogImport(company As String, ParamArray lines() As String) As FrmImport
        Dim importDir = Path.Combine(Folder, "importDir")
        Directory.CreateDirectory(importDir)
        File.WriteAllLines(Path.Combine(importDir, "PNT20240205.log"), lines)
        MySettings.Default.str_path_import = importDir
        Dim dialog = Forms.FrmImport
        dialog.Show()
        dialog.TxtImportEmplacement.Text = importDir
        dialog.TxtCodCmp.Text = company
        Return dialog
    End Function

    ''' <summary>Confirms the import and waits for MainMenu's worker to list every line.</summary>
    Private Sub RunLogImport(dialog As FrmImport, lineCount As Integer)
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      f.DialogResult = DialogResult.Yes
                      Return True
                  End Function)
        StartTests.Click(dialog.BtnValider)
        Dim menu = Forms.MainMenu
        Assert.That(WaitFor(Function() Not menu.ImportFromFileBackgroundWorker.IsBusy AndAlso menu.lvLogs.Items.Count = lineCount, 20))
    End Sub

    <Test>
    Public Sub FrmImportFindsTheCompanyAndWritesPunchesToPointBrut()
        OpenHrDatabase(1, Platform1Rows)
        AddDevice("S1")
        Dim dialog = OpenLogImport("S1", "S1#000012#12#05/02/2024#08:05#Entrée", "S1#000012#12#05/02/2024#17:40#Entrée")
        Assert.That(dialog.LblCompany.Text, [Is].EqualTo("Société Un"))
        dialog.TxtCodCmp.Text = "S9"
        Assert.That(dialog.LblCompany.Text, [Is].Empty)
        dialog.TxtCodCmp.Text = "S1"
        RunLogImport(dialog, 2)
        Dim menu = Forms.MainMenu
        Assert.That(menu.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("BEN ALI Sami"))
        Assert.That(menu.lvLogs.Items(0).SubItems(4).Text, [Is].EqualTo("Montage"))
        Assert.That(HrQuery("select HEURE from POINT_BRUT where COD_SOC='S1' and NUM_CARTE='12' and JOUR between '05/02/2024' and '05/02/2024' order by HEURE"),
                    [Is].EqualTo({"08:05", "17:40"}))
    End Sub

    <Test>
    Public Sub FrmImportOnCedarWritesPointerIndAndRefusesALineWithNoCompany()
        OpenHrDatabase(2, Platform2Rows)
        AddDevice("C2")
        Dim dialog = OpenLogImport("C2", "C2#000034#34#05/02/2024#08:05#Entrée", "##35#05/02/2024#08:06#Entrée")
        Assert.That(dialog.LblCompany.Text, [Is].EqualTo("Cèdre"))
        RunLogImport(dialog, 2)
        Dim menu = Forms.MainMenu
        Assert.That(menu.lvLogs.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text), [Is].EqualTo({"HAMDI Lina", ""}), "an empty code matches no one")
        Assert.That(menu.lvLogs.Items(1).SubItems(8).BackColor, [Is].EqualTo(Color.Salmon), "an empty company is NULL, which COD_SOC refuses")
        Assert.That(HrQuery("select COD_SOC||' '||MAT_PERS||' '||H_POINT||':'||MIN_POINT||' '||DAYS||'/'||MONTHS||'/'||YEARS||' '||COD_REG from POINTER_IND"),
                    [Is].EqualTo({"C2 000034 08:05 05/02/24 R1"}))
    End Sub

    ''' <summary>Imports a terminal's USB .dat file as a user does: the device's menu, then the file dialog.</summary>
    Private Sub ImportUsbFile(ParamArray lines() As String)
        Dim dat = Path.Combine(Folder, "1_attlog.dat")
        File.WriteAllLines(dat, lines)
        Dim menu = Forms.MainMenu
        menu.ListDevicesConnection.Items(0).Selected = True
        GetType(ToolStripDropDown).GetMethod("OnOpening", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(menu.CMS, {New ComponentModel.CancelEventArgs()})
        WhenShown(Function(f)
                      If f.GetType().Name <> "DialogForm" Then Return False
                      Dim name = AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                      name.Text = dat
                      StartTests.Click(CType(f.AcceptButton, Control))
                      Return True
                  End Function)
        menu.CMSGeneralLogDataFromUSB.PerformClick()
        Assert.That(WaitFor(Function() Not menu.ImportUSBBackgroundWorker.IsBusy AndAlso menu.ToolStrip2.Enabled, 20), "import finished")
    End Sub

    ''' <summary>A line of a terminal's USB attendance file: badge on 9 columns, then date and time.</summary>
    Private Shared Function UsbLine(badge As String, stamp As String) As String
        Return badge.PadLeft(9) & vbTab & stamp & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0"
    End Function

    <Test>
    Public Sub UsbImportOnCedarFindsTheCardAndWritesPointerInd()
        OpenHrDatabase(2, Platform2Rows)
        AddDevice("C2")
        ImportUsbFile(UsbLine("34", "2024-02-05 08:05:00"), UsbLine("34", "2024-02-05 17:40:00"))
        Dim menu = Forms.MainMenu
        Assert.That(menu.lvLogs.Items.Count, [Is].EqualTo(2))
        Assert.That(menu.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("HAMDI Lina"))
        Assert.That(menu.lvLogs.Items(0).SubItems(4).Text, [Is].EqualTo("Coupe"))
        Assert.That(HrQuery("select H_POINT||':'||MIN_POINT from POINTER_IND where COD_SOC='C2' and MAT_PERS='000034' and DAYS='05' and MONTHS='02' and YEARS='24' and N_CARTE=34 and NAT_POINT is null and ETAT_IND='I' and COD_REG='R1' order by H_POINT"),
                    [Is].EqualTo({"08:05", "17:40"}))
    End Sub

    Private Const Platform1Punches As String =
        "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S1','12','2024-02-05','08:05','1');" &
        "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S1','12','2024-02-05','17:40','1');" &
        "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S1','12','2024-02-07','07:58','1');" &
        "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S1','12','2024-03-01','08:00','1');" &
        "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S1','77','2024-02-05','09:00','1');"

    <Test>
    Public Sub PritenoRawPunchReportListsThePeriodAndPrints()
        OpenHrDatabase(1, Platform1Rows & Platform1Punches)
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "S1", "Société Un")
        Dim report = Forms.FrmPointagesBrutPriteno
        report.Show()
        Assert.That(report.CmbPersonnel.Items.Cast(Of Object).Select(Function(o) o.ToString()), [Is].EqualTo({"BEN ALI Sami"}), "active staff only")
        Assert.That(report.CmbDepartement.Text, [Is].EqualTo("Production"))
        report.DTP1.Value = New Date(2024, 2, 1)
        report.DTP2.Value = New Date(2024, 2, 29)
        report.PgtsRDB.Checked = True
        report.CheckBox1.Checked = False
        report.CheckBox2.Checked = False
        report.CheckBox3.Checked = True
        report.CheckBox4.Checked = False
        Forms.MainMenu.LblCompany.Tag = "S1"
        WhenShown(Of FrmAddServiceOracle)(Sub(f)
                                              Assert.That(f.TblServicesDataGridView.RowCount, [Is].EqualTo(1))
                                              GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.TblServicesDataGridView, {EventArgs.Empty})
                                          End Sub)
        StartTests.Click(report.BtnService)
        Assert.That(report.BtnService.Text, [Is].EqualTo("Montage"))
        StartTests.Click(report.BtnSearch)
        Dim rows = report.EnrollPntDataSet.Tables("TblPointBrut").Select("cod_soc='S1'", "jour")
        Assert.That(rows.Select(Function(r) CStr(r("point_brut"))), [Is].EqualTo({"08:05 17:40", "07:58"}))
        Assert.That(rows.Select(Function(r) CStr(r("lib_srv"))).Distinct(), [Is].EqualTo({"Montage"}))
        Dim printed As Integer = -1
        WhenShown(Of FrmReportPointagesBrutPriteno)(Sub(f)
                                                        printed = f.TblPointBrutBindingSource.Count
                                                        f.Close()
                                                    End Sub)
        StartTests.Click(report.CmdPrint)
        Assert.That(printed, [Is].EqualTo(2))
        report.CheckBox4.Checked = True
        StartTests.Click(report.BtnSearch)
        Assert.That(report.EnrollPntDataSet.Tables("TblPointBrut").Select("cod_soc='S1'", "jour").Select(Function(r) CStr(r("ent1")) & "-" & CStr(r("srt1"))), [Is].EqualTo({"08:05-17:40", "07:58-"}))
        printed = -1
        WhenShown(Of FrmReportPointagesBrutPritenoSingle)(Sub(f)
                                                              printed = f.TblPointBrutBindingSource.Count
                                                              f.Close()
                                                          End Sub)
        StartTests.Click(report.CmdPrint)
        Assert.That(printed, [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub PritenoReportSearchesTheCompanyPickedInMultiCompanyMode()
        OpenHrDatabase(1, Platform1Rows &
            "INSERT INTO SOCIETE(COD_SOC,LIB_SOC) VALUES('S2','Société Deux');" &
            "INSERT INTO DEPARTEMENT(COD_SOC,COD_DEP,LIB_DEP,PRD_DEP) VALUES('S2','D3','Dépôt','O');" &
            "INSERT INTO SERVICE(COD_SOC,COD_SRV,LIB_SRV,COD_DEP,PRD_SRV) VALUES('S2','SV9','Quai','D3','O');" &
            "INSERT INTO SERVICE(COD_SOC,COD_SRV,LIB_SRV,COD_DEP,PRD_SRV) VALUES('S2','SV8','Tri','D3','O');" &
            Platform1Rows.Split(";"c)(3).Replace("'S1','000012','BEN ALI','Sami'", "'S2','000050','KARRAY','Mehdi'").Replace("'D1','SV1'", "'D3','SV9'") & ";" &
            Platform1Rows.Split(";"c)(3).Replace("'S1','000012','BEN ALI','Sami'", "'S2','000051','MASMOUDI','Rim'").Replace("'D1','SV1'", "'D3','SV9'") & ";" &
            "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S2','50','2024-02-05','09:00','1');" &
            "INSERT INTO POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT) VALUES('S2','51','2024-02-05','09:05','1');")
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "S1", "Société Un")
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", "S2", "Société Deux")
        MySettings.Default.multi_cmp_mode = True
        Dim report = Forms.FrmPointagesBrutPriteno
        report.Show()
        Assert.That(report.CmbCompany.Text, [Is].EqualTo("Société Un"), "the company shown as opened")
        report.CmbCompany.SelectedIndex = report.CmbCompany.FindStringExact("Société Deux")
        Assert.That(report.CmbDepartement.Text, [Is].EqualTo("Dépôt"))
        Assert.That(report.CmbPersonnel.Text, [Is].EqualTo("KARRAY Mehdi"))
        report.DTP1.Value = New Date(2024, 2, 1)
        report.DTP2.Value = New Date(2024, 2, 29)
        report.PgtsRDB.Checked = True
        report.CheckBox1.Checked = False
        report.CheckBox3.Checked = False
        StartTests.Click(report.BtnSearch)
        Assert.That(report.EnrollPntDataSet.Tables("TblPointBrut").Select().Select(Function(r) CStr(r("mat_pers"))), [Is].EqualTo({"000050"}))
        Dim listed As String() = Nothing
        WhenShown(Of FrmAddServiceOracle)(Sub(f)
                                              listed = f.TblServicesDataGridView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
                                              f.Close()
                                          End Sub)
        StartTests.Click(report.BtnService)
        Assert.That(listed, [Is].EquivalentTo({"Quai", "Tri"}))
    End Sub

    <Test>
    Public Sub PritenoIndividualSheetShowsOnePersonsDays()
        OpenHrDatabase(1, Platform1Rows & Platform1Punches)
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "S1", "Société Un")
        Forms.MainMenu.LblCompany.Tag = "S1"
        Dim filter = Forms.FrmFilterReportIndivPntPriteno
        filter.Show()
        Assert.That(filter.CmbPersonnel.Text, [Is].EqualTo("BEN ALI Sami"))
        Assert.That(filter.CmbPersonnel.Tag, [Is].EqualTo("000012"))
        filter.DTP1.Value = New Date(2024, 2, 1)
        filter.DTP2.Value = New Date(2024, 2, 29)
        filter.PgtsRDB.Checked = True
        Dim shown As String() = Nothing
        WhenShown(Of FrmReportIndivPntPriteno)(Sub(f)
                                                   shown = f.EnrollPntDataSet.Tables("V_PointBrut").Select("cod_soc='S1'", "JOUR").Select(Function(r) CStr(r("point_brut"))).ToArray()
                                                   f.Close()
                                               End Sub)
        StartTests.Click(filter.BtnValider)
        Assert.That(shown, [Is].EqualTo({" 08:05 17:40", " 07:58"}))
    End Sub

    <Test>
    Public Sub PritenoIndividualSheetTellsNamesakesApartAndOpensWithNoStaff()
        OpenHrDatabase(1, Platform1Rows &
            "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PRN_PERS,SEX_PERS,COD_NAT,ACTIVE,COD_AFF,RETR_TYPE,COD_SF,CHEF_FAM,COD_PAY,COD_DEP,COD_SRV,COD_FONC,COD_QUAL,TAUX_CONGE,COD_STATUT,COD_GRILLE,COD_GRAD,COD_ECH,REGIME)" &
            " VALUES('S1','000099','BEN ALI','Sami','M','N','O','A','R','C','N','TN','D1','SV1','F','Q',1,'S','G','G',1,'M');")
        Forms.MainMenu.LblCompany.Tag = "S1"
        Dim filter = Forms.FrmFilterReportIndivPntPriteno
        filter.Show()
        Dim tags As New List(Of String)
        For i = 0 To 1
            filter.CmbPersonnel.SelectedIndex = i
            tags.Add(CStr(filter.CmbPersonnel.Tag))
        Next
        Assert.That(tags, [Is].EquivalentTo({"000012", "000099"}), "each of two namesakes is searched with his own matricule")
        filter.Close()
        Forms.MainMenu.LblCompany.Tag = "S2"
        Dim failure As Exception = Nothing
        Dim onFailure As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        AddHandler System.Windows.Forms.Application.ThreadException, onFailure
        Forms.FrmFilterReportIndivPntPriteno.Show()
        RemoveHandler System.Windows.Forms.Application.ThreadException, onFailure
        Assert.That(failure, [Is].Null, "a company with no active staff")
    End Sub

    ''' <summary>Platform 2's detailed report opened for company C2 (the first of two, multi-company mode) on February 2024's clock-ins, its department as shown.</summary>
    Private Shared Function OpenCedarReport() As FrmPointagesBrutSolleRel
        Execute("Update TblSociete set cod_soc=?,Lib_Soc=?", "C2", "Cèdre")
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", "C3", "Érable")
        MySettings.Default.multi_cmp_mode = True
        Dim report = Forms.FrmPointagesBrutSolleRel
        report.Show()
        Assert.That(report.CmbCompany.Text, [Is].EqualTo("Cèdre"))
        Assert.That(report.CmbDepartement.Text, [Is].EqualTo("Atelier"))
        report.DTP1.Value = New Date(2024, 2, 1)
        report.DTP2.Value = New Date(2024, 2, 29)
        report.PgtsRDB.Checked = True
        Return report
    End Function

    <Test>
    Public Sub CedarRawPunchReportListsOnePersonAndPrints()
        OpenHrDatabase(2, Platform2Rows &
            "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PREN_PERS,SEXE,COD_DEPT,COD_SERV,ACTIVE) VALUES('C2','000035','TRABELSI','Nour','F','D1','SV1','A');" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000034','08','05','05','02','24',34);" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000034','17','40','05','02','24',34);" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000034','08','00','01','03','24',34);" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000035','09','00','05','02','24',35);")
        Dim report = OpenCedarReport()
        report.CheckBox3.Checked = False
        report.CheckBox4.Checked = False
        StartTests.Click(report.BtnSearch)
        Dim rows = report.EnrollPntDataSet.Tables("TblPointBrut").Select("cod_soc='C2'", "jour")
        Assert.That(rows.Select(Function(r) CStr(r("mat_pers")) & " " & CStr(r("point_brut"))), [Is].EqualTo({"000034 08:05 17:40"}))
        Dim printed As Integer = -1
        WhenShown(Of FrmReportPointagesBrutSolleRel)(Sub(f)
                                                         printed = f.TblPointBrutBindingSource.Count
                                                         f.Close()
                                                     End Sub)
        StartTests.Click(report.CmdPrint)
        Assert.That(printed, [Is].EqualTo(1))
        report.CheckBox4.Checked = True
        StartTests.Click(report.BtnSearch)
        printed = -1
        WhenShown(Of FrmReportPointagesBrutSolleRelSingle)(Sub(f)
                                                               printed = f.TblPointBrutBindingSource.Count
                                                               f.Close()
                                                           End Sub)
        StartTests.Click(report.CmdPrint)
        Assert.That(printed, [Is].EqualTo(1))
        Assert.That(report.EnrollPntDataSet.Tables("TblPointBrut").Select("cod_soc='C2'").Select(Function(r) CStr(r("ent1")) & "-" & CStr(r("srt1"))), [Is].EqualTo({"08:05-17:40"}))
    End Sub

    <Test>
    Public Sub CedarReportPicksAServiceOfTheDepartmentShown()
        OpenHrDatabase(2, Platform2Rows &
            "INSERT INTO DEPARTEMENT(COD_SOC,COD_DEPT,LIB_DEPT) VALUES('C2','D2','Magasin');" &
            "INSERT INTO SERVICE(COD_SOC,COD_SERV,LIB_SERV,COD_DEPT) VALUES('C2','SV2','Stock','D2');" &
            "INSERT INTO SERVICE(COD_SOC,COD_SERV,LIB_SERV,COD_DEPT) VALUES('C2','SV3','Quai','D2');" &
            "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PREN_PERS,SEXE,COD_DEPT,COD_SERV,ACTIVE) VALUES('C2','000035','AMRI','Nour','F','D2','SV2','A');" &
            "INSERT INTO PERSONNEL(COD_SOC,MAT_PERS,NOM_PERS,PREN_PERS,SEXE,COD_DEPT,COD_SERV,ACTIVE) VALUES('C2','000036','SAIDI','Anis','M','D2','SV3','A');" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000034','08','05','05','02','24',34);" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000035','09','00','05','02','24',35);" &
            "INSERT INTO POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE) VALUES('C2','000036','09','10','05','02','24',36);")
        Dim report = OpenCedarReport()
        report.CheckBox1.Checked = False
        report.CheckBox2.Checked = False
        report.CheckBox3.Checked = True
        report.CheckBox4.Checked = False
        Dim listed As String() = Nothing
        WhenShown(Of FrmAddServiceOracle)(Sub(f)
                                              listed = f.TblServicesDataGridView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
                                              GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.TblServicesDataGridView, {EventArgs.Empty})
                                              f.Close()
                                          End Sub)
        StartTests.Click(report.BtnService)
        Assert.That(listed, [Is].EqualTo({"Coupe"}))
        Assert.That(report.BtnService.Text, [Is].EqualTo("Coupe"))
        StartTests.Click(report.BtnSearch)
        Assert.That(report.EnrollPntDataSet.Tables("TblPointBrut").Select("cod_soc='C2'").Select(Function(r) CStr(r("mat_pers"))), [Is].EqualTo({"000034"}))
    End Sub

    <Test>
    Public Sub PritenoCardLookupKeepsOracleRules()
        OpenHrDatabase(1, Platform1Rows &
            "INSERT INTO point_personnel(COD_SOC,MAT_PERS,NUM_CARTE) VALUES('S1','000012','000903');" &
            "INSERT INTO point_personnel(COD_SOC,MAT_PERS,NUM_CARTE) VALUES('S2','000099','000903');" &
            Platform1Rows.Split(";"c)(3).Replace("'S1','000012','BEN ALI','Sami'", "'S2','000099','AUTRE','Ali'") & ";")
        MySettings.Default.corresp_mat_pers = True
        MySettings.Default.disabled_pers = True
        AddDevice("S1")
        ImportUsbFile(UsbLine("901", "2024-02-05 08:05:00"), UsbLine("902", "2024-02-05 08:06:00"), UsbLine("903", "2024-02-05 08:07:00"),
                      UsbLine("904", "2024-02-05 08:08:00"), UsbLine("901", "2024-02-05 08:05:00"))
        Dim menu = Forms.MainMenu
        Assert.That(menu.lvLogs.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text),
                    [Is].EqualTo({"BEN ALI Sami", "", "BEN ALI Sami", "", "BEN ALI Sami"}), "inactive card 902 and unknown 904 find no one; rownum=1 keeps the first row of card 903")
        Assert.That(menu.lvLogs.Items(4).SubItems(8).BackColor, [Is].EqualTo(Color.Salmon), "the same punch again breaks the key")
        Assert.That(HrQuery("select NUM_CARTE from POINT_BRUT where JOUR between '01/02/2024' and '29/02/2024' and REF='0' and IND=0 order by HEURE"),
                    [Is].EqualTo({"901", "902", "903", "904"}))
        Assert.That(HrQuery("select JOUR from POINT_BRUT where NUM_CARTE='901'"), [Is].EqualTo({New Date(2024, 2, 5)}))
    End Sub

    <Test>
    Public Sub AMissingHrTableIsExplainedInFrench()
        OpenHrDatabase(0, "CREATE TABLE OTHER(X TEXT);")
        MySettings.Default.plat_form = "1"
        Forms.MainMenu.Show()
        Forms.MainMenu.CmdPointages.PerformClick()
        Assert.That(Messages, Does.Contain("Table ou vue inexistante,Il ne faut pas hésiter à demander de l'aide technique,Merci"))
    End Sub

    ''' <summary>Connects the device of the company to its terminal file (the zkemkeeper stand-in) from the device's menu.</summary>
    Private Function ConnectTerminal(company As String, ParamArray lines() As String) As String
        MySettings.Default.str_ctr_ping = "str_ctr_ping"
        Dim terminals = Path.Combine(Folder, "terminals")
        Directory.CreateDirectory(terminals)
        Dim terminal = Path.Combine(terminals, "127.0.0.1.txt")
        File.WriteAllLines(terminal, {"SerialNumber=T1"}.Concat(lines))
        Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", terminals)
        AddDevice(company)
        Dim menu = Forms.MainMenu
        menu.ListDevicesConnection.Items(0).Selected = True
        GetType(ToolStripDropDown).GetMethod("OnOpening", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(menu.CMS, {New ComponentModel.CancelEventArgs()})
        menu.SplitCMSConnect.PerformClick()
        Assert.That(menu.ListDevicesConnection.Items(0).SubItems(1).Text, [Is].EqualTo("Connectée"))
        Return terminal
    End Function

    <Test>
    Public Sub TerminalDownloadOnPritenoWritesPointBrut()
        OpenHrDatabase(1, Platform1Rows)
        MySettings.Default.loading_enroll_read = Nothing
        Try
            ConnectTerminal("S1", "LOG|12|1|0|2024-02-05 08:05:00|0", "LOG|12|1|1|2024-02-05 17:40:00|0", "LOG|55|1|0|2024-02-05 08:10:00|0")
            Dim menu = Forms.MainMenu
            menu.CMSGeneralLogData.PerformClick()
            Assert.That(WaitFor(Function() Not menu.BackgroundWorker1.IsBusy AndAlso menu.lvLogs.Items.Count = 3, 20), "download finished")
            Assert.That(menu.lvLogs.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text), [Is].EqualTo({"BEN ALI Sami", "BEN ALI Sami", ""}))
            Assert.That(HrQuery("select NUM_CARTE||' '||HEURE from POINT_BRUT where COD_SOC='S1' and JOUR='05/02/2024' order by HEURE"),
                        [Is].EqualTo({"12 08:05", "55 08:10", "12 17:40"}))
            menu.SplitCMSConnect.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", Nothing)
        End Try
    End Sub

    ''' <summary>Each of the 20 download slots, for both kinds of terminal, writes the punch with the staff member's COD_REG.</summary>
    <Test>
    Public Sub TerminalDownloadsOnCedarKeepTheRegimeOfEachPunch()
        OpenHrDatabase(2, Platform2Rows)
        DownloadFromEverySlot("C2", 34)
        Assert.That(HrQuery("select H_POINT||':'||MIN_POINT from POINTER_IND where COD_SOC='C2' and MAT_PERS='000034' order by 1"),
                    [Is].EqualTo({"08", "09"}.SelectMany(Function(h) Enumerable.Range(1, 20).Select(Function(m) h & ":" & m.ToString("00")))))
        Assert.That(HrQuery("select H_POINT||':'||MIN_POINT from POINTER_IND where COD_REG is null or COD_REG<>'R1' order by 1"), [Is].Empty)
    End Sub

    <Test>
    Public Sub LivePunchOnCedarIsWrittenToPointerInd()
        OpenHrDatabase(2, Platform2Rows)
        Try
            Dim terminal = ConnectTerminal("C2")
            File.AppendAllLines(terminal, {"LOG|34|1|0|2024-02-05 08:05:00|0"})
            Dim menu = Forms.MainMenu
            Assert.That(WaitFor(Function() menu.lvLogs.Items.Count = 1, 10), "punch shown")
            Assert.That(menu.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("HAMDI Lina"))
            Assert.That(HrQuery("select MAT_PERS||' '||H_POINT||':'||MIN_POINT||' '||DAYS||'/'||MONTHS||'/'||YEARS||' '||COD_REG from POINTER_IND where COD_SOC='C2'"),
                        [Is].EqualTo({"000034 08:05 05/02/24 R1"}))
            menu.SplitCMSConnect.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", Nothing)
        End Try
    End Sub
    <Test>
    Public Sub LivePunchOnPritenoInMultiCompanyModeKeepsTheClocksCompany()
        OpenHrDatabase(1, Platform1Rows)
        MySettings.Default.multi_cmp_mode = True
        MySettings.Default.str_ctr_ping = "str_ctr_ping"
        Dim terminals = Path.Combine(Folder, "terminals")
        Directory.CreateDirectory(terminals)
        Dim terminal = Path.Combine(terminals, "127.0.0.18.txt")
        File.WriteAllLines(terminal, {"SerialNumber=T18"})
        Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", terminals)
        Try
            For i = 1 To 18
                Execute("Insert into TblDevices values(?,?,?,?,?,?,?,?,?)", i, "P" & i, "TFT", "127.0.0." & i, "4370", "255128000", "False", "False", "S1")
            Next
            Dim menu = Forms.MainMenu
            menu.Show()
            menu.Load_Devices()
            menu.ListDevicesConnection.Items(17).Selected = True
            GetType(ToolStripDropDown).GetMethod("OnOpening", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(menu.CMS, {New ComponentModel.CancelEventArgs()})
            menu.SplitCMSConnect.PerformClick()
            File.AppendAllLines(terminal, {"LOG|12|1|0|2024-02-05 08:05:00|0"})
            Assert.That(WaitFor(Function() menu.lvLogs.Items.Count = 1 AndAlso menu.lvLogs.Items(0).SubItems(8).BackColor <> Color.Empty, 10), "punch shown")
            Assert.That(menu.lvLogs.Items(0).SubItems(0).Text, [Is].EqualTo("S1"))
            Assert.That(HrQuery("select COD_SOC||' '||NUM_CARTE||' '||HEURE from POINT_BRUT"), [Is].EqualTo({"S1 12 08:05"}))
            menu.SplitCMSConnect.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", Nothing)
        End Try
    End Sub

    ''' <summary>Each of the 20 download slots, for both kinds of terminal, on Priteno in multi-company mode without cards, writes the punch with the device's company.</summary>
    <Test>
    Public Sub TerminalDownloadsOnPritenoInMultiCompanyModeKeepTheDevicesCompany()
        OpenHrDatabase(1, Platform1Rows)
        MySettings.Default.multi_cmp_mode = True
        DownloadFromEverySlot("S1", 12)
        Assert.That(HrQuery("select HEURE from POINT_BRUT where COD_SOC='S1' and NUM_CARTE='12' order by 1"),
                    [Is].EqualTo({"08", "09"}.SelectMany(Function(h) Enumerable.Range(1, 20).Select(Function(m) h & ":" & m.ToString("00")))))
    End Sub

    ''' <summary>Downloads from each of the 20 slots, for both kinds of terminal of the given company, one punch of the given enroll id.</summary>
    Private Sub DownloadFromEverySlot(company As String, enrollId As Integer)
        MySettings.Default.loading_enroll_read = Nothing
        MySettings.Default.str_ctr_ping = "str_ctr_ping"
        Dim terminals = Path.Combine(Folder, "terminals")
        Directory.CreateDirectory(terminals)
        Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", terminals)
        Try
            Dim menu = Forms.MainMenu
            menu.Show()
            For Each type In {"TFT", "BW"}
                Execute("delete from TblDevices")
                For slot = 1 To 20
                    Execute("Insert into TblDevices(ID_DEV,LIB_DEV,TYPE_DEV,IP_DEV,PORT_DEV,COLOR_DEV,AUTO_CNX,AUTO_LOGDATA,COD_SOC) values(?,?,?,?,?,?,?,?,?)",
                            slot, "P" & slot, type, "127.0.0." & slot, "4370", "255128000", "False", "False", company)
                    File.WriteAllLines(Path.Combine(terminals, "127.0.0." & slot & ".txt"), {"SerialNumber=T" & slot, "LOG|" & enrollId & "|1|0|2024-02-05 " & If(type = "TFT", "08:", "09:") & slot.ToString("00") & ":00|0"})
                Next
                menu.Load_Devices()
                For slot = 1 To 20
                    menu.ListDevicesConnection.SelectedItems.Clear()
                    menu.ListDevicesConnection.Items(slot - 1).Selected = True
                    GetType(ToolStripDropDown).GetMethod("OnOpening", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(menu.CMS, {New ComponentModel.CancelEventArgs()})
                    menu.SplitCMSConnect.PerformClick()
                    menu.CMSGeneralLogData.PerformClick()
                    Dim worker = CType(GetType(MainMenu).GetProperty("BackgroundWorker" & slot, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(menu), ComponentModel.BackgroundWorker)
                    Assert.That(WaitFor(Function() Not worker.IsBusy AndAlso menu.ToolStrip2.Enabled), type & " slot " & slot & " downloaded")
                    menu.SplitCMSConnect.PerformClick()
                Next
            Next
        Finally
            Environment.SetEnvironmentVariable("STAFFMANAGER_TERMINALS", Nothing)
        End Try
    End Sub
End Class
