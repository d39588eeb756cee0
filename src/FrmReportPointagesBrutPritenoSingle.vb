''' <summary>
''' Shows a report of raw clock-in rows for one company, driven entirely by the current selections
''' on FrmPointagesBrutPriteno, so that form must be open and filled in first. On load it rebuilds
''' its own designer controls, fills the dataset tables, then filters and sorts the TblPointBrut
''' default view. It then builds seven report parameters and refreshes the viewer. Escape closes the
''' form, and both activation and deactivation call Reduce_RAM_Memory.SaveMemory.
''' </summary>
Public Class FrmReportPointagesBrutPritenoSingle

    Private Sub FrmReportPointagesBrutPritenoSingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The controls are copied out first because Controls.Clear only detaches them; the
            ' copy lets each one be disposed afterwards.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Dim oldComponents As System.ComponentModel.IContainer = Me.components
            Dim oldDataSet As System.Data.DataSet = Me.EnrollPntDataSet
            Me.Controls.Clear()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            ' The container and dataset from the earlier InitializeComponent are disposed, and
            ' InitializeComponent then creates fresh ones, so the Fill calls below load the new
            ' dataset. Any exception in this rebuild is swallowed and loading carries on.
            If oldComponents IsNot Nothing Then oldComponents.Dispose()
            If oldDataSet IsNot Nothing Then oldDataSet.Dispose()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized 'Ecran Total 
        Catch ex As Exception

        End Try

        Me.TblPointBrutTableAdapter.Fill(Me.EnrollPntDataSet.TblPointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim date_imp As String = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim strType As String = Nothing
        Dim strUsername As String = My.Forms.MainMenu.LblUsername.Text

        ' Binding to DefaultView means the RowFilter by cod_soc and the Sort set next decide which
        ' rows the report sees and in what order.
        Me.TblPointBrutBindingSource.DataSource = Me.EnrollPntDataSet.TblPointBrut.DefaultView
        '----------filter by soc-------------
        Me.EnrollPntDataSet.TblPointBrut.DefaultView.RowFilter = "cod_soc='" & My.Forms.FrmPointagesBrutPriteno.CmbCompany.Tag & "'"
        '----------------------------------------
        '----------SORT DATA BY SELECTED SORT  -------------------------------------------------------------------------------------------
        Dim sort As String
        Dim sort_type As String

        ' Any index other than 0 to 3, including -1 for no selection, falls through to sorting by
        ' jour.
        If My.Forms.FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 0 Then
            sort = "mat_pers"
        ElseIf My.Forms.FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 1 Then
            sort = "nom_pers"
        ElseIf My.Forms.FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 2 Then
            sort = "lib_dep"
        ElseIf My.Forms.FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 3 Then
            sort = "lib_srv"
        Else
            sort = "jour"
        End If

        ' Only index 0 gives ASC; any other index, including -1, gives DESC.
        If My.Forms.FrmPointagesBrutPriteno.CmbSortType.SelectedIndex = 0 Then
            sort_type = "ASC"
        Else
            sort_type = "DESC"
        End If

        ' For example, sort index 1 with sort type index 0 gives "nom_pers ASC".
        Me.EnrollPntDataSet.TblPointBrut.DefaultView.Sort = sort & " " & sort_type
        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent


        Dim date_time As New Microsoft.Reporting.WinForms.ReportParameter("Date_Time", date_imp)
        ' The page number parameter is passed as an empty string.
        Dim page_number As New Microsoft.Reporting.WinForms.ReportParameter("Page_Number", "")

        'This is used to select the right company and display it on the report
        ClassCon.str_cod_company = My.Forms.FrmPointagesBrutPriteno.CmbCompany.Tag
        ' The order matters: the company code is assigned, Company_Name is called, and only then
        ' is ClassCon.str_company read for the parameter.
        ClassCon.Company_Name()
        Dim company_name As New Microsoft.Reporting.WinForms.ReportParameter("str_company", ClassCon.str_company)


        Dim _User As New Microsoft.Reporting.WinForms.ReportParameter("str_user", strUsername)


        ' The logo is taken as a file path in the application base folder, which is why external
        ' images are enabled before the parameters are set.
        Dim myrepimg = New Microsoft.Reporting.WinForms.ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory() & "logo.jpg")

        Dim reportComp As String = ""
        ' When checked, the label describes a group and depends on the CheckBox1 and CheckBox2
        ' pair, with all four combinations handled; otherwise it names one person.
        If My.Forms.FrmPointagesBrutPriteno.CheckBox3.Checked = True Then
            '----------------filter by department and service and staff -----------------------------------------------------------------------
            If My.Forms.FrmPointagesBrutPriteno.CheckBox1.Checked = False AndAlso My.Forms.FrmPointagesBrutPriteno.CheckBox2.Checked = True Then
                reportComp = My.Forms.FrmPointagesBrutPriteno.CmbDepartement.Text
            ElseIf My.Forms.FrmPointagesBrutPriteno.CheckBox1.Checked = True AndAlso My.Forms.FrmPointagesBrutPriteno.CheckBox2.Checked = True Then
                reportComp = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf My.Forms.FrmPointagesBrutPriteno.CheckBox1.Checked = False AndAlso My.Forms.FrmPointagesBrutPriteno.CheckBox2.Checked = False Then
                ' In VB, comparing a string with Nothing treats an empty text as Nothing, so the
                ' service is appended after a comma only when BtnService has text.
                If My.Forms.FrmPointagesBrutPriteno.BtnService.Text <> Nothing Then
                    reportComp = My.Forms.FrmPointagesBrutPriteno.CmbDepartement.Text & "," & My.Forms.FrmPointagesBrutPriteno.BtnService.Text
                Else
                    reportComp = My.Forms.FrmPointagesBrutPriteno.CmbDepartement.Text
                End If

            ElseIf My.Forms.FrmPointagesBrutPriteno.CheckBox1.Checked = True AndAlso My.Forms.FrmPointagesBrutPriteno.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows ignore it).
                reportComp = "Tous les départements"
            End If
            '-------------------------------------------------------------------------------------------------------------------------------------
        Else 'bulletin individuel
            ' For a selected value of 12, this gives "[12]-" followed by the combo text.
            reportComp = "[" & My.Forms.FrmPointagesBrutPriteno.CmbPersonnel.SelectedValue & "]-" & My.Forms.FrmPointagesBrutPriteno.CmbPersonnel.Text
        End If


        Dim str_comp As New Microsoft.Reporting.WinForms.ReportParameter("str_com", reportComp)

        ' The period label uses the short date forms of DTP1 and DTP2.
        Dim str_period As String = "Du " & My.Forms.FrmPointagesBrutPriteno.DTP1.Value.ToShortDateString & " Au " & My.Forms.FrmPointagesBrutPriteno.DTP2.Value.ToShortDateString
        Dim str_per As New Microsoft.Reporting.WinForms.ReportParameter("str_periode", str_period)

        Me.ReportViewer1.LocalReport.EnableExternalImages = True


        ' All seven parameters are set in one call before RefreshReport, and their names must
        ' match those declared in the report.
        Me.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {date_time, page_number, company_name, _User, myrepimg, str_comp, str_per})
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportPointagesBrutPritenoSingle_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both events, and any exception from SaveMemory is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate, Me.Activated
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
