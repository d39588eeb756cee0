Imports System.IO
Imports StaffManager.My

''' <summary>The reference data lists (jobs 17, 36-44, 55): each opened from its menu, then driven as a user would.</summary>
<TestFixture>
Public Class ReferenceDataTests
    Inherits TestBase

    ''' <summary>The add/edit icons that the list forms load from the start-up folder (here the test runner's)
    ''' are shipped beside the exe.</summary>
    <OneTimeSetUp>
    Public Sub IconsBesideTheStartup()
        For Each name In {"addico.ico", "editico.ico"}
            Dim target = Path.Combine(System.Windows.Forms.Application.StartupPath, name)
            If Not File.Exists(target) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), target)
        Next
    End Sub

    ''' <summary>The next FrmSave dialog of type T is filled, then its Save button is clicked from its own message loop;
    ''' check runs after the click; the dialog is closed if the save left it open.</summary>
    Private Shared Sub SaveWith(Of T As Form)(fill As Action(Of T), Optional check As Action(Of T) = Nothing, Optional saveName As String = "CmdSave")
        WhenShown(Of T)(Sub(f)
                            fill(f)
                            f.BeginInvoke(New MethodInvoker(Sub()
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

    Private Shared Sub Company(code As String, name As String)
        Execute("Insert into TblSociete(cod_soc,Lib_Soc) values(?,?)", code, name)
    End Sub

    Private Shared Function Column(grid As DataGridView, index As Integer) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToList()
    End Function

    <Test>
    Public Sub Departments()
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

        frm.V_DEPDataGridView.CurrentCell = frm.V_DEPDataGridView.Rows(0).Cells(3)
        AnswerYes("enregistrer")
        SaveWith(Of FrmSaveDepartement)(Sub(f) f.TxtDepartement.Text = "fabrication")
        frm.CmdEdit.PerformClick()
        Assert.That(Query("select lib_dep from TblDepartements where cod_dep=?", "D1"), [Is].EqualTo({"fabrication"}))

        frm.CmbSearchBy.SelectedIndex = 3
        frm.TxtSearch.Text = "qual"
        Assert.That(Column(frm.V_DEPDataGridView, 2), [Is].EqualTo({"D2"}))
        frm.CmdRefresh.PerformClick()

        frm.LePremierCaractèreToolStripMenuItem.PerformClick()
        Assert.That(Column(frm.V_DEPDataGridView, 3), [Is].EqualTo({"Fabrication", "Qualité Interne"}))
        frm.TotalitéToolStripMenuItem.PerformClick()
        Assert.That(Column(frm.V_DEPDataGridView, 3), [Is].EqualTo({"FABRICATION", "QUALITÉ INTERNE"}))

        Assert.That(Print(Of FrmFilterRptDepartement, FrmReportDepartement)(frm.CmdPrint, Function(r) r.V_DEPBindingSource), [Is].EqualTo(2))

        frm.V_DEPDataGridView.CurrentCell = frm.V_DEPDataGridView.Rows(1).Cells(3)
        AnswerYes("supprimer")
        frm.CmdDelete.PerformClick()
        Assert.That(Query("select cod_dep from TblDepartements"), [Is].EqualTo({"D1"}))
    End Sub
End Class
