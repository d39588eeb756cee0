' Shows a local report of raw time-punch rows for one company, sorted and labelled from the
' choices made on FrmPointagesBrutSolleRel. On load the form rebuilds its controls, fills the
' punch and logo tables, and sets the filter and sort on the punch table's DefaultView, which
' feeds the binding source. It then builds the header parameters from the other form, ClassCon and
' the current user, and refreshes the viewer. Escape closes the form, and each activation or
' deactivation calls Reduce_RAM_Memory.SaveMemory.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportPointagesBrutSolleRelSingle
    Private Sub FrmReportPointagesBrutSolleRelSingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Disposing the viewer and components, clearing the controls and rerunning
            ' InitializeComponent gives a fresh set of controls; any exception in this block is
            ' ignored so the load goes on.
            Me.ReportViewer1.Dispose()
            components.Dispose()
            Me.Controls.Clear()
            Me.InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        Me.TblPointBrutTableAdapter.Fill(Me.EnrollPntDataSet.TblPointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim str_date As String = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim str_sort, str_sort_type, str_user As String
        Dim str_periode As String = Nothing

        '-------Sélection du type de rapport-------------

        str_user = MainMenu.LblUsername.Text

        Me.TblPointBrutBindingSource.DataSource = Me.EnrollPntDataSet.TblPointBrut.DefaultView
        ' Only rows of the chosen company stay in the view; for a Tag of "01" the filter reads
        ' cod_soc='01'.
        Me.EnrollPntDataSet.TblPointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesBrutSolleRel.CmbCompany.Tag & "'"

        ' Indexes 0 to 3 pick a column; any other index, including -1 when nothing is selected,
        ' sorts by jour.
        If FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 0 Then
            str_sort = "mat_pers"
        ElseIf FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 1 Then
            str_sort = "nom_pers"
        ElseIf FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 2 Then
            str_sort = "lib_dep"
        ElseIf FrmPointagesBrutSolleRel.CmbSort.SelectedIndex = 3 Then
            str_sort = "lib_srv"
        Else
            str_sort = "jour"
        End If
        ' Index 0 sorts ascending and every other index descending, so sort index 1 with type 1
        ' gives "nom_pers DESC".
        If FrmPointagesBrutSolleRel.CmbSortType.SelectedIndex = 0 Then
            str_sort_type = "ASC"
        Else : str_sort_type = "DESC"
        End If

        Dim str_colorder As String = str_sort & " " & str_sort_type

        Me.EnrollPntDataSet.TblPointBrut.DefaultView.Sort = str_colorder

        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim ReportParameter1 As ReportParameter = New ReportParameter("Date_Time", str_date)
        Dim ReportParameter2 As ReportParameter = New ReportParameter("Page_Number", "")
        ' Company_Name reads this shared code, so it must be set first; the name is then read back
        ' from ClassCon.str_company.
        ClassCon.str_cod_company = FrmPointagesBrutSolleRel.CmbCompany.Tag
        ClassCon.Company_Name()

        Dim ReportParameter3 As ReportParameter = New ReportParameter("str_company", ClassCon.str_company)
        Dim ReportParameter4 As ReportParameter = New ReportParameter("str_user", str_user)
        ' The logo is a file path beside the executable, which the report can only load once
        ' external images are enabled below.
        Dim ReportParameter5 As ReportParameter = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        Dim str_sel_com As String = ""


        ' When CheckBox3 is checked, the four combinations of CheckBox1 and CheckBox2 each give a
        ' selection label; otherwise the label names one employee as "[value]-text".
        If FrmPointagesBrutSolleRel.CheckBox3.Checked = True Then
            If FrmPointagesBrutSolleRel.CheckBox1.Checked = False And FrmPointagesBrutSolleRel.CheckBox2.Checked = True Then
                str_sel_com = FrmPointagesBrutSolleRel.CmbDepartement.Text
            ElseIf FrmPointagesBrutSolleRel.CheckBox1.Checked = True And FrmPointagesBrutSolleRel.CheckBox2.Checked = True Then
                str_sel_com = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf FrmPointagesBrutSolleRel.CheckBox1.Checked = False And FrmPointagesBrutSolleRel.CheckBox2.Checked = False Then

                ' An empty service text equals Nothing in this comparison, so only a real service
                ' is appended, as in "Prod,Maint".
                If Not FrmPointagesBrutSolleRel.BtnService.Text = Nothing Then
                    str_sel_com = FrmPointagesBrutSolleRel.CmbDepartement.Text & "," & FrmPointagesBrutSolleRel.BtnService.Text
                Else
                    str_sel_com = FrmPointagesBrutSolleRel.CmbDepartement.Text
                End If
            ElseIf FrmPointagesBrutSolleRel.CheckBox1.Checked = True And FrmPointagesBrutSolleRel.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows ignore it).
                str_sel_com = "Tous les départements"
            End If

        Else : str_sel_com = "[" & FrmPointagesBrutSolleRel.CmbPersonnel.SelectedValue & "]-" & FrmPointagesBrutSolleRel.CmbPersonnel.Text
        End If
        Dim ReportParameter8 As ReportParameter = New ReportParameter("str_com", str_sel_com)

        str_periode = "Du " & FrmPointagesBrutSolleRel.DTP1.Value.ToShortDateString & " Au " & FrmPointagesBrutSolleRel.DTP2.Value.ToShortDateString
        Dim ReportParameter7 As ReportParameter = New ReportParameter("str_periode", str_periode)


        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        ' Each name here must match a parameter declared in the report definition.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {ReportParameter1, ReportParameter2, ReportParameter3, ReportParameter4, ReportParameter5, ReportParameter8, ReportParameter7})

        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub FrmReportPointagesBrutSolleRelSingle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
    End Sub
    Private Sub Form_Activated_Deactivate(sender As Object, e As EventArgs) Handles _
           MyBase.Deactivate, MyBase.Activated
        ' This runs on every activation and deactivation, and any exception it raises is ignored.
        Try : Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
End Class
