Imports System.IO
Imports StaffManager.My

''' <summary>Clock-in imports and exports, fingerprint transfer and the virtual terminal (issue 6).</summary>
<TestFixture>
Public Class ImportExportTests
    Inherits TestBase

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

    <Test>
    Public Sub AUsbDatFileIsListedAndWrittenToThePunches()
        Dim dat = Path.Combine(Folder, "1_attlog.dat")
        File.WriteAllLines(dat, {"        7" & vbTab & "2024-02-05 08:05:00" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0", "       99" & vbTab & "2024-02-05 08:07:00" & vbTab & "1" & vbTab & "0" & vbTab & "1" & vbTab & "0"})
        Dim main = MainWithTerminal()
        main.CMS.Show(main.ListDevicesConnection, New Point(5, 5))
        ChooseFile(dat)
        main.CMSGeneralLogDataFromUSB.PerformClick()
        Assert.That(WaitFor(Function() main.ToolStrip2.Enabled AndAlso Not main.ImportUSBBackgroundWorker.IsBusy), "import done")
        Assert.That(main.lvLogs.Items.Count, [Is].EqualTo(2), String.Join("|", Messages))
        Assert.That(main.lvLogs.Items(0).SubItems(3).Text, [Is].EqualTo("ALI BEN SALAH"))
        Assert.That(Query("select enroll_id from TblPointages where cod_soc=? and mouchard='I' order by enroll_id", "S1"), [Is].EqualTo({"7", "99"}))
        Assert.That(Messages, [Is].Empty)
    End Sub
End Class
