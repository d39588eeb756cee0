' Shows a raw clock-in report for one company in a ReportViewer, driven by the selections on
' FrmPointagesBrut. On load it rebuilds the form's controls and fills V_PointBrut and TblLogo. It
' then filters and sorts the V_PointBrut default view, which is the binding source's data. A
' separate query builds a legend of reason codes, and the checkboxes decide the scope text. These
' go to the report with the date, period, company, user and logo path as eight parameters.
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Public Class FrmReportPointagesBrut
    Private Sub FrmReportPointagesBrut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Saves the current controls and container, clears the form and reruns
            ' InitializeComponent, then disposes the old ones; any failure here is swallowed and
            ' loading continues.
            Dim oldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(oldControls, 0)
            Dim oldComponents As System.ComponentModel.IContainer = components
            Me.Controls.Clear()
            InitializeComponent()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If oldComponents IsNot Nothing Then oldComponents.Dispose()
            WindowState = FormWindowState.Maximized
        Catch ex As Exception

        End Try
        ' Both tables are filled before the view is bound, filtered and sorted below.
        V_PointBrutTableAdapter.Fill(EnrollPntDataSet.V_PointBrut)
        TblLogoTableAdapter.Fill(EnrollPntDataSet.TblLogo)

        Dim str_date_edit As String = "Edité le : " + Today.ToLongDateString + " à " + TimeOfDay.ToShortTimeString
        Dim rp As ReportParameter
        Dim rp_logo As ReportParameter
        Dim str_select_cmp As String = Nothing
        Dim rp_name_cmp As ReportParameter
        Dim str_user As String = MainMenu.LblUsername.Text
        Dim rp_user As ReportParameter

        V_PointBrutBindingSource.DataSource = EnrollPntDataSet.V_PointBrut.DefaultView
        'FILTER COMPANY
        EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesBrut.CmbCompany.Tag & "'"

        'sort data
        Dim str_sort_field As String
        ' Indexes 0 to 3 pick mat_pers, nom_pers, lib_dep and lib_srv; any other index, including
        ' -1 with nothing selected, sorts by jour.
        If FrmPointagesBrut.CmbSort.SelectedIndex = 0 Then
            str_sort_field = "mat_pers"
        ElseIf FrmPointagesBrut.CmbSort.SelectedIndex = 1 Then
            str_sort_field = "nom_pers"
        ElseIf FrmPointagesBrut.CmbSort.SelectedIndex = 2 Then
            str_sort_field = "lib_dep"
        ElseIf FrmPointagesBrut.CmbSort.SelectedIndex = 3 Then
            str_sort_field = "lib_srv"
        Else
            str_sort_field = "jour"
        End If

        Dim str_sort_type As String
        ' Only index 0 sorts ascending; for example, sort index 1 with type index 1 yields the
        ' Sort string "nom_pers DESC".
        If FrmPointagesBrut.CmbSortType.SelectedIndex = 0 Then
            str_sort_type = "ASC"
        Else
            str_sort_type = "DESC"
        End If
        EnrollPntDataSet.V_PointBrut.DefaultView.Sort = str_sort_field + " " + str_sort_type


        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = ZoomMode.Percent

        Dim rp1 As New ReportParameter("Date_Time", str_date_edit)
        Dim rp7 As New ReportParameter("Page_Number", "")
        ' The company code is set on ClassCon before Company_Name is called, and str_company is
        ' read after that call.
        ClassCon.str_cod_company = FrmPointagesBrut.CmbCompany.Tag
        ClassCon.Company_Name()
        rp_name_cmp = New ReportParameter("str_company", ClassCon.str_company)
        rp_user = New ReportParameter("str_user", str_user)
        rp_logo = New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory + "logo.jpg")
        Dim str_col_right As String = ""
        Dim str_col_left As String = ""

        ClassCon.mycommand.Connection = ClassCon.sqlcon
        ' OleDb binds the ? placeholder by position, so the shared command's parameters are
        ' cleared before the single value is added and cleared again after the reader closes.
        ClassCon.mycommand.CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_PointBrut where cod_soc=?"
        ClassCon.mycommand.Parameters.Clear()
        ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", Convert.ToString(FrmPointagesBrut.CmbCompany.Tag))
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

        Dim txt_motif As String = Nothing
        ' Each distinct pair is appended as "code : label "; rows (X, Lx) and (Y, Ly) give "X : Lx
        ' Y : Ly ". With no rows, txt_motif stays Nothing until the append below makes it a single
        ' space.
        While ClassCon.SQLread.Read = True
            txt_motif = txt_motif + ClassCon.SQLread(0).ToString + " : " + ClassCon.SQLread(1).ToString + " "
        End While
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()
        Dim rp_legend As ReportParameter
        txt_motif += " "

        ' With CheckBox3 checked, each of the four CheckBox1/CheckBox2 combinations assigns the
        ' scope text. The department is joined with BtnService's text when that text is not empty.
        ' Otherwise the scope is the selected personnel, written as "[value]-name".
        If FrmPointagesBrut.CheckBox3.Checked Then
            If FrmPointagesBrut.CheckBox1.Checked = False And FrmPointagesBrut.CheckBox2.Checked = True Then
                str_col_right = FrmPointagesBrut.CmbDepartement.Text
            ElseIf FrmPointagesBrut.CheckBox1.Checked = True And FrmPointagesBrut.CheckBox2.Checked = True Then
                str_col_right = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf FrmPointagesBrut.CheckBox1.Checked = False And FrmPointagesBrut.CheckBox2.Checked = False Then
                If FrmPointagesBrut.BtnService.Text <> Nothing Then
                    str_col_right = FrmPointagesBrut.CmbDepartement.Text + "," + FrmPointagesBrut.BtnService.Text
                Else
                    str_col_right = FrmPointagesBrut.CmbDepartement.Text
                End If

            ElseIf FrmPointagesBrut.CheckBox1.Checked = True And FrmPointagesBrut.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows ignore it).
                str_col_right = "Tous les départements"
            End If
        Else
            str_col_right = "[" & FrmPointagesBrut.CmbPersonnel.SelectedValue & "]-" & FrmPointagesBrut.CmbPersonnel.Text
        End If
        Dim rp2 As New ReportParameter("str_com", str_col_right)
        Dim str_periode As String = "Du " + FrmPointagesBrut.DTP1.Value.ToShortDateString + " Au " + FrmPointagesBrut.DTP2.Value.ToShortDateString

        Dim rp5 As New ReportParameter("str_periode", str_periode)

        rp_legend = New ReportParameter("str_legend", txt_motif)
        'set
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {rp1, rp7, rp_name_cmp, rp_user, _
                                                                       rp_logo, rp2, rp5, rp_legend})
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub FrmReportPointagesBrut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        'vacuum/////////////////////////////////////////
        Try

            ' Runs on both Activated and Deactivate, and any exception from SaveMemory is ignored.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
        '//////////////////////////////////////////////////
    End Sub

End Class
