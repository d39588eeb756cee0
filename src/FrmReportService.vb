' Shows a maximized local report of the V_SERV rows, filtered and sorted by the choices made on
' FrmFilterRptService. The report header gets the print time, the company name, the user and a
' logo file. On load the form rebuilds its controls, fills the dataset, then sets the row filter
' and sort on the table's default view. It then passes five report parameters before refreshing
' the viewer. Escape closes the form, and each activation or deactivation calls a memory-saving
' routine.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportService

    Private Sub FrmReportService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strdate As String
        Dim strserv As String
        Dim struser As String
        Try
            ' The current controls are copied out, cleared and disposed, then InitializeComponent
            ' recreates them, so the viewer and adapters are new on each load; any error here is
            ' ignored.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Me.Controls.Clear()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If components IsNot Nothing Then components.Dispose()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try
        Me.V_SERVTableAdapter.Fill(Me.EnrollPntDataSet.V_SERV)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        strdate = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        strserv = Nothing
        struser = MainMenu.LblUsername.Text
        Me.V_SERVBindingSource.DataSource = Me.EnrollPntDataSet.V_SERV.DefaultView
        ' With the checkbox clear, rows must match both the company and department codes held in
        ' the combo Tags; when checked, only the company code filters.
        If FrmFilterRptService.CheckBox1.Checked = False Then
            Me.EnrollPntDataSet.V_SERV.DefaultView.RowFilter = "cod_soc='" & FrmFilterRptService.CmbCompany.Tag & "'" & " and cod_dep='" & FrmFilterRptService.CmbDepartement.Tag & "'"
        Else
            Me.EnrollPntDataSet.V_SERV.DefaultView.RowFilter = "cod_soc='" & FrmFilterRptService.CmbCompany.Tag & "'"
        End If
        ' The sort string is the CmbSort Tag, a space, then the CmbSortType Tag.
        Me.EnrollPntDataSet.V_SERV.DefaultView.Sort = FrmFilterRptService.CmbSort.Tag & " " & FrmFilterRptService.CmbSortType.Tag
        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = ZoomMode.Percent
        ' VB array bounds are inclusive, so rpt(4) gives five slots, indices 0 to 4.
        Dim rpt(4) As ReportParameter

        rpt(0) = New ReportParameter("Date_Time", strdate)
        rpt(1) = New ReportParameter("Page_Number", "")
        ' The company code is set on ClassCon before Company_Name runs, and str_company is read
        ' afterwards.
        ClassCon.str_cod_company = FrmFilterRptService.CmbCompany.Tag
        ClassCon.Company_Name()
        rpt(2) = New ReportParameter("str_company", ClassCon.str_company)
        rpt(3) = New ReportParameter("str_user", struser)

        rpt(4) = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        ' External images must be enabled so the report can load logo.jpg from the application's
        ' base directory by path.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.SetParameters(rpt)

        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportService_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
End Class
