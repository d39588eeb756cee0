''' <summary>
''' Shows a maximized report of raw punch records for the company chosen on FrmPointagesBrutPriteno.
''' It fills the punch and logo tables, then filters and sorts the punch view using that form's
''' controls. It also builds the header parameters (print date and time, company name, user, logo
''' path, selection summary and period) and sends them to the local report. The load handler reads
''' that criteria form's controls directly, so it must hold the user's choices before this form
''' opens. Escape closes the window, and each activation or deactivation calls
''' Reduce_RAM_Memory.SaveMemory.
''' </summary>
Public Class FrmReportPointagesBrutPriteno

    Private Sub FrmReportPointagesBrutPriteno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The current controls are copied out and cleared, InitializeComponent rebuilds the
            ' designer layout, and then the old controls and component container are disposed. Any
            ' exception here is swallowed, so the data loading below still runs.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Dim oldComponents As System.ComponentModel.IContainer = Me.components
            Me.Controls.Clear()
            Me.InitializeComponent()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If oldComponents IsNot Nothing Then oldComponents.Dispose()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        ' These Fill calls sit outside the Try, so a database error here leaves the Load handler.
        Me.TblPointBrutTableAdapter.Fill(Me.EnrollPntDataSet.TblPointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim date_heure As String = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim filtre As String = Nothing

        ' The user name shown on the report is taken from the main menu's label.
        Dim str_make_user As String = My.Forms.MainMenu.LblUsername.Text

        'Data Source
        TblPointBrutBindingSource.DataSource = EnrollPntDataSet.TblPointBrut.DefaultView
        'DataFilter
        EnrollPntDataSet.TblPointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesBrutPriteno.CmbCompany.Tag & "'"

        'Sorting
        'Simple sort
        Dim str_sort As String = Nothing
        ' Index 0 sorts by mat_pers, 1 by nom_pers, 2 by lib_dep and 3 by lib_srv. Any other
        ' index, including -1 when nothing is selected, falls back to jour.
        If FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 0 Then
            str_sort = "mat_pers"
        Else
            If FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 1 Then
                str_sort = "nom_pers"
            Else
                If FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 2 Then
                    str_sort = "lib_dep"
                Else
                    If FrmPointagesBrutPriteno.CmbSort.SelectedIndex = 3 Then
                        str_sort = "lib_srv"
                    Else
                        str_sort = "jour"
                    End If
                End If
            End If
        End If
        Dim str_sort_type As String
        ' Only index 0 gives ASC, so an empty selection sorts descending. For example, sort index
        ' 3 with type index 0 yields "lib_srv ASC".
        If FrmPointagesBrutPriteno.CmbSortType.SelectedIndex = 0 Then
            str_sort_type = "ASC"
        Else
            str_sort_type = "DESC"
        End If
        EnrollPntDataSet.TblPointBrut.DefaultView.Sort = str_sort & " " & str_sort_type


        ReportViewer1.ShowParameterPrompts = True

        ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent

        'PARAMETRAGE DES PARAMETRES
        'Env User
        Dim env_date_heure As New Microsoft.Reporting.WinForms.ReportParameter("Date_Time", date_heure)
        ' Page_Number is sent empty.
        Dim env_page As New Microsoft.Reporting.WinForms.ReportParameter("Page_Number", "")
        'Logo Company
        ClassCon.str_cod_company = FrmPointagesBrutPriteno.CmbCompany.Tag
        ' The company code is set on ClassCon before this call, and the name is then read back
        ' from ClassCon.str_company.
        ClassCon.Company_Name()
        Dim env_company As New Microsoft.Reporting.WinForms.ReportParameter("str_company", ClassCon.str_company)
        Dim env_user As New Microsoft.Reporting.WinForms.ReportParameter("str_user", str_make_user)
        Dim env_logo As New Microsoft.Reporting.WinForms.ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        Dim str_com As String = ""
        ' When CheckBox3 is checked, the summary describes a department or service scope;
        ' otherwise it names one employee as "[SelectedValue]-Text".
        If FrmPointagesBrutPriteno.CheckBox3.Checked = True Then

            ' CheckBox1 on with CheckBox2 on gives the all-departments, services and personnel
            ' text, and CheckBox1 on alone gives all departments. CheckBox2 on alone gives the
            ' department name. Both off gives "department,service".
            If FrmPointagesBrutPriteno.CheckBox1.Checked = False AndAlso FrmPointagesBrutPriteno.CheckBox2.Checked = True Then
                str_com = FrmPointagesBrutPriteno.CmbDepartement.Text

            ElseIf FrmPointagesBrutPriteno.CheckBox1.Checked = True AndAlso FrmPointagesBrutPriteno.CheckBox2.Checked = True Then
                str_com = "Tous les départements,Tous les services,Tous les personnels"

            ElseIf FrmPointagesBrutPriteno.CheckBox1.Checked = False AndAlso FrmPointagesBrutPriteno.CheckBox2.Checked = False Then
                ' VB compares Nothing as an empty string, so an empty BtnService text falls to the
                ' department-only branch.
                If FrmPointagesBrutPriteno.BtnService.Text <> Nothing Then
                    str_com = FrmPointagesBrutPriteno.CmbDepartement.Text & "," & FrmPointagesBrutPriteno.BtnService.Text
                Else
                    str_com = FrmPointagesBrutPriteno.CmbDepartement.Text
                End If

            ElseIf FrmPointagesBrutPriteno.CheckBox1.Checked = True AndAlso FrmPointagesBrutPriteno.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows ignore it).
                str_com = "Tous les départements"

            End If

        Else
            str_com = "[" & FrmPointagesBrutPriteno.CmbPersonnel.SelectedValue & "]-" & FrmPointagesBrutPriteno.CmbPersonnel.Text
        End If
        Dim env_com As New Microsoft.Reporting.WinForms.ReportParameter("str_com", str_com)
        ' Both dates use the current culture's short date format.
        Dim str_periode = "Du " & FrmPointagesBrutPriteno.DTP1.Value.ToShortDateString & " Au " & FrmPointagesBrutPriteno.DTP2.Value.ToShortDateString
        Dim env_periode As New Microsoft.Reporting.WinForms.ReportParameter("str_periode", str_periode)

        'Création de la collection de paramètres

        ReportViewer1.LocalReport.EnableExternalImages = True
        ' SetParameters throws if any of these seven names is not defined in the report. External
        ' images are enabled first so the logo file path can render.
        ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {env_date_heure, env_page, env_company, env_user, env_logo, env_com, env_periode})

        ReportViewer1.RefreshReport()

    End Sub

    Private Sub FrmReportPointagesBrutPriteno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Any error from SaveMemory is ignored.
            Reduce_RAM_Memory.SaveMemory()
        Catch CC As Exception
        End Try
    End Sub
End Class
