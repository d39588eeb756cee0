' Shows a department report. On load it rebuilds the form's controls, fills the department view
' and logo tables, then filters and sorts the department rows using tags chosen on the filter
' form. It then passes the edit date, company name, user name and logo path to the local report
' and refreshes it. Pressing Escape closes the form, and each activation or deactivation calls
' SaveMemory.
Imports Microsoft.Reporting.WinForms
Public Class FrmReportDepartement
    Private Sub FrmReportDepartement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Keep the current controls and components so they can be disposed after
            ' InitializeComponent creates fresh ones; any error here is ignored and loading
            ' continues.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Dim oldComponents As System.ComponentModel.IContainer = Me.components
            Me.Controls.Clear()
            InitializeComponent()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If oldComponents IsNot Nothing Then oldComponents.Dispose()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try
        Me.V_DEPTableAdapter.Fill(Me.EnrollPntDataSet.V_DEP)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
        Dim Date_Edit As String = "Edité le : " & Today.ToLongDateString() & " à " & TimeOfDay.ToShortTimeString()

        Dim Page_Number As String = Nothing
        Dim str_user As String = MainMenu.LblUsername.Text

        ' Binding to DefaultView lets the RowFilter and Sort set next decide which rows the report
        ' shows and in what order.
        V_DEPBindingSource.DataSource = Me.EnrollPntDataSet.V_DEP.DefaultView
        ' Keeps only rows whose cod_soc equals the company tag from the filter form.
        Me.EnrollPntDataSet.V_DEP.DefaultView.RowFilter = "cod_soc= '" & FrmFilterRptDepartement.CmbCompany.Tag & "'"
        Me.EnrollPntDataSet.V_DEP.DefaultView.Sort = FrmFilterRptDepartement.CmbSort.Tag & " " & FrmFilterRptDepartement.CmbSortType.Tag


        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = ZoomMode.Percent
        Dim rp1 As ReportParameter
        Dim rp2 As ReportParameter
        Dim rp3 As ReportParameter
        Dim rp4 As ReportParameter
        Dim rp5 As ReportParameter


        rp2 = New ReportParameter("Date_Time", Date_Edit)
        rp4 = New ReportParameter("Page_Number", "")

        ' str_cod_company is set before Company_Name runs, and str_company is read right after for
        ' rp1, so this order must stay.
        str_cod_company = FrmFilterRptDepartement.CmbCompany.Tag
        Company_Name()
        rp1 = New ReportParameter("str_company", str_company)
        rp5 = New ReportParameter("str_user", str_user)
        rp3 = New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        ' Each name must match a parameter declared in the report definition, or SetParameters
        ' throws.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {rp2, rp4, rp1, rp5, rp3})

        'refresh the report
        Me.ReportViewer1.RefreshReport()
    End Sub
    Private Sub FrmReportDepartement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Any exception from SaveMemory is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            SaveMemory() 'Reduce Using Memory
        Catch ex As Exception

        End Try

    End Sub
End Class
