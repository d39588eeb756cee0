' Builds and shows a report of raw time-clock records for the company, scope, period, sort order
' and user chosen on FrmPointagesBrutSolleRel. On load, it fills the dataset tables and then
' filters and sorts the default view of TblPointBrut, which the report's binding source reads. It
' then passes seven header parameters to the local report and renders it. Escape closes the form,
' and activating or deactivating the form calls Reduce_RAM_Memory.SaveMemory.
Imports Microsoft.Reporting.WinForms
Public Class FrmReportPointagesBrutSolleRel

    Private Sub FrmReportPointagesBrutSolleRel_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' The viewer and the designer components are disposed and then rebuilt by
            ' InitializeComponent, which gives a fresh viewer on each load. Any exception from
            ' this step is swallowed, so loading continues.
            Me.ReportViewer1.Dispose()
            components.Dispose()
            Me.Controls.Clear()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try
        ' Both tables are filled before binding, so the filter and sort set below apply to loaded
        ' rows.
        Me.TblPointBrutTableAdapter.Fill(Me.EnrollPntDataSet.TblPointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
        Dim HDate = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString()

        Dim strDepart As String
        strDepart = Nothing

        Dim NomAgent As String
        NomAgent = MainMenu.LblUsername.Text

        Me.TblPointBrutBindingSource.DataSource = Me.EnrollPntDataSet.TblPointBrut.DefaultView
        ' Only rows whose cod_soc equals the company code held in CmbCompany.Tag stay visible.
        Me.EnrollPntDataSet.TblPointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesBrutSolleRel.CmbCompany.Tag & "'"

        Dim ColSort As String
        'Order By
        If FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 0 Then
            ColSort = "mat_pers"
        ElseIf FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 1 Then
            ColSort = "nom_pers"
        ElseIf FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 2 Then
            ColSort = "lib_dep"
        ElseIf FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 3 Then
            ColSort = "lib_srv"
        Else
            ColSort = "jour"
        End If


        Dim ColType As String
        If FrmPointagesBrutSolleRel.CmbSortType.SelectedIndex = 0 Then
            ColType = "ASC"
        Else
            ColType = "DESC"
        End If

        ' For example, CmbSort index 2 with CmbSortType index 1 gives the sort "lib_dep DESC".
        Me.EnrollPntDataSet.TblPointBrut.DefaultView.Sort = ColSort & " " & ColType

        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent

        Dim p_DateTime = New ReportParameter("Date_Time", HDate)
        Dim p_PageNumber = New ReportParameter("Page_Number", "")



        ' The company name is read from str_company right after Company_Name runs with the code
        ' just assigned.
        ClassCon.str_cod_company = FrmPointagesBrutSolleRel.CmbCompany.Tag
        ClassCon.Company_Name()

        Dim p_Company = New ReportParameter("str_company", ClassCon.str_company)


        Dim p_User = New ReportParameter("str_user", NomAgent)


        ' The logo is a file beside the executable, so EnableExternalImages is switched on before
        ' the parameters are set.
        Dim p_Logo = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        Dim Str_departement As String = ""

        ' With CheckBox3 checked, CheckBox1 and CheckBox2 pick the scope text. For example, both
        ' unchecked with a service label gives "department,service".
        If FrmPointagesBrutSolleRel.CheckBox3.Checked = True Then
            If FrmPointagesBrutSolleRel.CheckBox1.Checked = False AndAlso FrmPointagesBrutSolleRel.CheckBox2.Checked = True Then
                Str_departement = FrmPointagesBrutSolleRel.CmbDepartement.Text
            ElseIf FrmPointagesBrutSolleRel.CheckBox1.Checked = True AndAlso FrmPointagesBrutSolleRel.CheckBox2.Checked = True Then
                Str_departement = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf FrmPointagesBrutSolleRel.CheckBox1.Checked = False AndAlso FrmPointagesBrutSolleRel.CheckBox2.Checked = False Then
                If FrmPointagesBrutSolleRel.BtnService.Text <> Nothing Then
                    Str_departement = FrmPointagesBrutSolleRel.CmbDepartement.Text & "," & FrmPointagesBrutSolleRel.BtnService.Text
                Else
                    Str_departement = FrmPointagesBrutSolleRel.CmbDepartement.Text
                End If
            ElseIf FrmPointagesBrutSolleRel.CheckBox1.Checked = True AndAlso FrmPointagesBrutSolleRel.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows ignore it).
                Str_departement = "Tous les départements"
            End If


        Else
            ' Otherwise a single person is shown, as the selected value in brackets followed by
            ' the display text.
            Str_departement = "[" & FrmPointagesBrutSolleRel.CmbPersonnel.SelectedValue & "]-" & FrmPointagesBrutSolleRel.CmbPersonnel.Text
        End If

        Dim p_Com = New ReportParameter("str_com", Str_departement)
        Dim PeriodeEdition As String = "Du " & FrmPointagesBrutSolleRel.DTP1.Value.ToShortDateString & " Au " & FrmPointagesBrutSolleRel.DTP2.Value.ToShortDateString

        Dim p_Periode = New ReportParameter("str_periode", PeriodeEdition)


        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' All seven parameters are set in one call before RefreshReport renders the report with
        ' them.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {p_DateTime, p_PageNumber, p_Company, p_User, p_Logo, p_Com, p_Periode})

        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportPointagesBrutSolleRel_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' The same handler runs on both activation and deactivation, and any failure of SaveMemory is
    ''' ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
