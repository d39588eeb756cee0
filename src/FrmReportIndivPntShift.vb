' Shows a local report of the V_PointBrut rows for the company, employee and period chosen on
' FrmFilterReportIndivPntShift, so that form's fields must be set before this one loads. On load
' it rebuilds its controls, fills two dataset tables, builds a legend of per-motif counts with a
' direct query, and passes header text, the period, the user, a logo path and the filter form's
' totals as report parameters before refreshing. Escape closes the form.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportIndivPntShift

    Private Sub FrmReportIndivPntShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Disposing and clearing the controls and then rerunning InitializeComponent gives
            ' each load a new viewer and dataset. Any error here is ignored and loading carries
            ' on.
            If components IsNot Nothing Then components.Dispose()
            Me.ReportViewer1.Dispose()
            Me.EnrollPntDataSet.Dispose()
            Me.Controls.Clear()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception

        End Try

        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
        Dim Date_Time As String = "Edité le : " + Today.ToLongDateString() + " à " + TimeOfDay.ToShortTimeString()
        Dim Page_Number As String = Nothing
        Dim str_user As String = My.Forms.MainMenu.LblUsername.Text
        V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        'Apply Filter
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportIndivPntShift.CmbCompany.SelectedValue & "'"
        Dim strlegend As String = ""
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' The "?" placeholder is positional and is bound by the AddWithValue call below; rows
            ' are grouped per motif code and label.
            .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF,Count(COD_MOTIF) from V_PointBrut where cod_soc=?" & " Group By COD_MOTIF,LIB_MOTIF"
            .Parameters.Clear()
            .Parameters.AddWithValue("?", Convert.ToString(FrmFilterReportIndivPntShift.CmbCompany.SelectedValue))
        End With
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        strlegend = Nothing
        While ClassCon.SQLread.Read
            ' A row (A, Absence, 3) appends "A : Absence : 3 ". VB's + treats the Nothing start
            ' value as an empty string, so the first row concatenates cleanly.
            strlegend += ClassCon.SQLread(0).ToString + " : " + ClassCon.SQLread(1).ToString + " : " + ClassCon.SQLread(2).ToString + " "
        End While
        ' The shared reader is closed and the parameters cleared so that ClassCon.mycommand can be
        ' reused later.
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()
        strlegend &= " "
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = "JOUR ASC"
        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        'Logo Company
        'Str Company
        ClassCon.str_cod_company = FrmFilterReportIndivPntShift.CmbCompany.SelectedValue
        ClassCon.Company_Name()
        Dim str_company As String = ClassCon.str_company
        'Str Img
        Dim str_img As String = AppDomain.CurrentDomain.BaseDirectory() + "logo.jpg"
        'Company
        Dim str_com As String = ""
        str_com = "[" & FrmFilterReportIndivPntShift.CmbPersonnel.SelectedValue & "]-" & FrmFilterReportIndivPntShift.CmbPersonnel.Text & " , " & FrmFilterReportIndivPntShift.strDepSrv
        'Periode
        Dim str_periode As String = "Du " & FrmFilterReportIndivPntShift.DTP1.Value.ToShortDateString & " Au " & FrmFilterReportIndivPntShift.DTP2.Value.ToShortDateString
        'Set Parameters
        Dim Rpt1Date As New ReportParameter("Date_Time", Date_Time)
        Dim Rpt1Page As New ReportParameter("Page_Number", "")
        Dim Rpt1company As New ReportParameter("str_company", str_company)
        Dim Rpt1user As New ReportParameter("str_user", str_user)
        Dim Rpt1img As New ReportParameter("str_img", str_img)
        Dim Rpt1com As New ReportParameter("str_com", str_com)
        Dim Rpt1per As New ReportParameter("str_periode", str_periode)
        Dim Rpt1leg As New ReportParameter("str_legend", strlegend)
        Dim RptStrHourWorked As New ReportParameter("str_totalhourworked", FrmFilterReportIndivPntShift.strTotalHourWorked)

        Dim RptStrRetard As New ReportParameter("str_retard", FrmFilterReportIndivPntShift.strRetard)
        Dim RptStrSupp As New ReportParameter("str_totalhoursupp", FrmFilterReportIndivPntShift.strSupp)
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' All eleven parameters are set in one call; each name must match a parameter defined in
        ' the report.
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {Rpt1Date, Rpt1Page, Rpt1company, Rpt1user, Rpt1img, Rpt1com, Rpt1per, Rpt1leg, RptStrHourWorked, RptStrRetard, RptStrSupp})
        Me.ReportViewer1.RefreshReport()

        ' Clears the department text on the filter form so that a later report does not reuse it.
        FrmFilterReportIndivPntShift.strDepSrv = ""


    End Sub

    Private Sub FrmReportIndivPntShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' One handler covers both activation and deactivation, and it ignores any error from
    ''' SaveMemory.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception

        End Try
    End Sub
End Class
