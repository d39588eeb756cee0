''' <summary>
''' Builds and shows an individual attendance report for one company and one staff member. On load,
''' the form rebuilds its controls and fills the V_PointBrut table. It filters that table by the
''' company code held in the filter form's CmbCompany.Tag and queries a count per COD_MOTIF to make
''' a legend. It then passes the company, user, personnel, period, legend and logo path to the
''' ReportViewer as parameters. The load relies on shared objects (mycommand, sqlcon, SQLread,
''' str_cod_company, str_company) and on the filter form and MainMenu already holding their values.
''' </summary>
Public Class FrmReportIndivPntPriteno

    Private Sub FrmReportIndivPntPriteno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Disposes every existing control and recreates them with InitializeComponent; any
            ' exception here is swallowed so loading still goes on.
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

        ' Filling must come before binding and setting RowFilter, since both act on the same
        ' DefaultView.
        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        Dim str_date As String = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim str_time As String = Nothing
        Dim Str_User As String = MainMenu.LblUsername.Text

        Me.V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        ' The view is narrowed only by company here; the code applies no personnel or date filter
        ' to the bound view.
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportIndivPntPriteno.CmbCompany.Tag & "'"
        Dim str_Legend As String = ""

        With mycommand
            .Connection = sqlcon
            ' GROUP BY gives one row per motif code with its count; the ? placeholder is filled by
            ' position, so the parameter's name does not matter.
            .CommandText = "select DISTINCT COD_MOTIF,Count(COD_MOTIF) from V_PointBrut where cod_soc=?" & " Group By COD_MOTIF"
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", FrmFilterReportIndivPntPriteno.CmbCompany.Tag & "")
        End With
        SQLread = mycommand.ExecuteReader

        'Cod_Motif en reduires
        str_Legend = Nothing
        ' Rows ("A",3) and ("B",1) give "A : 3" and "B : 1", each followed by a new line; adding
        ' to Nothing starts from an empty string.
        While SQLread.Read = True
            str_Legend += SQLread(0).ToString + " : " + SQLread(1).ToString + vbNewLine
        End While
        ' The reader is closed before the shared command is cleared, so the command can be used
        ' again.
        SQLread.Close()
        mycommand.Parameters.Clear()
        ' The trailing space keeps the legend non-empty even when the query returns no rows.
        str_Legend += " "
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = "JOUR ASC"
        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        'PARAMETRES
        Dim parameterDateEdition As New Microsoft.Reporting.WinForms.ReportParameter("Date_Time", str_date)
        Dim parameterPageNumber As New Microsoft.Reporting.WinForms.ReportParameter("Page_Number", "")

        ' str_cod_company is set before Company_Name is called, and str_company is read right
        ' after that call.
        str_cod_company = FrmFilterReportIndivPntPriteno.CmbCompany.Tag
        Call Company_Name()
        Dim parameterCompany As New Microsoft.Reporting.WinForms.ReportParameter("str_company", str_company)
        Dim parameterUser As New Microsoft.Reporting.WinForms.ReportParameter("str_user", Str_User)

        Dim parameterImg As New Microsoft.Reporting.WinForms.ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        'J'utilise Matricule pour le code de ID Personnel
        Dim str_com As String = ""
        ' A selected value of 12 gives "[12]-" followed by the personnel name shown in the combo
        ' box.
        str_com = "[" & FrmFilterReportIndivPntPriteno.CmbPersonnel.SelectedValue & "]-" & FrmFilterReportIndivPntPriteno.CmbPersonnel.Text
        Dim parameterPersonnel As New Microsoft.Reporting.WinForms.ReportParameter("str_com", str_com)
        Dim str_periode As String = "Du " & FrmFilterReportIndivPntPriteno.DTP1.Value.ToShortDateString & " Au " & FrmFilterReportIndivPntPriteno.DTP2.Value.ToShortDateString
        Dim parameterPeriode As New Microsoft.Reporting.WinForms.ReportParameter("str_periode", str_periode)

        Dim parameterLegend As New Microsoft.Reporting.WinForms.ReportParameter("str_legend", str_Legend)

        ' Lets the report load the logo from the file path passed in str_img.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        ' All eight parameters are set in one call; each name must match a parameter defined in
        ' the report.
        Me.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {parameterDateEdition, parameterPageNumber, parameterCompany, parameterUser, parameterImg, parameterPersonnel, parameterPeriode, parameterLegend})
        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub FrmReportIndivPntPriteno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Runs each time the form gains or loses focus; any error is ignored.
            Call SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
