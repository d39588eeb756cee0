' Shows a personnel report, maximized, built from selections made on FrmFilterRptPersonnel. On
' load it fills the V_PERS and TblLogo tables, builds a row filter and sort order on the V_PERS
' default view, and assembles a subtitle describing the chosen filters. It then passes the date,
' company name, user, logo path and subtitle to the local report as parameters and refreshes it.
' Escape closes the form, and each activation or deactivation calls SaveMemory.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportPersonnel

    Private Sub FrmReportPersonnel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Disposes the viewer and components, clears the controls and rebuilds them, so the
            ' report is drawn in a freshly built viewer; any failure here is ignored and loading
            ' continues.
            Me.ReportViewer1.Dispose() : components.Dispose()
            Me.Controls.Clear() : InitializeComponent() : Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try
        Me.V_PERSTableAdapter.Fill(Me.EnrollPntDataSet.V_PERS)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
        Dim str_date As String
        Dim Str_FiltComp As String
        Dim str_shift, str_jour, str_activ As String
        str_jour = ""
        str_shift = ""
        Str_FiltComp = ""

        'date 
        str_date = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString

        ' Each checked "all" box adds no clause and puts a generic label in the subtitle instead.
        ' For example, shift text Matin, rest day Dimanche and Rdb2 give the subtitle
        ' "Matin,Dimanche,Personnels actifs".
        If FrmFilterRptPersonnel.CheckBox3.Checked = False Then
            str_shift = " and COD_SHIFT='" & FrmFilterRptPersonnel.CmbShift.SelectedValue & "'"
            Str_FiltComp &= FrmFilterRptPersonnel.CmbShift.Text & ","
        Else
            str_shift = ""
            Str_FiltComp &= "Tous les shifts,"
        End If

        If FrmFilterRptPersonnel.CheckBox4.Checked = False Then
            ' The rest day is matched on the combo's displayed text, while the shift above uses
            ' its SelectedValue.
            str_jour = " and DAYOFF='" & FrmFilterRptPersonnel.CmbRepos.Text & "'"
            Str_FiltComp &= FrmFilterRptPersonnel.CmbRepos.Text & ","
        Else
            str_jour = ""
            Str_FiltComp &= "Tous les jours,"
        End If

        ' With neither Rdb2 nor Rdb3 checked, active and inactive staff are both included.
        If FrmFilterRptPersonnel.Rdb2.Checked = True Then
            str_activ = " and activ_prv='Oui'"
            Str_FiltComp &= "Personnels actifs"
        ElseIf FrmFilterRptPersonnel.Rdb3.Checked = True Then
            str_activ = " and activ_prv='Non'"
            Str_FiltComp &= "Personnels non actifs"
        Else
            str_activ = ""
            Str_FiltComp &= "Tous les personnels"
        End If

        Dim str_sousTitreComp As String
        str_sousTitreComp = Nothing

        'nom de l'utilisateur connecté
        Dim str_user As String
        str_user = MainMenu.LblUsername.Text

        V_PERSBindingSource.DataSource = Me.EnrollPntDataSet.V_PERS.DefaultView
        ' The company is filtered in every branch. When CheckBox1 is checked, the department and
        ' service are both ignored. When CheckBox1 and CheckBox2 are both unchecked, the
        ' department and the service from BtnService.Tag are added. When only CheckBox2 is
        ' checked, the department alone is added.
        If FrmFilterRptPersonnel.CheckBox1.Checked = False And FrmFilterRptPersonnel.CheckBox2.Checked = True Then
            EnrollPntDataSet.V_PERS.DefaultView.RowFilter = "cod_soc='" & FrmFilterRptPersonnel.CmbCompany.Tag & "'" & " and cod_dep='" & FrmFilterRptPersonnel.CmbDepartement.Tag & "'" & str_activ & str_shift & str_jour
        ElseIf FrmFilterRptPersonnel.CheckBox1.Checked = True And FrmFilterRptPersonnel.CheckBox2.Checked = True Then
            EnrollPntDataSet.V_PERS.DefaultView.RowFilter = "cod_soc='" & FrmFilterRptPersonnel.CmbCompany.Tag & "'" & str_activ & str_shift & str_jour
        ElseIf FrmFilterRptPersonnel.CheckBox1.Checked = False And FrmFilterRptPersonnel.CheckBox2.Checked = False Then
            EnrollPntDataSet.V_PERS.DefaultView.RowFilter = "cod_soc='" & FrmFilterRptPersonnel.CmbCompany.Tag & "'" & " and cod_dep='" & FrmFilterRptPersonnel.CmbDepartement.Tag & "'" & " and cod_srv='" & FrmFilterRptPersonnel.BtnService.Tag & "'" & str_activ & str_shift & str_jour
        ElseIf FrmFilterRptPersonnel.CheckBox1.Checked = True And FrmFilterRptPersonnel.CheckBox2.Checked = False Then
            EnrollPntDataSet.V_PERS.DefaultView.RowFilter = "cod_soc='" & FrmFilterRptPersonnel.CmbCompany.Tag & "'" & str_activ & str_shift & str_jour
        End If

        ' The sort string is the column tag, a space, then the direction tag.
        EnrollPntDataSet.V_PERS.DefaultView.Sort = FrmFilterRptPersonnel.CmbSort.Tag & " " & FrmFilterRptPersonnel.CmbSortType.Tag
        'affichage de la toolbar qui permet de parametrer le rapport
        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = ZoomMode.Percent

        Dim Param1 As ReportParameter = New ReportParameter("Date_Time", str_date)
        ' Page_Number is sent as an empty string.
        Dim Param2 As ReportParameter = New ReportParameter("Page_Number", "")

        ' str_cod_company must be set before Company_Name is called, because str_company is read
        ' right after to fill the company parameter.
        ClassCon.str_cod_company = FrmFilterRptPersonnel.CmbCompany.Tag
        ClassCon.Company_Name()
        'parametre contenant le nom de la société
        Dim Param9 As ReportParameter = New ReportParameter("str_company", ClassCon.str_company)

        'parametre nom de l'utilisateur connecté
        Dim Param10 As ReportParameter = New ReportParameter("str_user", str_user)
        'parametre pour le logo
        Dim Param7 As ReportParameter = New ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        'parametre pour le sous titre
        Dim Param8 As ReportParameter = New ReportParameter("str_com", Str_FiltComp)

        ' External images are enabled so that str_img, a logo.jpg path under the application base
        ' directory, can be loaded by the report.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' All six parameters are set in one call before RefreshReport, so the report renders with
        ' them.
        ReportViewer1.LocalReport.SetParameters(New ReportParameter() {Param1, Param2, Param9, Param10, Param7, Param8})
        'actualisation du rapport
        ReportViewer1.RefreshReport()
    End Sub

    'ParamX, Date_Time, Page_Number, str_company, str_com, str_img,str_user
    Private Sub FrmReportPersonnel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()

        End Select
    End Sub

    ''' <summary>
    ''' Both Activated and Deactivate call SaveMemory, and any exception it throws is discarded.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Call SaveMemory()
        Catch ex As Exception
        End Try

    End Sub
End Class
