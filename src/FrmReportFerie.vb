' Builds and shows the holiday report. On load, the form rebuilds its controls and fills the
' TblFeries and TblLogo tables. It filters and sorts the rows using the choices on
' FrmFilterRptFerie, then passes a print stamp, the user, the company and a logo path to the local
' report. MainMenu and FrmFilterRptFerie must already hold their values when this form loads.
' Escape closes the form.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Public Class FrmReportFerie

    Private Sub FrmReportFerie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Date_Time, Page_Number, str_img As String
        Dim DateParam, PageParam, CompanyParam, UserParam, ImgParam As ReportParameter
        Dim str_user As String

        Try
            ' The controls are copied to an array first because Clear empties the collection, and
            ' the old controls must still be reachable so they can be disposed before
            ' InitializeComponent creates new ones.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Me.Controls.Clear() 'remove all old controls
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If components IsNot Nothing Then components.Dispose()
            InitializeComponent() 'reload controls
            Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception

        End Try
        Me.TblFeriesTableAdapter.Fill(Me.EnrollPntDataSet.TblFeries)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
        Date_Time = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString

        Page_Number = Nothing

        str_user = MainMenu.LblUsername.Text

        ' The report must be bound to the DefaultView, not to the table itself, or the filter and
        ' sort below are ignored.
        TblFeriesBindingSource.DataSource = EnrollPntDataSet.TblFeries.DefaultView
        If FrmFilterRptFerie.CheckBox1.Checked = False Then
            ' Single quotes are doubled so the year text stays a valid literal, so a year text X
            ' gives the filter ANNEE='X'.
            EnrollPntDataSet.TblFeries.DefaultView.RowFilter = "ANNEE='" & FrmFilterRptFerie.CmbYear.Text.Replace("'", "''") & "'"
        Else
            EnrollPntDataSet.TblFeries.DefaultView.RowFilter = Nothing
        End If

        ' The column name from one Tag and the direction from the other are joined with a space,
        ' so the Tags "ANNEE" and "DESC" give "ANNEE DESC".
        EnrollPntDataSet.TblFeries.DefaultView.Sort = FrmFilterRptFerie.CmbSort.Tag & " " & FrmFilterRptFerie.CmbSortType.Tag


        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = ZoomMode.Percent
        DateParam = New ReportParameter("Date_Time", Date_Time)
        PageParam = New ReportParameter("Page_Number", "") 'Paging

        str_cod_company = MainMenu.LblCompany.Tag

        ' str_cod_company is assigned before this call, and str_company is read after it.
        Company_Name()

        CompanyParam = New ReportParameter("str_company", str_company)
        UserParam = New ReportParameter("str_user", str_user)
        ImgParam = New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        ' This is needed so the report can load the logo from the file path in str_img.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {DateParam, PageParam, CompanyParam, UserParam, ImgParam})
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportFerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' This runs on both activation and deactivation, and any exception from SaveMemory is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate, Me.Activated
        Try
            SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
