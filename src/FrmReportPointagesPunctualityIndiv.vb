' Builds and shows a punctuality report for a group or a single person. The form's controls are
' rebuilt, the raw punch view and logo tables are filled, and the view is filtered and sorted. Ten
' report parameters are then set and the viewer refreshed. Every criterion, including the company
' tag, sort choices, check boxes, dates and hour totals, is read from FrmPointagesPunctuality, so
' that form must be filled in before this one loads. The company name comes from ClassCon, and the
' motif legend comes from a query on the same view.
Imports Microsoft.Reporting.WinForms
Imports System.Math
Public Class FrmReportPointagesPunctualityIndiv

    Private Sub FrmReportPointagesPunctualityIndiv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Controls are copied to an array before the collection is cleared, so each one is
            ' disposed after removal rather than while the live collection is being walked.
            ' InitializeComponent then recreates them. Any exception here is swallowed and loading
            ' goes on.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Me.Controls.Clear()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If components IsNot Nothing Then components.Dispose()
            InitializeComponent()
            WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try


        ' This fill runs after InitializeComponent, so it loads the dataset that the new controls
        ' are bound to.
        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)

        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
        Dim str_title As String
        str_title = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString

        Dim str_com As String

        str_com = Nothing

        Dim ReportParamterDateTime As ReportParameter
        Dim ReportParamterPageNumber As ReportParameter
        Dim ReportParamterCompany As ReportParameter
        Dim ReportParamterUser As ReportParameter
        Dim ReportParamterImg As ReportParameter
        Dim ReportParamterLegend As ReportParameter
        Dim ReportParamterTitle As ReportParameter
        Dim Rptparam_periode As ReportParameter

        Dim str_user As String
        Dim strOrderBy As String
        Dim strSortType As String
        str_user = MainMenu.LblUsername.Text
        ' Binding to DefaultView lets the RowFilter and Sort set next decide which rows the report
        ' shows and in what order.
        V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesPunctuality.CmbCompany.Tag & "'"


        ' Sort indexes 0 to 3 pick a column. Any other index, including -1 when nothing is
        ' selected, sorts by jour. For example, sort index 1 with sort type 1 gives "nom_pers
        ' DESC".
        If (FrmPointagesPunctuality.CmbSort.SelectedIndex = 0) Then
            strOrderBy = "mat_pers"
        ElseIf (FrmPointagesPunctuality.CmbSort.SelectedIndex = 1) Then
            strOrderBy = "nom_pers"
        ElseIf (FrmPointagesPunctuality.CmbSort.SelectedIndex = 2) Then
            strOrderBy = "lib_dep"
        ElseIf (FrmPointagesPunctuality.CmbSort.SelectedIndex = 3) Then
            strOrderBy = "lib_srv"
        Else
            strOrderBy = "jour"
        End If
        If (FrmPointagesPunctuality.CmbSortType.SelectedIndex = 0) Then
            strSortType = "ASC"
        Else
            strSortType = "DESC"
        End If


        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = strOrderBy + " " + strSortType



        ReportViewer1.ShowParameterPrompts = True

        ReportViewer1.ZoomMode = ZoomMode.Percent

        ReportParamterDateTime = New ReportParameter("Date_Time", str_title)
        ReportParamterPageNumber = New ReportParameter("Page_Number", "")

        ' Company_Name works from str_cod_company, so the code must be assigned before the call,
        ' and the result is read from str_company afterwards.
        ClassCon.str_cod_company = FrmPointagesPunctuality.CmbCompany.Tag
        ClassCon.Company_Name()
        ReportParamterCompany = New ReportParameter("str_company", ClassCon.str_company)
        ReportParamterUser = New ReportParameter("str_user", str_user)
        ' The logo is passed as a file path under the application folder. EnableExternalImages is
        ' set further down so the local report may load it.
        ReportParamterImg = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory() & "logo.jpg")


        Dim title As String
        Dim str_legend As String
        Dim str_periode As String

        title = ""
        str_legend = ""
        mycommand.Connection = ClassCon.sqlcon

        mycommand.CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_PointBrut where cod_soc=?"
        mycommand.Parameters.Clear()
        ' When the company Tag is Nothing, an empty string is sent instead.
        mycommand.Parameters.AddWithValue("@cod_soc", If(CStr(FrmPointagesPunctuality.CmbCompany.Tag), ""))
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        str_legend = Nothing
        While ClassCon.SQLread.Read

            ' Builds the legend as "code : label " pairs on one line. With no rows, str_legend stays
            ' Nothing and the next concatenation leaves a single space.
            str_legend = str_legend + ClassCon.SQLread.Item(0).ToString + " : " + ClassCon.SQLread.Item(1).ToString + " "

        End While
        ' The reader is closed before the parameters are cleared and before the connection is used
        ' again.
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()
        str_legend = str_legend + " "
        ' CheckBox3 selects a group title built from department and service. Otherwise the single
        ' person chosen in CmbPersonnel names the report. With CheckBox1 and CheckBox2 both
        ' checked, the title lists all departments, services and personnel.
        If (FrmPointagesPunctuality.CheckBox3.Checked) Then
            If (FrmPointagesPunctuality.CheckBox1.Checked = False And FrmPointagesPunctuality.CheckBox2.Checked = True) Then
                title = FrmPointagesPunctuality.CmbDepartement.Text
            ElseIf (FrmPointagesPunctuality.CheckBox1.Checked = True And FrmPointagesPunctuality.CheckBox2.Checked = True) Then
                title = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf (FrmPointagesPunctuality.CheckBox1.Checked = False And FrmPointagesPunctuality.CheckBox2.Checked = False) Then

                If (FrmPointagesPunctuality.BtnService.Text <> Nothing) Then
                    title = FrmPointagesPunctuality.CmbDepartement.Text + "," + FrmPointagesPunctuality.BtnService.Text
                Else
                    title = FrmPointagesPunctuality.CmbDepartement.Text
                End If

            ElseIf (FrmPointagesPunctuality.CheckBox1.Checked = True And FrmPointagesPunctuality.CheckBox2.Checked = False) Then
                ' With every department the service is not a criterion (the rows ignore it).
                title = "Tous les départements"

            End If

        Else


            ' This yields text such as "[value]-name", with the selected value in brackets.
            title = "[" & FrmPointagesPunctuality.CmbPersonnel.SelectedValue & "]-" & FrmPointagesPunctuality.CmbPersonnel.Text

        End If

        ReportParamterTitle = New ReportParameter("str_com", title)



        ' Both dates use the short date format of the current culture.
        str_periode = "Du " + FrmPointagesPunctuality.DTP1.Value.ToShortDateString + " Au " + FrmPointagesPunctuality.DTP2.Value.ToShortDateString
        Rptparam_periode = New ReportParameter("str_periode", str_periode)

        ReportParamterLegend = New ReportParameter("str_legend", str_legend)
        Dim tot_date_on As String
        Dim tot_date_off As String
        ' The totals are computed on FrmPointagesPunctuality and passed to the report as text,
        ' unchanged.
        tot_date_on = FrmPointagesPunctuality.strTotalHourOn
        tot_date_off = FrmPointagesPunctuality.strTotalHourOff
        Dim ReportParamterTotOn As ReportParameter
        Dim ReportParamterTotOff As ReportParameter
        ReportParamterTotOn = New ReportParameter("str_on", tot_date_on)
        ReportParamterTotOff = New ReportParameter("str_off", tot_date_off)
        ReportViewer1.LocalReport.EnableExternalImages = True

        ' The parameter names must match those defined in the report. All ten are set together
        ' before RefreshReport renders.
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {ReportParamterDateTime, ReportParamterPageNumber, ReportParamterCompany, ReportParamterUser, ReportParamterImg, ReportParamterTitle, Rptparam_periode, ReportParamterLegend, ReportParamterTotOn, ReportParamterTotOff})

        ReportViewer1.RefreshReport()

    End Sub

    Private Sub FrmReportPointagesPunctualityIndiv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes the report form.
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Exceptions from this call on each activation or deactivation are ignored, so the
            ' form keeps working.
            Reduce_RAM_Memory.SaveMemory()   '@Reduce RAM Memory For Form
        Catch ex As Exception

        End Try
    End Sub
End Class
