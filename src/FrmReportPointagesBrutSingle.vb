' Shows the raw clocking report for the company, sort order, scope and period chosen on
' FrmPointagesBrut, so that form must be open with its selections made before this one loads. On
' load the form rebuilds its controls, fills the dataset, filters and sorts the view, builds the
' header texts and a legend of absence codes, passes eight report parameters and renders. The
' legend query runs on the shared ClassCon command and connection. Escape closes the form, and
' each activation or deactivation calls Reduce_RAM_Memory.SaveMemory.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportPointagesBrutSingle

    Private Sub FrmReportPointagesBrutSingle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Clears and releases the controls and builds them again. The viewer, dataset and adapters used
            ' below are the new instances, and any error here is ignored.
            Dim oldControls(Controls.Count - 1) As Control
            Controls.CopyTo(oldControls, 0)
            Controls.Clear()
            For Each oldControl As Control In oldControls
                oldControl.Dispose()
            Next
            If components IsNot Nothing Then components.Dispose()
            If EnrollPntDataSet IsNot Nothing Then EnrollPntDataSet.Dispose()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try

        ' These fills sit outside the Try, so a data error here is not swallowed; they fill the
        ' adapters and dataset that InitializeComponent just recreated.
        V_PointBrutTableAdapter.Fill(EnrollPntDataSet.V_PointBrut)
        TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim str_date_edit As String = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim str_edocmode As String = Nothing
        Dim str_periode As String
        Dim str_com As String
        Dim str_user As String = MainMenu.LblUsername.Text
        ' Binding to DefaultView means the RowFilter and Sort set on that same view below decide
        ' which rows the report shows and in what order.
        V_PointBrutBindingSource.DataSource = EnrollPntDataSet.V_PointBrut.DefaultView
        EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesBrut.CmbCompany.Tag & "'"


        Dim sort As String
        Dim type_sort As String

        ' Any index other than 0 to 3, including -1 when nothing is selected, sorts by jour.
        If FrmPointagesBrut.CmbSort.SelectedIndex = 0 Then
            sort = "mat_pers"
        ElseIf FrmPointagesBrut.CmbSort.SelectedIndex = 1 Then
            sort = "nom_pers"
        ElseIf FrmPointagesBrut.CmbSort.SelectedIndex = 2 Then
            sort = "lib_dep"
        ElseIf FrmPointagesBrut.CmbSort.SelectedIndex = 3 Then
            sort = "lib_srv"
        Else
            sort = "jour"
        End If

        ' Only index 0 gives ascending. For example, CmbSort index 2 with CmbSortType index 1
        ' gives "lib_dep DESC".
        If FrmPointagesBrut.CmbSortType.SelectedIndex = 0 Then
            type_sort = "ASC"
        Else
            type_sort = "DESC"
        End If

        EnrollPntDataSet.V_PointBrut.DefaultView.Sort = sort & " " & type_sort


        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = ZoomMode.Percent


        Dim pm0 As New ReportParameter("Date_Time", str_date_edit)
        Dim pm1 As New ReportParameter("Page_Number", "")
        ' Company_Name works from str_cod_company, so that field must be set first; its result is
        ' read back from ClassCon.str_company.
        ClassCon.str_cod_company = FrmPointagesBrut.CmbCompany.Tag
        ClassCon.Company_Name()
        Dim pm_str_company As New ReportParameter("str_company", ClassCon.str_company)
        Dim pm_str_user As New ReportParameter("str_user", str_user)
        ' The logo path points to the application folder; the report can load it only because
        ' EnableExternalImages is set before SetParameters.
        Dim pm_str_img As New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")


        'PARAMETRES ZONE FROM

        Dim zone_rng As String = ""

        'PARAMETRES ZONE LEGENDE

        Dim zone_legend As String = ""

        ' The reader runs on ClassCon.sqlcon without opening it here, so that connection must
        ' already be open. The positional "?" is bound to the company code, and clearing the
        ' parameters before and after keeps leftovers off the shared command.
        ClassCon.mycommand.Connection = ClassCon.sqlcon
        ClassCon.mycommand.CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_PointBrut where cod_soc=?"
        ClassCon.mycommand.Parameters.Clear()
        ClassCon.mycommand.Parameters.AddWithValue("?", CStr(FrmPointagesBrut.CmbCompany.Tag))

        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()

        ' In Visual Basic, concatenating onto Nothing acts like an empty string. Codes X and Y
        ' with labels L1 and L2 give "X : L1 Y : L2 " plus the trailing space added after the
        ' loop.
        zone_legend = Nothing

        Do While ClassCon.SQLread.Read

            zone_legend = zone_legend & ClassCon.SQLread.Item(0).ToString & " : " & ClassCon.SQLread.Item(1).ToString & " "

        Loop

        ' The reader is closed so the shared command and connection can be used again.
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()

        zone_legend = zone_legend & " "

        ' When CheckBox3 is checked, the scope text comes from the department and service choices.
        ' Otherwise it names one person, e.g. "[42]-" followed by the displayed name.
        If FrmPointagesBrut.CheckBox3.Checked = True Then

            If FrmPointagesBrut.CheckBox1.Checked = False And FrmPointagesBrut.CheckBox2.Checked = True Then
                str_com = FrmPointagesBrut.CmbDepartement.Text
            ElseIf FrmPointagesBrut.CheckBox1.Checked = True And FrmPointagesBrut.CheckBox2.Checked = True Then
                str_com = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf FrmPointagesBrut.CheckBox1.Checked = False And FrmPointagesBrut.CheckBox2.Checked = False Then
                ' Comparing a String with Nothing in Visual Basic treats Nothing as an empty
                ' string, so an empty button text also takes the Else branch.
                If FrmPointagesBrut.BtnService.Text <> Nothing Then
                    str_com = FrmPointagesBrut.CmbDepartement.Text & "," & FrmPointagesBrut.BtnService.Text
                Else
                    str_com = FrmPointagesBrut.CmbDepartement.Text
                End If
            Else
                If FrmPointagesBrut.CheckBox1.Checked = True And FrmPointagesBrut.CheckBox2.Checked = False Then
                    ' With every department the service is not a criterion (the rows ignore it).
                    str_com = "Tous les départements"

                End If
            End If
        Else
            str_com = "[" & FrmPointagesBrut.CmbPersonnel.SelectedValue & "]-" & FrmPointagesBrut.CmbPersonnel.Text
        End If

        Dim pm_str_com As New ReportParameter("str_com", str_com)

        str_periode = "Du " & FrmPointagesBrut.DTP1.Value.ToShortDateString & " Au " & FrmPointagesBrut.DTP2.Value.ToShortDateString

        Dim pm_str_periode As New ReportParameter("str_periode", str_periode)
        Dim pm_str_legend As New ReportParameter("str_legend", zone_legend)
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' Each name must match a parameter defined in the local report, or SetParameters fails.
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {pm0, pm1, pm_str_company, pm_str_user, pm_str_img, pm_str_com, pm_str_periode, pm_str_legend})

        Me.ReportViewer1.RefreshReport()

    End Sub

#Region "MEMORY_MNG"

    Private Sub FrmReportPointagesBrutSingle_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' This handles both Activated and Deactivate, and any error from SaveMemory is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(sender As Object, e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
