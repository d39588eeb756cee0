' Builds and shows a local ReportViewer report of raw punch records for the company chosen on
' FrmFilterReportIndivPnt. On load, the form rebuilds its designer controls and fills the dataset
' tables. It then filters and sorts the V_PointBrut view and runs a grouped query through the
' shared ClassCon command to build a legend of motif counts. Header, user, logo path, employee and
' period parameters come from the filter form, MainMenu and ClassCon, and are set before the
' report refreshes. Escape closes the form, and each activation or deactivation calls
' Reduce_RAM_Memory.SaveMemory.
Imports Microsoft.Reporting.WinForms


Public Class FrmReportIndivPnt


    Private Sub FrmReportIndivPnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim date_time As String
        Dim page_number As String
        Dim str_DEPSERV As String
        Dim reportParameter_DateTime As ReportParameter
        Dim reportParameter_pageNb As ReportParameter
        Dim reportParameter_company As ReportParameter
        Dim reportParameter_user As ReportParameter
        Dim reportParameter_img As ReportParameter
        Dim reportParameter_com As ReportParameter
        Dim reportParameter_periode As ReportParameter
        Dim reportParameter_legend As ReportParameter
        Dim str_period As String
        Dim str_user, str_legend As String

        Try

            ' Controls are copied to an array before Clear so each can still be disposed after
            ' removal, and InitializeComponent then recreates them with a new dataset and binding
            ' source. Any exception here is swallowed and loading goes on.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Me.Controls.Clear()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            Me.V_PointBrutBindingSource.Dispose()
            Me.EnrollPntDataSet.Dispose()
            If components IsNot Nothing Then components.Dispose()
            Me.InitializeComponent()
            Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception

        End Try

        ' The fills must follow InitializeComponent, because the adapters and dataset they use
        ' were just recreated.
        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        date_time = "Edité le : " & Today.ToLongDateString & _
                " à " & TimeOfDay.ToShortTimeString
        page_number = Nothing
        str_user = MainMenu.LblUsername.Text
        V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        ' Only rows whose cod_soc equals the company code selected on the filter form stay visible
        ' to the report.
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = _
        "cod_soc='" & FrmFilterReportIndivPnt.CmbCompany.SelectedValue & "'"


        str_legend = ""
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' The query returns one row per COD_MOTIF with its count. The "?" placeholder is bound
            ' positionally below, and a null selection is bound as an empty string.
            .CommandText = "select DISTINCT COD_MOTIF,Count(COD_MOTIF) from V_PointBrut where cod_soc=?" & " Group By COD_MOTIF"
            .Parameters.Clear()
            .Parameters.AddWithValue("?", If(CStr(FrmFilterReportIndivPnt.CmbCompany.SelectedValue), ""))
        End With

        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
        ' Appending to Nothing with string + acts like appending to an empty string. For rows (A,
        ' 3) and (B, 1), the result is "A : 3", a new line, "B : 1" and a new line.
        str_legend = Nothing
        While ClassCon.SQLread.Read()
            str_legend = str_legend + ClassCon.SQLread(0).ToString + " : " + ClassCon.SQLread(1).ToString + vbNewLine
        End While
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()
        ' The trailing space leaves the legend non-empty even when the reader returns no rows.
        str_legend = str_legend + " "

        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = "JOUR ASC"


        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = ZoomMode.Percent

        reportParameter_DateTime = New ReportParameter("Date_Time", date_time)
        reportParameter_pageNb = New ReportParameter("Page_Number", "")
        ' The shared company code must be set before Company_Name runs, because the next line
        ' reads ClassCon.str_company.
        ClassCon.str_cod_company = FrmFilterReportIndivPnt.CmbCompany.SelectedValue
        ClassCon.Company_Name()
        reportParameter_company = New ReportParameter("str_company", ClassCon.str_company)
        reportParameter_user = New ReportParameter("str_user", str_user)
        reportParameter_img = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        str_DEPSERV = ""
        ' For a selected value of 12, the text "X" and a strDepSrv of "Y", this yields "[12]-X ,
        ' Y".
        str_DEPSERV = "" _
                   & "[" & FrmFilterReportIndivPnt.CmbPersonnel.SelectedValue & "]" _
                   & "-" & FrmFilterReportIndivPnt.CmbPersonnel.Text _
                   & " , " & FrmFilterReportIndivPnt.strDepSrv

        reportParameter_com = New ReportParameter("str_com", str_DEPSERV)
        str_period = "Du " & FrmFilterReportIndivPnt.DTP1.Value.ToShortDateString() & " Au " & FrmFilterReportIndivPnt.DTP2.Value.ToShortDateString()
        reportParameter_periode = New ReportParameter("str_periode", str_period)
        reportParameter_legend = New ReportParameter("str_legend", str_legend)
        ' External images must be enabled for the report to load the logo from the file path
        ' passed in str_img.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        ' Each name here must match a parameter declared in the report definition.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {reportParameter_DateTime, _
                                                                        reportParameter_pageNb, _
                                                                        reportParameter_company, _
                                                                        reportParameter_user, _
                                                                        reportParameter_img, _
                                                                        reportParameter_com, _
                                                                        reportParameter_periode, _
                                                                        reportParameter_legend})

        Me.ReportViewer1.RefreshReport()
    End Sub
    Private Sub FrmReportIndivPnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves both Activated and Deactivated, and any exception from SaveMemory is
    ''' ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate

        Try

            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception
        End Try


    End Sub
End Class
