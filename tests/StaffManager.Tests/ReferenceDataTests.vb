Imports System.IO
Imports StaffManager.My

''' <summary>The reference data lists: each opened from its menu, then driven as a user would.</summary>
<TestFixture>
Public Class ReferenceDataTests
    Inherits TestBase

    ''' <summary>The add/edit icons that the list forms load from the start-up folder (here the test runner's)
    ''' are shipped beside the exe.</summary>
    ''' <summary>The next FrmSave dialog of type T is filled, then its Save button is clicked from its own message loop;
    ''' check runs after the click; the dialog is closed if the save left it open.</summary>
    Private Shared Sub SaveWith(Of T As Form)(fill As Action(Of T), Optional check As Action(Of T) = Nothing, Optional saveName As String = "CmdSave")
        WhenShown(Of T)(Sub(f)
                            f.BeginInvoke(New MethodInvoker(Sub()
                                                                fill(f)
                                                                StartTests.Click(f.Controls.Find(saveName, True)(0))
                                                                If check IsNot Nothing Then check(f)
                                                                If f.Visible Then f.Close()
                                                            End Sub))
                        End Sub)
    End Sub

    ''' <summary>Answers the next message box whose text holds the words with Yes.</summary>
    Private Shared Sub AnswerYes(words As String)
        WhenShown(Function(f)
                      If f.GetType().Name <> "MessageBoxForm" OrElse Not Messages.Last().Contains(words) Then Return False
                      f.DialogResult = DialogResult.Yes
                      Return True
                  End Function)
    End Sub

    ''' <summary>Clicks the menu item of the main window and returns the rows the modal list form showed.</summary>
    Private Function OpenFromMenu(Of T As Form)(item As ToolStripItem, grid As Func(Of T, DataGridView)) As Integer
        Dim rows = -1
        WhenShown(Of T)(Sub(f)
                            rows = grid(f).Rows.Count
                            f.Close()
                        End Sub)
        item.PerformClick()
        Return rows
    End Function

    ''' <summary>Clicks the print button; the filter form's OK button opens the report, whose rows are returned.</summary>
    Private Shared Function Print(Of TFilter As Form, TReport As Form)(button As ToolStripItem, rows As Func(Of TReport, BindingSource), Optional ok As String = "BtnValider") As Integer
        Dim count = -1
        WhenShown(Of TFilter)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                                           StartTests.Click(f.Controls.Find(ok, True)(0))
                                                                           f.Close()
                                                                       End Sub)))
        WhenShown(Of TReport)(Sub(r)
                                  count = rows(r).Count
                                  r.Close()
                              End Sub)
        button.PerformClick()
        Return count
    End Function

    ''' <summary>Clicks the print button that opens the report itself; returns the report's rows.</summary>
    Private Shared Function PrintReport(Of TReport As Form)(button As ToolStripItem, rows As Func(Of TReport, BindingSource)) As Integer
        Dim count = -1
        WhenShown(Of TReport)(Sub(r)
                                  count = rows(r).Count
                                  r.Close()
                              End Sub)
        button.PerformClick()
        Return count
    End Function

    ''' <summary>Answers the next file dialog with the file.</summary>
    Private Shared Sub PickFile(file As String)
        WhenShown(Function(f)
                      If f.GetType().Name <> "DialogForm" Then Return False
                      AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                      AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                      Return True
                  End Function)
    End Sub

    Private Shared Sub Raise(target As Control, method As String, args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    Private Shared Function Find(f As Form, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>A company; the first one takes the place of the new install's company 01.</summary>
    Private Shared Sub Company(code As String, name As String)
        Execute("Delete from TblSociete where Lib_Soc='Société'")
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", code, name)
    End Sub

    Private Shared Function Column(grid As DataGridView, index As Integer) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToList()
    End Function

    <Test>
    Public Sub DepartmentsAreAddedEditedSearchedCapitalisedPrintedAndDeleted()
        Company("S1", "Société Une")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D1", "production")
        Assert.That(OpenFromMenu(Of FrmDepartement)(Forms.MainMenu.DépartementsToolStripMenuItem, Function(f) f.V_DEPDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmDepartement
        frm.Show()
        Assert.That(frm.CmdEdit.Enabled, [Is].True)

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveDepartement)(Sub(f)
                                            f.TxtCodeDepartement.Text = "D2"
                                            f.TxtDepartement.Text = "qualité interne"
                                        End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(frm.V_DEPDataGridView, 3), [Is].EqualTo({"production", "qualité interne"}))

        Dim refused = ""
        SaveWith(Of FrmSaveDepartement)(Sub(f) f.TxtCodeDepartement.Text = "D3", Sub(f) refused = f.ErrorProvider1.GetError(f.TxtDepartement))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le département"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveDepartement)(Sub(f)
                                            f.TxtCodeDepartement.Text = "d1"
                                            f.TxtDepartement.Text = "Doublon"
                                        End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblDepartements")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        Company("S2", "Société Deux")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S2", "D4", "achats")
        frm.CmdRefresh.PerformClick()
        For Each row In {0, 2}
            frm.V_DEPDataGridView.CurrentCell = frm.V_DEPDataGridView.Rows(row).Cells(3)
            AnswerYes("enregistrer")
            SaveWith(Of FrmSaveDepartement)(Sub(f) f.TxtDepartement.Text = If(row = 0, "fabrication", "ventes"))
            frm.CmdEdit.PerformClick()
        Next
        Assert.That(Query("select lib_dep from TblDepartements where cod_dep<>? order by cod_soc", "D2"), [Is].EqualTo({"fabrication", "ventes"}), "each under its own company")

        frm.CmbSearchBy.SelectedIndex = 3
        frm.TxtSearch.Text = "qual"
        Assert.That(Column(frm.V_DEPDataGridView, 2), [Is].EqualTo({"D2"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(frm.V_DEPDataGridView, 3), [Is].EqualTo({"Fabrication", "Qualité Interne", "Ventes"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(frm.V_DEPDataGridView, 3), [Is].EqualTo({"FABRICATION", "QUALITÉ INTERNE", "VENTES"}))

        Assert.That(Print(Of FrmFilterRptDepartement, FrmReportDepartement)(frm.CmdPrint, Function(r) r.V_DEPBindingSource), [Is].EqualTo(2))

        frm.V_DEPDataGridView.CurrentCell = frm.V_DEPDataGridView.Rows(1).Cells(3)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select cod_dep from TblDepartements"), [Is].EqualTo({"D1", "D4"}))
    End Sub

    <Test>
    Public Sub ServicesAreAddedUnderADepartmentEditedSearchedCapitalisedPrintedAndDeleted()
        Company("S1", "Société Une")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D1", "Production")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V1", "montage", "D1")
        Assert.That(OpenFromMenu(Of FrmService)(Forms.MainMenu.ServicesToolStripMenuItem, Function(f) f.V_SERVDEPDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmService
        frm.Show()
        Dim grid = frm.V_SERVDEPDataGridView

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveService)(Sub(f)
                                        f.TxtCodeService.Text = "V2"
                                        f.TxtService.Text = "contrôle final"
                                        f.CmbDepartement.SelectedIndex = 0
                                    End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select cod_dep from TblServices where cod_srv=?", "V2"), [Is].EqualTo({"D1"}))
        Assert.That(Column(grid, 3), [Is].EqualTo({"montage", "contrôle final"}))

        Dim refused = ""
        SaveWith(Of FrmSaveService)(Sub(f)
                                        f.TxtCodeService.Text = "V3"
                                        f.TxtService.Text = "Sans département"
                                    End Sub, Sub(f) refused = f.ErrorProvider1.GetError(f.CmbDepartement))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le département"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveService)(Sub(f)
                                        f.TxtCodeService.Text = "V1"
                                        f.TxtService.Text = "Doublon"
                                        f.CmbDepartement.SelectedIndex = 0
                                    End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblServices")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(3)
        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveService)(Sub(f) f.TxtService.Text = "assemblage")
        frm.CmdEdit.PerformClick()
        Assert.That(Query("select lib_srv from TblServices where cod_srv=?", "V1"), [Is].EqualTo({"assemblage"}))

        frm.CmbSearchBy.SelectedIndex = 3
        frm.TxtSearch.Text = "final"
        Assert.That(Column(grid, 2), [Is].EqualTo({"V2"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 3), [Is].EqualTo({"Assemblage", "Contrôle Final"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 3), [Is].EqualTo({"ASSEMBLAGE", "CONTRÔLE FINAL"}))
        Assert.That(Print(Of FrmFilterRptService, FrmReportService)(frm.CmdPrint, Function(r) r.V_SERVBindingSource), [Is].EqualTo(2))

        grid.CurrentCell = grid.Rows(1).Cells(3)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select cod_srv from TblServices"), [Is].EqualTo({"V1"}))
    End Sub

    ''' <summary>Two companies use the same department and service codes: capitalising and deleting touch each
    ''' company's own row only.</summary>
    <Test>
    Public Sub DepartmentsAndServicesOfACodeSharedByTwoCompaniesAreCapitalisedAndDeletedApart()
        Company("S1", "Société Une")
        Company("S2", "Société Deux")
        For Each soc In {"S1", "S2"}
            Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", soc, "D1", "atelier " & soc)
            Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", soc, "V1", "montage " & soc, "D1")
        Next
        Dim dep = Forms.FrmDepartement
        dep.Show()
        dep.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Query("select lib_dep from TblDepartements order by cod_soc"), [Is].EqualTo({"Atelier S1", "Atelier S2"}))
        dep.V_DEPDataGridView.CurrentCell = dep.V_DEPDataGridView.Rows(Column(dep.V_DEPDataGridView, 0).IndexOf("S2")).Cells(3)
        AnswerYes("supprimer")
        dep.CmdDelete.PerformClick()
        Assert.That(Query("select cod_soc from TblDepartements"), [Is].EqualTo({"S1"}))

        Dim srv = Forms.FrmService
        srv.Show()
        srv.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Query("select lib_srv from TblServices order by cod_soc"), [Is].EqualTo({"Montage S1", "Montage S2"}))
        srv.V_SERVDEPDataGridView.CurrentCell = srv.V_SERVDEPDataGridView.Rows(Column(srv.V_SERVDEPDataGridView, 0).IndexOf("S2")).Cells(3)
        AnswerYes("supprimer")
        srv.CmdDelete.PerformClick()
        Assert.That(Query("select cod_soc from TblServices"), [Is].EqualTo({"S1"}))
    End Sub

    <Test>
    Public Sub PrivilegesAreAddedEditedSearchedCapitalisedAndDeletedAndAnEmptyListOffersNoEdit()
        Assert.That(OpenFromMenu(Of FrmPrivilege)(Forms.MainMenu.ToolStripMenuItem6, Function(f) f.TblPrivilegesDataGridView), [Is].EqualTo(0))
        Dim frm = Forms.FrmPrivilege
        frm.Show()
        Dim grid = frm.TblPrivilegesDataGridView
        Assert.That({frm.CmdEdit.Enabled, frm.CmdDelete.Enabled, frm.CmdUppercase.Enabled}, [Is].All.False, "nothing to edit in an empty list")

        For Each p In {({"P1", "agent de maîtrise"}), ({"P2", "cadre supérieur"})}
            AnswerYes("enregistrer")
            SaveWith(Of FrmSavePrivilege)(Sub(f)
                                              f.TxtCodePrivilege.Text = p(0)
                                              f.TxtPrivilege.Text = p(1)
                                          End Sub)
            frm.CmdAdd.PerformClick()
        Next
        Assert.That(Column(grid, 1), [Is].EqualTo({"agent de maîtrise", "cadre supérieur"}))
        Assert.That(frm.CmdEdit.Enabled, [Is].True)

        Dim refused = ""
        SaveWith(Of FrmSavePrivilege)(Sub(f) f.TxtPrivilege.Text = "Sans code", Sub(f) refused = f.ErrorProvider1.GetError(f.TxtCodePrivilege))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le code privilège"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSavePrivilege)(Sub(f)
                                          f.TxtCodePrivilege.Text = "p2"
                                          f.TxtPrivilege.Text = "Doublon"
                                      End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblPrivileges")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("enregistrer")
        SaveWith(Of FrmSavePrivilege)(Sub(f) f.TxtPrivilege.Text = "ouvrier qualifié")
        frm.CmdEdit.PerformClick()
        Assert.That(Query("select lib_prv from TblPrivileges where cod_prv=?", "P1"), [Is].EqualTo({"ouvrier qualifié"}))

        frm.CmbSearchBy.SelectedIndex = 1
        frm.TxtSearch.Text = "cadre"
        Assert.That(Column(grid, 0), [Is].EqualTo({"P2"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"Ouvrier Qualifié", "Cadre Supérieur"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"OUVRIER QUALIFIÉ", "CADRE SUPÉRIEUR"}))

        grid.CurrentCell = grid.Rows(1).Cells(1)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select cod_prv from TblPrivileges"), [Is].EqualTo({"P1"}))
    End Sub

    <Test>
    Public Sub ShiftsAreAddedWithTheirTimesEditedSearchedCapitalisedPrintedAndDeleted()
        Execute("Insert into TblShift values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", "NUIT", "équipe de nuit", "22:00", "06:00", "00:00", "00:00", "10", "0", "0",
                "21:00", "23:00", "05:00", "07:00", "00:00", "00:00", "00:00", "00:00", "False", "True")
        Assert.That(OpenFromMenu(Of FrmShift)(Forms.MainMenu.ShiftsDeTravailToolStripMenuItem, Function(f) f.TblShiftDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmShift
        frm.Show()
        Dim grid = frm.TblShiftDataGridView

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveShift)(Sub(f)
                                      f.TxtCodeShift.Text = "JOUR"
                                      f.TxtShift.Text = "journée continue"
                                      f.TxtEnt1.Value = Today.AddHours(8)
                                      f.TxtSrt1.Value = Today.AddHours(12.5)
                                      f.TxtEnt2.Value = Today.AddHours(13.5)
                                      f.TxtSrt2.Value = Today.AddHours(17)
                                      f.TxtTolRetard.Text = ""
                                      f.DoubleSeanceCheckBox.Checked = True
                                  End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"équipe de nuit", "journée continue"}))
        Dim row = grid.Rows(1)
        Assert.That({row.Cells(2).Value, row.Cells(3).Value, row.Cells(4).Value, row.Cells(5).Value, row.Cells(6).Value, row.Cells(17).Value}, [Is].EqualTo({"08:00", "12:30", "13:30", "17:00", "0", "True"}))

        Dim refused = ""
        SaveWith(Of FrmSaveShift)(Sub(f) f.TxtCodeShift.Text = "SOIR", Sub(f) refused = f.ErrorProvider1.GetError(f.TxtShift))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le shift de travail"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveShift)(Sub(f)
                                      f.TxtCodeShift.Text = "nuit"
                                      f.TxtShift.Text = "Doublon"
                                  End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblShift")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("enregistrer")
        Dim loaded = ""
        SaveWith(Of FrmSaveShift)(Sub(f)
                                      loaded = f.TxtEnt1.Text & "-" & f.TxtSrt1.Text & " " & f.TxtTolRetard.Text & " " & f.NightShiftCheckBox.Checked
                                      f.TxtShift.Text = "nuit longue"
                                      f.TxtSrt1.Value = Today.AddHours(7)
                                  End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(loaded, [Is].EqualTo("22:00-06:00 10 True"))
        Assert.That({Query("select LIB_SHIFT from TblShift")(0), Query("select SRT01 from TblShift")(0), Query("select NIGHT_SHIFT from TblShift")(0)}, [Is].EqualTo({"nuit longue", "07:00", "True"}))

        frm.CmbSearchBy.SelectedIndex = 1
        frm.TxtSearch.Text = "longue"
        Assert.That(Column(grid, 0), [Is].EqualTo({"NUIT"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"Nuit Longue", "Journée Continue"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"NUIT LONGUE", "JOURNÉE CONTINUE"}))
        Assert.That(Print(Of FrmFilterRptShift, FrmReportShift)(frm.CmdPrint, Function(r) r.TblShiftBindingSource), [Is].EqualTo(2))

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select COD_SHIFT from TblShift"), [Is].EqualTo({"JOUR"}))
    End Sub

    <Test>
    Public Sub AbsenceReasonsAreAddedEditedSearchedCapitalisedPrintedAndDeleted()
        Execute("Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE) values(?,?,?)", "CM", "congé maladie", "Non")
        Assert.That(OpenFromMenu(Of FrmMotif)(Forms.MainMenu.ToolStripMenuItem7, Function(f) f.TblMotifsDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmMotif
        frm.Show()
        Dim grid = frm.TblMotifsDataGridView

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveMotif)(Sub(f)
                                      f.TxtCodeMotif.Text = "AI"
                                      f.TxtMotif.Text = "absence injustifiée"
                                      f.CmbDeductible.Text = "Oui"
                                  End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"congé maladie", "absence injustifiée"}))
        Assert.That(Query("select DEDUCTIBLE from TblMotifs where COD_MOTIF=?", "AI"), [Is].EqualTo({"Oui"}))

        Dim refused = ""
        SaveWith(Of FrmSaveMotif)(Sub(f) f.TxtMotif.Text = "Sans code", Sub(f) refused = f.ErrorProvider1.GetError(f.TxtCodeMotif))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le code motif"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveMotif)(Sub(f)
                                      f.TxtCodeMotif.Text = "cm"
                                      f.TxtMotif.Text = "Doublon"
                                  End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblMotifs")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("enregistrer")
        Dim loaded = ""
        SaveWith(Of FrmSaveMotif)(Sub(f)
                                      loaded = f.TxtCodeMotif.Text & " " & f.CmbDeductible.Text
                                      f.TxtMotif.Text = "congé de maladie"
                                      f.CmbDeductible.Text = "Oui"
                                  End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(loaded, [Is].EqualTo("CM Non"))
        Assert.That(Query("select LIB_MOTIF from TblMotifs where DEDUCTIBLE=? order by COD_MOTIF", "Oui"), [Is].EqualTo({"absence injustifiée", "congé de maladie"}))

        frm.CmbSearchBy.SelectedIndex = 1
        frm.TxtSearch.Text = "injust"
        Assert.That(Column(grid, 0), [Is].EqualTo({"AI"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"Congé De Maladie", "Absence Injustifiée"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"CONGÉ DE MALADIE", "ABSENCE INJUSTIFIÉE"}))
        Assert.That(PrintReport(Of FrmReportMotif)(frm.CmdPrint, Function(r) r.TblMotifsBindingSource), [Is].EqualTo(2))

        grid.CurrentCell = grid.Rows(1).Cells(1)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select COD_MOTIF from TblMotifs"), [Is].EqualTo({"CM"}))
    End Sub

    <Test>
    Public Sub HolidaysAreAddedWithTheirDayCodeEditedSearchedCapitalisedPrintedAndDeleted()
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "NA", "2025", "nouvel an", "01/01/2025", 2025001)
        Assert.That(OpenFromMenu(Of FrmFerie)(Forms.MainMenu.ToolStripMenuItem9, Function(f) f.TblFeriesDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmFerie
        frm.Show()
        Dim grid = frm.TblFeriesDataGridView

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveFerie)(Sub(f)
                                      f.TxtCodeFerie.Text = "FT"
                                      f.TxtYear.Text = "2025"
                                      f.TxtJour.Text = "fête du travail"
                                      f.DTP1.Value = New Date(2025, 5, 1)
                                  End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(grid, 2), [Is].EqualTo({"nouvel an", "fête du travail"}))
        Assert.That(Query("select cod_jour from TblFeries where COD_FERIE=?", "FT"), [Is].EqualTo({2025121}))
        Assert.That(Query("select JOUR from TblFeries where COD_FERIE=?", "FT"), [Is].EqualTo({New Date(2025, 5, 1)}))

        Dim refused = ""
        SaveWith(Of FrmSaveFerie)(Sub(f)
                                      f.TxtCodeFerie.Text = "FR"
                                      f.TxtYear.Text = ""
                                      f.TxtJour.Text = "Sans année"
                                  End Sub, Sub(f) refused = f.ErrorProvider1.GetError(f.TxtYear))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter l'année"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveFerie)(Sub(f)
                                      f.TxtCodeFerie.Text = "na"
                                      f.TxtYear.Text = "2025"
                                      f.TxtJour.Text = "Doublon"
                                  End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblFeries")(0), [Is].EqualTo(2), "a code already used that year is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(1).Cells(2)
        AnswerYes("enregistrer")
        Dim loaded As Date
        SaveWith(Of FrmSaveFerie)(Sub(f)
                                      loaded = f.DTP1.Value.Date
                                      f.TxtJour.Text = "fête du travail reportée"
                                      f.DTP1.Value = New Date(2025, 5, 2)
                                  End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(loaded, [Is].EqualTo(New Date(2025, 5, 1)))
        Assert.That(Query("select cod_jour from TblFeries where LIB_FERIE=?", "fête du travail reportée"), [Is].EqualTo({2025122}))

        frm.CmbSearchBy.SelectedIndex = 2
        frm.TxtSearch.Text = "report"
        Assert.That(Column(grid, 0), [Is].EqualTo({"FT"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 2), [Is].EqualTo({"Nouvel An", "Fête Du Travail Reportée"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 2), [Is].EqualTo({"NOUVEL AN", "FÊTE DU TRAVAIL REPORTÉE"}))
        Assert.That(Print(Of FrmFilterRptFerie, FrmReportFerie)(frm.CmdPrint, Function(r) r.TblFeriesBindingSource), [Is].EqualTo(2))

        grid.CurrentCell = grid.Rows(0).Cells(2)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select COD_FERIE from TblFeries"), [Is].EqualTo({"FT"}))
    End Sub

    <Test>
    Public Sub CompaniesAreAddedEditedSearchedAndDeletedAndTheMainWindowReadsThemAgain()
        Company("S1", "société une")
        Assert.That(OpenFromMenu(Of FrmCompany)(Forms.MainMenu.SociétésToolStripMenuItem, Function(f) f.TblSocieteDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmCompany
        frm.Show()
        Dim grid = frm.TblSocieteDataGridView

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveCompany)(Sub(f)
                                        f.Cod_socTextBox.Text = "S2"
                                        f.Lib_SocTextBox.Text = "Atelier Deux"
                                        f.Adr_SocTextBox.Text = "12 rue des Lilas"
                                        f.Tel_SocTextBox.Text = "0102030405"
                                        f.Mail_SocTextBox.Text = "contact@atelier.example"
                                        f.Resp_SocTextBox.Text = "M. Martin"
                                    End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"société une", "Atelier Deux"}))
        Assert.That(Query("select Deb_Pnt from TblSociete where cod_soc=?", "S2")(0).ToString(), [Is].EqualTo("26"))
        Assert.That(Query("select Mail_Soc from TblSociete where cod_soc=?", "S2"), [Is].EqualTo({"contact@atelier.example"}))

        Dim refused = ""
        SaveWith(Of FrmSaveCompany)(Sub(f)
                                        f.Cod_socTextBox.Text = "S3"
                                        f.Lib_SocTextBox.Text = "Mauvaise période"
                                        f.TxtFinPnt.Text = "32"
                                    End Sub, Sub(f) refused = f.ErrorProvider1.GetError(f.TxtFinPnt))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le jour de fin de période (1 à 31)"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveCompany)(Sub(f)
                                        f.Cod_socTextBox.Text = "s1"
                                        f.Lib_SocTextBox.Text = "Doublon"
                                    End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblSociete")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveCompany)(Sub(f)
                                        f.Lib_SocTextBox.Text = "Société Une SARL"
                                        f.TxtDebPnt.Text = "1"
                                        f.TxtFinPnt.Text = "31"
                                    End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(Query("select Lib_Soc from TblSociete where cod_soc=?", "S1"), [Is].EqualTo({"Société Une SARL"}))
        Assert.That(Query("select Fin_Pnt from TblSociete where cod_soc=?", "S1")(0).ToString(), [Is].EqualTo("31"))

        frm.CmbSearchBy.SelectedIndex = 7
        frm.TxtSearch.Text = "martin"
        Assert.That(Column(grid, 0), [Is].EqualTo({"S2"}))
        frm.CmdRefresh.PerformClick()

        grid.CurrentCell = grid.Rows(1).Cells(1)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select cod_soc from TblSociete"), [Is].EqualTo({"S1"}))
        frm.Close()
        Assert.That(Forms.MainMenu.EnrollPntDataSet.Tables("TblSociete").Rows.Count, [Is].EqualTo(1), "the main window reads the companies again")
    End Sub

    <Test>
    Public Sub ANewInstallHasItsSingleCompanyWhichIsEditedAndTakesADepartmentAndATerminal()
        Assert.That(OpenFromMenu(Of FrmCompany)(Forms.MainMenu.SociétésToolStripMenuItem, Function(f) f.TblSocieteDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmCompany
        frm.Show()
        Assert.That(Column(frm.TblSocieteDataGridView, 0), [Is].EqualTo({"01"}))
        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveCompany)(Sub(f)
                                        f.Lib_SocTextBox.Text = "Atelier Central"
                                        f.Adr_SocTextBox.Text = "3 rue du Port"
                                    End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(Query("select Adr_Soc from TblSociete where cod_soc='01' and Lib_Soc='Atelier Central'"), [Is].EqualTo({"3 rue du Port"}))
        frm.Close()

        Forms.FrmDepartement.Show()
        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveDepartement)(Sub(f)
                                            f.TxtCodeDepartement.Text = "D1"
                                            f.TxtDepartement.Text = "Production"
                                        End Sub)
        Forms.FrmDepartement.CmdAdd.PerformClick()
        Assert.That(Query("select cod_soc from TblDepartements where cod_dep='D1'"), [Is].EqualTo({"01"}))

        Forms.FrmDevice.Show()
        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveDevice)(Sub(f)
                                       f.TxtNameDev.Text = "Entrée"
                                       f.TxtIP.Text = "127.0.0.12"
                                   End Sub)
        Forms.FrmDevice.CmdAdd.PerformClick()
        Assert.That(Query("select COD_SOC from TblDevices where LIB_DEV='Entrée'"), [Is].EqualTo({"01"}))

        Assert.That(Forms.MainMenu.EnrollPntDataSet.Tables("TblSociete").Rows(0)("Lib_Soc"), [Is].EqualTo("Atelier Central"), "the main window's company")
    End Sub

    <Test>
    Public Sub CompanyLogoReplacesTheStoredOneAndAFileThatIsNoImageKeepsIt()
        Company("S1", "Société Une")
        Dim frm = Forms.FrmCompany
        frm.Show()
        Dim logo = Path.Combine(Folder, "logo.png")
        Using b As New Bitmap(8, 4)
            b.Save(logo, Imaging.ImageFormat.Png)
        End Using
        For i = 1 To 2
            PickFile(logo)
            frm.CmdLogo.PerformClick()
        Next
        Assert.That(Query("select Logo from TblLogo"), [Is].EqualTo({File.ReadAllBytes(logo)}))
        Assert.That(frm.LOGOPictureBox.Image.Width, [Is].EqualTo(8))

        Dim text = Path.Combine(Folder, "notes.txt")
        File.WriteAllText(text, "pas une image")
        PickFile(text)
        frm.CmdLogo.PerformClick()
        Assert.That(Messages.Count, [Is].EqualTo(1), "the error is told")
        Assert.That(Query("select Logo from TblLogo"), [Is].EqualTo({File.ReadAllBytes(logo)}))
    End Sub

    Private Shared Sub PersonnelData()
        MySettings.Default.matricule_length = 3
        MySettings.Default.init_calendar = Nothing
        Company("S1", "Société Une")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D1", "Production")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V1", "Montage", "D1")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V2", "Contrôle", "D1")
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01) values(?,?,?,?)", "NORM", "Normal", "08:00", "17:00")
        Execute("Insert into TblPrivileges(cod_prv,lib_prv) values(?,?)", "P1", "Agent")
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cin,num_carte,cod_dep,cod_srv,COD_SHIFT,cod_prv,pass_prv,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                "S1", "001", "1", "ali ben salah", "Homme", "", "0", "D1", "V1", "NORM", "P1", "", "Oui", "Dimanche")
    End Sub

    <Test>
    Public Sub PersonnelAreAddedWithTheirYearCalendarEditedSearchedCapitalisedPrintedAndDeleted()
        PersonnelData()
        Execute("Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour) values(?,?,?,?,?)", "NA", Today.Year, "Nouvel an", "01/01/" & Today.Year, Today.Year * 1000 + 1)
        Assert.That(OpenFromMenu(Of FrmPersonnel)(Forms.MainMenu.PersonnelsToolStripMenuItem, Function(f) f.V_PERSDEPDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmPersonnel
        frm.Show()
        Dim grid = frm.V_PERSDEPDataGridView
        Assert.That(grid.Rows.Count, [Is].EqualTo(1))

        WhenShown(Of FrmAddService)(Sub(a)
                                        a.TblServicesDataGridView.CurrentCell = a.TblServicesDataGridView.Rows(1).Cells(1)
                                        Raise(a.TblServicesDataGridView, "OnDoubleClick", EventArgs.Empty)
                                    End Sub)
        SaveWith(Of FrmSavePersonnel)(Sub(f)
                                          f.TxtMatPers.Text = "2"
                                          f.TxtEnrollID.Text = "2"
                                          f.TxtNomPers.Text = "salma trabelsi"
                                          f.CmbSex.Text = "Femme"
                                          f.CmbDepartement.SelectedIndex = 0
                                          StartTests.Click(f.BtnService)
                                          f.CmbShift.SelectedIndex = 0
                                          f.CmbRepos.SelectedIndex = 0
                                      End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(grid, 4), [Is].EqualTo({"ali ben salah", "salma trabelsi"}))
        Assert.That(Column(grid, 2), [Is].EqualTo({"001", "002"}), "the matricule is padded to its length")
        Assert.That(Query("select cod_srv from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({"V2"}), "the service picked in the list")
        Assert.That(Query("select COD_SHIFT from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({"NORM"}))
        Assert.That(Query("select cod_prv from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({"P1"}))
        Assert.That(Query("select count(*) from TblCalendar where mat_pers=?", "002")(0), [Is].EqualTo(If(Date.IsLeapYear(Today.Year), 366, 365)), "the year's calendar")
        Assert.That(Query("select COD_MOTIF from TblCalendar where mat_pers=? and cod_jour=?", "002", Today.Year * 1000 + 1), [Is].EqualTo({"JF"}))
        Dim sunday = New Date(Today.Year, 1, 2)
        While sunday.DayOfWeek <> DayOfWeek.Sunday : sunday = sunday.AddDays(1) : End While
        Assert.That(Query("select COD_MOTIF from TblCalendar where mat_pers=? and cod_jour=?", "002", Today.Year * 1000 + sunday.DayOfYear), [Is].EqualTo({"RH"}))

        Dim refused = ""
        SaveWith(Of FrmSavePersonnel)(Sub(f)
                                          f.TxtMatPers.Text = "003"
                                          f.TxtNomPers.Text = "Sans sexe"
                                      End Sub, Sub(f) refused = f.ErrorProvider1.GetError(f.CmbSex))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter le sexe"))

        SaveWith(Of FrmSavePersonnel)(Sub(f)
                                          f.TxtMatPers.Text = "001"
                                          f.TxtNomPers.Text = "Doublon"
                                          f.CmbSex.Text = "Homme"
                                          f.CmbDepartement.SelectedIndex = 0
                                          f.CmbShift.SelectedIndex = 0
                                      End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblPersonnel")(0), [Is].EqualTo(2), "a matricule already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(4)
        AnswerYes("enregistrer")
        Dim loaded = ""
        SaveWith(Of FrmSavePersonnel)(Sub(f)
                                          loaded = f.CmbDepartement.Text & "/" & f.BtnService.Text & "/" & f.CmbShift.Text & "/" & f.CmbPrivilege.Text & "/" & f.CmbRepos.Text
                                          f.TxtNomPers.Text = "ali ben salah jr"
                                          f.CmbRepos.Text = "Vendredi"
                                      End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(loaded, [Is].EqualTo("Production/Montage/Normal/Agent/Dimanche"))
        Assert.That(Query("select nom_pers from TblPersonnel where mat_pers=?", "001"), [Is].EqualTo({"ali ben salah jr"}))
        Assert.That(Query("select DAYOFF from TblPersonnel where mat_pers=?", "001"), [Is].EqualTo({"Vendredi"}))
        Assert.That(Query("select cod_srv from TblPersonnel where mat_pers=?", "001"), [Is].EqualTo({"V1"}))

        frm.CmbSearchBy.SelectedIndex = 4
        frm.TxtSearch.Text = "salma"
        Assert.That(Column(grid, 2), [Is].EqualTo({"002"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 4), [Is].EqualTo({"Ali Ben Salah Jr", "Salma Trabelsi"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 4), [Is].EqualTo({"ALI BEN SALAH JR", "SALMA TRABELSI"}))
        Assert.That(Print(Of FrmFilterRptPersonnel, FrmReportPersonnel)(frm.CmdPrint, Function(r) r.V_PERSBindingSource), [Is].EqualTo(2))

        grid.CurrentCell = grid.Rows(1).Cells(4)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select mat_pers from TblPersonnel"), [Is].EqualTo({"001"}))
    End Sub

    <Test>
    Public Sub CheckedPersonnelGetAShiftARestDayADepartmentAndServiceAndTheGridButtonsEditNameSexAndActivation()
        PersonnelData()
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)", "S1", "002", "2", "salma", "Femme", "D1", "V1", "NORM", "Oui", "Dimanche")
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cod_dep,cod_srv,COD_SHIFT,activ_prv,DAYOFF) values(?,?,?,?,?,?,?,?,?,?)", "S1", "003", "3", "karim", "Homme", "D1", "V1", "NORM", "Oui", "Dimanche")
        Execute("Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01) values(?,?,?,?)", "NUIT", "Nuit", "22:00", "06:00")
        Execute("Insert into TblDepartements(cod_soc,cod_dep,lib_dep) values(?,?,?)", "S1", "D2", "Qualité")
        Execute("Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep) values(?,?,?,?)", "S1", "V3", "Audit", "D2")
        Forms.MainMenu.LblCompany.Tag = "S1"
        Dim frm = Forms.FrmPersonnel
        frm.Show()
        Dim grid = frm.V_PERSDEPDataGridView
        grid.Rows(0).Cells("select_").Value = True
        grid.Rows(2).Cells("select_").Value = True

        WhenShown(Of FrmSelectShift)(Sub(f)
                                         f.CmbShift.SelectedValue = "NUIT"
                                         StartTests.Click(f.BtnValider)
                                     End Sub)
        frm.CmdShift.PerformClick()
        WhenShown(Of FrmSelectRepos)(Sub(f)
                                         f.CmbRepos.Text = "Vendredi"
                                         StartTests.Click(f.BtnValider)
                                     End Sub)
        frm.CmdRepos.PerformClick()
        WhenShown(Of FrmSelectDepSrv)(Sub(f)
                                          f.CmbDep.SelectedValue = "D2"
                                          f.CmbSrv.SelectedValue = "V3"
                                          StartTests.Click(f.BtnValider)
                                      End Sub)
        frm.CmdDepSrv.PerformClick()
        For Each field In {"COD_SHIFT", "DAYOFF", "cod_dep", "cod_srv"}
            Assert.That(Query("select " & field & " from TblPersonnel order by mat_pers"), [Is].EqualTo(If(field = "COD_SHIFT", {"NUIT", "NORM", "NUIT"}, If(field = "DAYOFF", {"Vendredi", "Dimanche", "Vendredi"}, If(field = "cod_dep", {"D2", "D1", "D2"}, {"V3", "V1", "V3"})))), field)
        Next
        Assert.That(Column(grid, 13), [Is].EqualTo({"Nuit", "Normal", "Nuit"}))

        SaveWith(Of FrmEditPersName)(Sub(f) f.TxtNomPers.Text = " ", saveName:="BtnValider")
        grid.CurrentCell = grid.Rows(1).Cells(4)
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(4, 1))
        Assert.That(Messages, Does.Contain("Ajouter le nom du personnel"))
        SaveWith(Of FrmEditPersName)(Sub(f) f.TxtNomPers.Text = "Salma Ben Ali", saveName:="BtnValider")
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(4, 1))
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(5, 1))
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(18, 1))
        Assert.That(Query("select nom_pers from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({"Salma Ben Ali"}))
        Assert.That(Query("select sexe from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({"Homme"}))
        Assert.That(Query("select activ_prv from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({"Non"}))
        Assert.That({grid.Rows(1).Cells(4).Value, grid.Rows(1).Cells(5).Value, grid.Rows(1).Cells(18).Value}, [Is].EqualTo({"Salma Ben Ali", "Homme", "Non"}))
    End Sub

    <Test>
    Public Sub PhotosAreStoredOneByOneOrFromAFolderNamedByEnrolmentIdAndShownBesideTheList()
        PersonnelData()
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,activ_prv) values(?,?,?,?,?,?)", "S1", "002", "2", "salma", "Femme", "Oui")
        Dim frm = Forms.FrmPersonnel
        frm.Show()
        Assert.That(frm.BtnImage.BackgroundImage, [Is].Not.Null, "a person without photo")
        Dim photos = Path.Combine(Folder, "photos")
        Directory.CreateDirectory(photos)
        For Each p In {({"a.png", "12"}), ({"2.png", "14"}), ({"99.png", "16"})}
            Using b As New Bitmap(CInt(p(1)), 10)
                b.Save(Path.Combine(photos, p(0)), Imaging.ImageFormat.Png)
            End Using
        Next
        File.WriteAllText(Path.Combine(photos, "1.txt"), "pas une image")

        PickFile(Path.Combine(photos, "a.png"))
        frm.BtnImage.PerformClick()
        Assert.That(Query("select IMG from TblPersonnel where mat_pers=?", "001"), [Is].EqualTo({File.ReadAllBytes(Path.Combine(photos, "a.png"))}))

        WhenShown(Function(f)
                      If TypeOf f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(f) IsNot FolderBrowserDialog Then Return False
                      DirectCast(f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), FolderBrowserDialog).SelectedPath = photos
                      AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                      Return True
                  End Function)
        Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or Keys.I))
        Assert.That(Query("select IMG from TblPersonnel where mat_pers=?", "002"), [Is].EqualTo({File.ReadAllBytes(Path.Combine(photos, "2.png"))}))
        Assert.That(Query("select IMG from TblPersonnel where mat_pers=?", "001"), [Is].EqualTo({File.ReadAllBytes(Path.Combine(photos, "a.png"))}), "a file that is no image is passed over")

        frm.CmdRefresh.PerformClick()
        frm.V_PERSDEPDataGridView.CurrentCell = frm.V_PERSDEPDataGridView.Rows(1).Cells(4)
        Assert.That(frm.BtnImage.BackgroundImage.Width, [Is].EqualTo(14), "the stored photo is read back")
    End Sub

    <Test>
    Public Sub DoubleClickingAClockInOpensThatPerson()
        PersonnelData()
        Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,activ_prv) values(?,?,?,?,?,?)", "S1", "002", "2", "salma", "Femme", "Oui")
        Dim logs = Forms.MainMenu.lvLogs
        logs.Items.Add(New ListViewItem({"1", "001", "ali ben salah"}))
        logs.Items.Add(New ListViewItem({"2", "002", "salma"}))
        Assert.That(logs.Handle, [Is].Not.EqualTo(IntPtr.Zero), "the main window's list exists")
        logs.Items(1).Selected = True
        Dim shown As New List(Of String)
        WhenShown(Of FrmPersonnel)(Sub(f)
                                       shown = Column(f.V_PERSDEPDataGridView, 4)
                                       f.Close()
                                   End Sub)
        Raise(logs, "OnDoubleClick", EventArgs.Empty)
        Assert.That(shown, [Is].EqualTo({"salma"}))
    End Sub

    <Test>
    Public Sub TheSameMatriculeInAnotherCompanyIsLeftAloneByCaseChangeTogglesAndDeletes()
        PersonnelData()
        Company("S2", "Atelier Deux")
        Dim pers = "Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,activ_prv) values(?,?,?,?,?,?)"
        Execute(pers, "S2", "001", "1", "karim", "Homme", "Oui")
        Execute(pers, "S1", "005", "5", "sami", "Homme", "Oui")
        Execute(pers, "S2", "005", "5", "mona", "Femme", "Oui")
        For Each soc In {"S1", "S2"}
            Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", soc, "005", "05/02/2024", "PR", "NORM", "2024036")
            Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", soc, "5", "05/02/2024", "08:05", "1", "2024036", "A")
        Next
        Dim frm = Forms.FrmPersonnel
        frm.Show()
        Dim grid = frm.V_PERSDEPDataGridView
        Dim rowOf = Function(soc As String, mat As String) grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = soc AndAlso CStr(r.Cells(2).Value) = mat).Index
        Dim field = Function(f As String, soc As String, mat As String) Query("select " & f & " from TblPersonnel where cod_soc=? and mat_pers=?", soc, mat).Single()

        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That({field("nom_pers", "S1", "001"), field("nom_pers", "S2", "001")}, [Is].EqualTo({"ALI BEN SALAH", "KARIM"}))
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(5, rowOf("S1", "001")))
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(18, rowOf("S1", "001")))
        Assert.That({field("sexe", "S1", "001"), field("activ_prv", "S1", "001")}, [Is].EqualTo({"Femme", "Non"}))
        Assert.That({field("sexe", "S2", "001"), field("activ_prv", "S2", "001")}, [Is].EqualTo({"Homme", "Oui"}), "the other company's person")

        grid.Rows(rowOf("S1", "001")).Cells("select_").Value = True
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        grid.CurrentCell = grid.Rows(rowOf("S1", "005")).Cells(4)
        AnswerYes("supprimer")
        Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or Keys.D))
        Assert.That(Query("select cod_soc||'/'||mat_pers from TblPersonnel order by cod_soc, mat_pers"), [Is].EqualTo({"S2/001", "S2/005"}))
        Assert.That(Query("select cod_soc from TblCalendar"), [Is].EqualTo({"S2"}))
        Assert.That(Query("select cod_soc from TblPointages"), [Is].EqualTo({"S2"}))
    End Sub

    <Test>
    Public Sub TerminalsAreListedAddedEditedAndDeletedButNotWhileOneIsConnected()
        Company("01", "Société Une")
        Company("02", "Atelier Deux")
        Execute("Insert into TblDevices(ID_DEV,LIB_DEV,TYPE_DEV,IP_DEV,PORT_DEV,COLOR_DEV,AUTO_CNX,AUTO_LOGDATA,COD_SOC) values(?,?,?,?,?,?,?,?,?)", 1, "entrée principale", "TFT", "127.0.0.11", "4370", "000128000", "False", "False", "01")
        Dim menu = Forms.MainMenu
        menu.ListDevicesConnection.Items.Add(New ListViewItem({"entrée principale", "Connectée"}))
        menu.DevicesToolStripMenuItem.PerformClick()
        Assert.That(Messages, [Is].EqualTo({"S'il vous plaît déconnecter d'abord tous les machines"}))
        menu.ListDevicesConnection.Items(0).SubItems(1).Text = "Déconnectée"
        Assert.That(OpenFromMenu(Of FrmDevice)(menu.DevicesToolStripMenuItem, Function(f) f.TblDevicesDataGridView), [Is].EqualTo(1))
        Dim frm = Forms.FrmDevice
        frm.Show()
        Dim grid = frm.TblDevicesDataGridView

        AnswerYes("enregistrer")
        WhenShown(Of FrmAddCompany)(Sub(a)
                                        a.TblSocieteDataGridView.CurrentCell = a.TblSocieteDataGridView.Rows(1).Cells(1)
                                        Raise(a.TblSocieteDataGridView, "OnDoubleClick", EventArgs.Empty)
                                    End Sub)
        SaveWith(Of FrmSaveDevice)(Sub(f)
                                       f.TxtNameDev.Text = "atelier nord"
                                       f.TxtIP.Text = "127.0.0.12"
                                       f.LblColor.BackColor = Color.FromArgb(255, 0, 16)
                                       f.AutoConnCheckBox.Checked = True
                                       Raise(f.LinkSelectSoc, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkSelectSoc.Links(0)))
                                   End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"entrée principale", "atelier nord"}))
        Assert.That(Query("select COD_SOC from TblDevices where ID_DEV=?", 2), [Is].EqualTo({"02"}), "the company picked in the list")
        Assert.That(Query("select COLOR_DEV from TblDevices where ID_DEV=?", 2), [Is].EqualTo({"255000016"}))
        Assert.That(Query("select AUTO_CNX from TblDevices where ID_DEV=?", 2), [Is].EqualTo({"True"}))

        Dim refused = ""
        SaveWith(Of FrmSaveDevice)(Sub(f) f.TxtNameDev.Text = "Sans adresse", Sub(f) refused = f.ErrorProvider1.GetError(f.TxtIP))
        frm.CmdAdd.PerformClick()
        Assert.That(refused, [Is].EqualTo("Ajouter l'adresse ip"))

        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveDevice)(Sub(f)
                                       f.TxtCodDev.Text = "1"
                                       f.TxtNameDev.Text = "Doublon"
                                       f.TxtIP.Text = "127.0.0.13"
                                   End Sub)
        frm.CmdAdd.PerformClick()
        Assert.That(Query("select count(*) from TblDevices")(0), [Is].EqualTo(2), "a code already used is refused")
        Assert.That(Messages.Last(), Does.Not.Contain("succès"), "the refusal is told")

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("enregistrer")
        Dim loaded = ""
        SaveWith(Of FrmSaveDevice)(Sub(f)
                                       loaded = f.LblLibSoc.Text & " " & f.LblColor.BackColor.G
                                       f.TxtIP.Text = "127.0.0.21"
                                       f.AutoLogDataCheckBox.Checked = True
                                   End Sub)
        frm.CmdEdit.PerformClick()
        Assert.That(loaded, [Is].EqualTo("Société Une 128"))
        Assert.That(Query("select IP_DEV from TblDevices where ID_DEV=?", 1), [Is].EqualTo({"127.0.0.21"}))
        Assert.That(Query("select AUTO_LOGDATA from TblDevices where ID_DEV=?", 1), [Is].EqualTo({"True"}))

        frm.CmbSearchBy.SelectedIndex = 1
        frm.TxtSearch.Text = "nord"
        Assert.That(Column(grid, 0), [Is].EqualTo({"2"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"Entrée Principale", "Atelier Nord"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(grid, 1), [Is].EqualTo({"ENTRÉE PRINCIPALE", "ATELIER NORD"}))

        grid.CurrentCell = grid.Rows(0).Cells(1)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select LIB_DEV from TblDevices"), [Is].EqualTo({"ATELIER NORD"}))
        frm.Close()
        Assert.That(menu.ListDevicesConnection.Items.Cast(Of ListViewItem).Select(Function(it) it.Text), [Is].EqualTo({"ATELIER NORD"}), "the main window lists the terminals again")
    End Sub

    <Test>
    Public Sub WarningsAreMarkedAndClearedForActivePersonnelOnly()
        Company("S1", "Société Une")
        Forms.MainMenu.AvertissementToolStripMenuItem.Enabled = True ' as the main window's Load does on platform 0
        Assert.That(OpenFromMenu(Of FrmWarning)(Forms.MainMenu.AvertissementToolStripMenuItem, Function(f) f.V_PERSDEPDataGridView), [Is].EqualTo(0))
        Assert.That(Find(Forms.FrmWarning, "BtnAdd").Enabled, [Is].False, "nobody to warn")
        Forms.FrmWarning.Dispose()
        For Each p In {({"001", "karim", "Oui"}), ({"002", "amel", "Oui"}), ({"003", "sami", "Non"})}
            Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,activ_prv) values(?,?,?,?,?,?)", "S1", p(0), p(0), p(1), "Homme", p(2))
        Next
        Dim frm = Forms.FrmWarning
        frm.Show()
        Assert.That(frm.CmbPersonnel.Items.Cast(Of DataRowView).Select(Function(r) r("nom_pers")), [Is].EqualTo({"amel", "karim"}), "active personnel only")
        Assert.That({Find(frm, "BtnAdd").Enabled, Find(frm, "BtnRemove").Enabled}, [Is].EqualTo({True, False}))
        For Each index In {0, 1}
            frm.CmbPersonnel.SelectedIndex = index
            StartTests.Click(Find(frm, "BtnAdd"))
        Next
        Assert.That(Column(frm.V_PERSDEPDataGridView, 4), [Is].EquivalentTo({"amel", "karim"}))
        Assert.That(Query("select mat_pers from TblPersonnel where swarning=? order by mat_pers", "Yes"), [Is].EqualTo({"001", "002"}))
        frm.V_PERSDEPDataGridView.CurrentCell = frm.V_PERSDEPDataGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = "001").Cells(4)
        StartTests.Click(Find(frm, "BtnRemove"))
        Assert.That(Column(frm.V_PERSDEPDataGridView, 4), [Is].EqualTo({"amel"}))
        Assert.That(Query("select mat_pers from TblPersonnel where swarning=?", "Yes"), [Is].EqualTo({"002"}))
    End Sub

    <Test>
    Public Sub DeletingPersonnelTakesTheCheckedRowsAndCtrlAltDAlsoTheirPunchesAndCalendar()
        PersonnelData()
        For Each m In {"002", "003", "004"}
            Execute("Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,activ_prv) values(?,?,?,?,?,?)", "S1", m, CStr(CInt(m)), "p" & m, "Homme", "Oui")
        Next
        Execute("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard) values(?,?,?,?,?,?,?)", "S1", "4", "05/02/2024", "08:05", "1", "2024036", "A")
        Execute("Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour) values(?,?,?,?,?,?)", "S1", "004", "05/02/2024", "PR", "NORM", "2024036")
        Dim frm = Forms.FrmPersonnel
        frm.Show()
        Dim grid = frm.V_PERSDEPDataGridView
        grid.Rows(0).Cells("select_").Value = True
        grid.Rows(2).Cells("select_").Value = True
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select mat_pers from TblPersonnel order by mat_pers"), [Is].EqualTo({"002", "004"}))
        Assert.That(Column(grid, 2), [Is].EqualTo({"002", "004"}))

        grid.CurrentCell = grid.Rows(1).Cells(4)
        AnswerYes("supprimer")
        Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or Keys.D))
        Assert.That(Query("select mat_pers from TblPersonnel"), [Is].EqualTo({"002"}))
        Assert.That(Query("select count(*) from TblPointages")(0), [Is].EqualTo(0))
        Assert.That(Query("select count(*) from TblCalendar")(0), [Is].EqualTo(0))
        Assert.That(Column(grid, 2), [Is].EqualTo({"002"}))
    End Sub
End Class
