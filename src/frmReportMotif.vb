' Shows a report of the motif table in a maximised viewer, first rebuilding the form's controls
' and then loading data and report parameters. Escape closes the form, and each activation or
' deactivation calls a shared memory helper.
Imports Microsoft.Reporting.WinForms
Public Class FrmReportMotif

    Private Sub FrmReportMotif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Disposes the viewer and components, then re-runs InitializeComponent to rebuild the
            ' form; any error here is ignored, so loading still continues.
            Me.ReportViewer1.Dispose()
            components.Dispose()
            Me.Controls.Clear()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        Me.TblMotifsTableAdapter.Fill(Me.EnrollPntDataSet.TblMotifs)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim Date_Time As String = "Edité le : " + Today.ToLongDateString + " à " + TimeOfDay.ToShortTimeString
        Dim ConfigFilter As String = Nothing
        Dim Username As String = My.Forms.MainMenu.LblUsername.Text

        ' Clearing filter and sort makes the report list every motif row in table order.
        With EnrollPntDataSet.TblMotifs.DefaultView
            .RowFilter = Nothing
            .Sort = Nothing
        End With
        Me.TblMotifsBindingSource.DataSource = Me.EnrollPntDataSet.TblMotifs.DefaultView

        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = ZoomMode.Percent

        Dim Date_Time_Param As New ReportParameter("Date_Time", Date_Time)
        Dim PageNumber_Param As New ReportParameter("Page_Number", "")
        ' The company code comes from the main menu label's Tag and must be set before
        ' Company_Name, because str_company is read right after.
        ClassCon.str_cod_company = CStr(My.Forms.MainMenu.LblCompany.Tag)
        ClassCon.Company_Name()
        Dim str_company_Param As New ReportParameter("str_company", ClassCon.str_company)
        Dim str_user As New ReportParameter("str_user", Username)
        Dim str_img_param As New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory + "logo.jpg")
        ' The logo is a file path, so external images must be enabled for the report to load it.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' These names must match the parameters defined in the report; Page_Number is sent empty.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {Date_Time_Param, PageNumber_Param, str_company_Param, str_user, str_img_param})
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportMotif_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Failures are ignored so that switching focus never raises an error.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
End Class
