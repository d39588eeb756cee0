' Shows a maximized report of shift records sorted by the choices made on FrmFilterRptShift, with
' the company name, current user, edit time and a logo passed as report parameters. On load it
' rebuilds the form's controls, fills the shift and logo tables, binds the sorted view and
' refreshes the viewer. Escape closes it, and each focus change triggers a memory-saving call.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportShift
    Private Sub FrmReportShift_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim str_company As ReportParameter
        Dim str_user, str_img As ReportParameter
        Dim time1 As ReportParameter
        Dim str_edit As String
        Dim str_pagenumber As ReportParameter
        Dim str_user_name As String
        Try
            ' The controls are copied to an array first, so the dispose loop does not walk the
            ' collection that Clear empties.
            Dim old_controls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(old_controls, 0)
            Me.Controls.Clear()
            For Each old_ctl As Control In old_controls
                old_ctl.Dispose()
            Next
            ' Disposing the designer components and calling InitializeComponent again gives fresh
            ' controls on every load; any failure here is swallowed and loading continues.
            If components IsNot Nothing Then components.Dispose()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        Me.TblShiftTableAdapter.Fill(Me.EnrollPntDataSet.TblShift)

        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        str_edit = "Edité le : " + Today.ToLongDateString + " à " + TimeOfDay.ToShortTimeString

        str_pagenumber = Nothing

        str_user_name = MainMenu.LblUsername.Text

        EnrollPntDataSet.TblShift.DefaultView.RowFilter = Nothing
        ' Sort is built from the combo tags, e.g. "Code" and "DESC" give "Code DESC".
        EnrollPntDataSet.TblShift.DefaultView.Sort = FrmFilterRptShift.CmbSort.Tag & " " & FrmFilterRptShift.CmbSortType.Tag
        TblShiftBindingSource.DataSource = EnrollPntDataSet.TblShift.DefaultView

        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = ZoomMode.Percent

        time1 = New ReportParameter("Date_Time", str_edit)
        str_pagenumber = New ReportParameter("Page_Number", "")
        ' str_cod_company must be set before Company_Name runs, since str_company is read from
        ' ClassCon right after.
        ClassCon.str_cod_company = MainMenu.LblCompany.Tag
        ClassCon.Company_Name()

        str_company = New ReportParameter("str_company", ClassCon.str_company)
        str_user = New ReportParameter("str_user", str_user_name)
        str_img = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        ' Needed so the report can load the logo from the file path in str_img.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' These names must match the parameters defined in the report.
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {time1, str_pagenumber, str_company, str_user, str_img})

        ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Escape
                Me.Close()
            Case Else
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

End Class
