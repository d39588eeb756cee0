Imports System
Imports System.Data.OleDb

''' <summary>
''' Report form that shows the selected employee's report for the company, period and person picked
''' on FrmFilterReportIndivPnt, so those filter controls must still hold their values when this form
''' loads.
''' </summary>
Public Class FrmReportIndivPntSingle


    Private Sub FrmReportIndivPntSingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Copies the controls into an array before clearing so each can be disposed after
            ' leaving the collection, then disposes the adapters and dataset and rebuilds
            ' everything through InitializeComponent; any exception here is swallowed and loading
            ' continues.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Me.Controls.Clear()
            For Each oldCtl As Control In oldControls
                oldCtl.Dispose()
            Next
            If components IsNot Nothing Then components.Dispose()
            Me.V_PointBrutTableAdapter.Dispose()
            Me.TblLogoTableAdapter.Dispose()
            Me.EnrollPntDataSet.Dispose()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        ' Both tables must be filled before the binding source and report read them.
        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim date_time, Page_Number As String
        ' French print stamp built from the current date and time, for example "Edité le : <long
        ' date> à <short time>".
        date_time = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Page_Number = Nothing

        Dim str_user As String = MainMenu.LblUsername.Text

        V_PointBrutBindingSource.DataSource = EnrollPntDataSet.V_PointBrut.DefaultView
        'filter part
        EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportIndivPnt.CmbCompany.SelectedValue & "'"
        Dim str_Legend As String = ""
        With mycommand
            .Connection = sqlcon
            ' Counts rows per COD_MOTIF for the company, with the value bound to the positional
            ' "?" placeholder; motifs A, A, B would give legend lines "A : 2" and "B : 1".
            .CommandText = "select DISTINCT COD_MOTIF,Count(COD_MOTIF) from V_PointBrut where cod_soc=?" & " Group By COD_MOTIF"
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", "" & FrmFilterReportIndivPnt.CmbCompany.SelectedValue)
        End With
        SQLread = mycommand.ExecuteReader
        ' The shared command's parameters are cleared after execution so later users of mycommand
        ' start empty.
        mycommand.Parameters.Clear()

        str_Legend = Nothing
        While SQLread.Read
            str_Legend = str_Legend & SQLread.Item(0).ToString & " : " & SQLread.Item(1).ToString & ControlChars.NewLine
        End While
        SQLread.Close()
        ' With no rows the legend stays Nothing, and this append turns it into a single space.
        str_Legend &= " "
        EnrollPntDataSet.V_PointBrut.DefaultView.Sort = "JOUR ASC"

        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent

        Dim rp_date_time As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("Date_Time", date_time)
        Dim rp_Page_Number As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("Page_Number", "")
        ' str_cod_company is set before Company_Name is called, and str_company is read right
        ' after it.
        str_cod_company = FrmFilterReportIndivPnt.CmbCompany.SelectedValue
        Company_Name()

        Dim rp_str_company As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_company", str_company)
        Dim rp_str_user As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_user", str_user)
        Dim rp_str_img As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        Dim str_com As String = ""
        ' Personnel line such as "[code]-name , department/service", taken from the filter form's
        ' combo and strDepSrv.
        str_com = "[" & FrmFilterReportIndivPnt.CmbPersonnel.SelectedValue & "]-" & FrmFilterReportIndivPnt.CmbPersonnel.Text & " , " & FrmFilterReportIndivPnt.strDepSrv
        Dim rp_str_com As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_com", str_com)
        Dim StrPeriod As String = "Du " & FrmFilterReportIndivPnt.DTP1.Value.ToShortDateString & " Au " & FrmFilterReportIndivPnt.DTP2.Value.ToShortDateString

        Dim rp_str_Period As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_periode", StrPeriod)
        Dim rp_str_Legend As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_legend", str_Legend)

        ' Needed so the report can load the logo from the file path passed in str_img.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' All eight parameter names must match those declared in the report definition, or
        ' SetParameters fails.
        Me.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {rp_date_time, rp_Page_Number, rp_str_company, rp_str_user, rp_str_img, rp_str_com, rp_str_Period, rp_str_Legend})
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportIndivPntSingle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Runs on both activation and deactivation; any failure of the memory call is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate, MyBase.Activated
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub


   
End Class
