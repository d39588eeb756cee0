' Loads the report data, keeps only the raw punch rows for the company chosen on the filter form,
' sorts them by day and sends heading values to a local report viewer. These values are the print
' time, company name, user, logo path and period. The filter form must still hold its selections
' when this form loads. Escape closes the form.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportCollectPntShift

    Private Sub FrmReportCollectPntShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load
        Try
            ' Clears the controls and rebuilds them from the designer before maximizing; any error
            ' here is ignored and loading continues.
            Me.Controls.Clear()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim Date_Time As String = "Edité le : " & Today.ToLongDateString() & " à " & TimeOfDay.ToShortTimeString
        Dim Branche As String = Nothing
        Dim User As String = MainMenu.LblUsername.Text
        Me.V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        ' Shows only rows whose cod_soc equals the selected company code.
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportCollectPntShift.CmbCompany.SelectedValue & "'"

        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = "JOUR ASC"

        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = ZoomMode.Percent
        Dim p1 As New ReportParameter("Date_Time", Date_Time)
        Dim p2 As New ReportParameter("Page_Number", "")
        ' The company code must be set before Company_Name runs, so that str_company is filled for
        ' p3.
        ClassCon.str_cod_company = CStr(FrmFilterReportCollectPntShift.CmbCompany.SelectedValue)
        ClassCon.Company_Name()
        Dim p3 As New ReportParameter("str_company", ClassCon.str_company)
        Dim p5 As New ReportParameter("str_user", User)
        Dim p6 As New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        Dim str_comment As String = ""
        str_comment = "Tous les personnels"
        Dim p4 As New ReportParameter("str_com", str_comment)
        Dim p7 As New ReportParameter("str_totalhourworked", FrmFilterReportCollectPntShift.strTotalHourWorked)
        Dim p8 As New ReportParameter("str_retard", FrmFilterReportCollectPntShift.strRetard)
        Dim p9 As New ReportParameter("str_totalhoursupp", FrmFilterReportCollectPntShift.strSupp)
        Dim str_periode As String = "Du " & FrmFilterReportCollectPntShift.DTP1.Value.ToShortDateString & " Au " & FrmFilterReportCollectPntShift.DTP2.Value.ToShortDateString
        Dim p10 As New ReportParameter("str_periode", str_periode)
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' Parameters are applied before RefreshReport, so the first render already shows them.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {p1, p2, p3, p5, p6, p4, p10})
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportCollectPntShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()


        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Runs on each activation or deactivation; any failure is ignored.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
