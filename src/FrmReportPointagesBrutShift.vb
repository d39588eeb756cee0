''' <summary>
''' Builds the printable report of raw time records from the selections made on
''' FrmPointagesBrutShift. On each load it discards and rebuilds its own controls, then refills
''' V_PointBrut and TblLogo. It applies the list form's company filter and sort to the table's
''' DefaultView. It then composes the report parameters: print date, user, company name, logo path,
''' selection text, period and motif legend. The legend comes from a query run on the shared
''' ClassCon command and connection. The caption, page-number and selection parameters read the list
''' form's controls directly, so that form must still hold its values. Escape closes the form, and
''' each activation or deactivation calls Reduce_RAM_Memory.SaveMemory.
''' </summary>
Public Class FrmReportPointagesBrutShift

    Private Sub FrmReportPointagesBrutShift_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim str_edit As String
        Dim str_date As String

        Try
            ' The controls are copied into an array before Clear and Dispose, so the loop does not
            ' walk the collection it changes. InitializeComponent then rebuilds fresh designer
            ' controls, so each load starts from the designer state. Any error here is swallowed
            ' and loading goes on.
            Dim old_controls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(old_controls, 0)
            Me.Controls.Clear()     'SUPPRIMER TOUT OBJET CONTENANT DANS CE FORMULAIRE
            For Each old_ctl As Control In old_controls
                old_ctl.Dispose()
            Next
            If Me.components IsNot Nothing Then Me.components.Dispose()
            Call InitializeComponent()
            'POUR LA REINITIALISATION APRES LA FERMETURE
            'LA RE-INITIALISATION NE PERMET PAS D'AFFICHER LES VARIABLES D'ENVIRONNEMENT COMME: WindowState, Position, Top, ......
            'POUR CELA IL FAUT LES EXPRIMER APRES LA RE-INITIALISATION (EX; Call InitializeComponent() )
            Me.WindowState = FormWindowState.Maximized 'AFFICHER EN GRAND ECRAN

        Catch ex As Exception
        End Try

        ''REMPLIR TABLEAUX
        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        ''REMPLIR TABLEAUX
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        ''EDITER DATE
        str_edit = "Edité le : " & Date.Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        ''
        str_date = Nothing
        ''
        Dim str_edit_user As String = MainMenu.LblUsername.Text 'RECUPERER LES INFO DE LA SESSION EN COURS

        ' Filter and sort are set on the DefaultView that the binding source reads, so the report
        ' shows only the selected company's rows in the chosen order.
        Me.V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesBrutShift.CmbCompany.SelectedValue & "'"
        ''
        Dim str_sort As String
        Dim str_order As String

        ''AFFICHER CHOIX TRIAGE
        If FrmPointagesBrutShift.CmbSort.SelectedIndex = 0 Then
            str_sort = "mat_pers"
        ElseIf FrmPointagesBrutShift.CmbSort.SelectedIndex = 1 Then
            str_sort = "nom_pers"
        ElseIf FrmPointagesBrutShift.CmbSort.SelectedIndex = 2 Then
            str_sort = "lib_dep"
        ElseIf FrmPointagesBrutShift.CmbSort.SelectedIndex = 3 Then
            str_sort = "lib_srv"
        Else
            str_sort = "jour"
        End If
        ''AFFICHER ORDRE TRIAGE
        If FrmPointagesBrutShift.CmbSortType.SelectedIndex = 0 Then
            str_order = "ASC"
        Else
            str_order = "DESC"
        End If
        ' Unlike the list form, only one column is used, with no jour tie-breaker. For example,
        ' index 2 with descending gives "lib_dep DESC".
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = str_sort & " " & str_order



        ''
        ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        '''

        ''SETUP REPORT PARAMETERS 
        Dim param_printedby As New Microsoft.Reporting.WinForms.ReportParameter("Date_Time", str_edit)
        ''
        Dim param_page_nombre As New Microsoft.Reporting.WinForms.ReportParameter("Page_Number", "")
        '***************************************************************
        '''TITRE
        ClassCon.str_cod_company = CStr(FrmPointagesBrutShift.CmbCompany.SelectedValue)
        ' Order matters here: str_cod_company is set first, then Company_Name is called, and only
        ' afterwards is ClassCon.str_company read for the title parameter.
        Call ClassCon.Company_Name() 'RECUPERER NOM DE LA COMPANIE

        Dim param_str_company As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_company", ClassCon.str_company)
        ''
        Dim param_str_user As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_user", str_edit_user)
        '''LOGO
        Dim param_str_img As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter("str_img", System.AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        '''VARIABLE CONTENANT LE COMMENTAIRE + LEGENDE
        Dim str_comment As String
        '''VARIABLE CONTENANT LA LEGENDE
        Dim str_legend As String

        str_comment = ""
        str_legend = ""
        ''AFFICHER MOTIF DE PAIEMENT
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            ' Each distinct code and label pair for the selected company becomes one legend entry.
            ' The single added parameter fills the one ? marker.
            .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_PointBrut where cod_soc=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", CStr(FrmPointagesBrutShift.CmbCompany.SelectedValue) & "")
        End With
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader()
        ''
        str_legend = Nothing
        ' Starting from Nothing, codes C1 and C2 with labels L1 and L2 give "C1 : L1 C2 : L2 ",
        ' and the line after the loop adds one more space.
        While ClassCon.SQLread.Read()
            str_legend = str_legend & ClassCon.SQLread.Item(0).ToString & " : " & ClassCon.SQLread.Item(1).ToString & " "
        End While
        ' The reader is closed before the shared command or connection can be used again.
        ClassCon.SQLread.Close()
        ''
        str_legend = str_legend & " "

        ''NOM DU DEPARTEMENT ET/OU SERVICE
        If FrmPointagesBrutShift.CheckBox3.Checked Then
            ' With CheckBox3 checked, the text depends on the two other boxes. Only CheckBox2
            ' gives the department text. Both give the all-inclusive wording. Neither gives the
            ' department, plus the service when BtnService has text.
            If FrmPointagesBrutShift.CheckBox1.Checked = False And FrmPointagesBrutShift.CheckBox2.Checked = True Then
                str_comment = FrmPointagesBrutShift.CmbDepartement.Text
            ElseIf FrmPointagesBrutShift.CheckBox1.Checked = True And FrmPointagesBrutShift.CheckBox2.Checked = True Then
                str_comment = "Tous les départements,Tous les services,Tous les personnels"
            ElseIf FrmPointagesBrutShift.CheckBox1.Checked = False And FrmPointagesBrutShift.CheckBox2.Checked = False Then
                If FrmPointagesBrutShift.BtnService.Text <> vbNullString Then
                    str_comment = FrmPointagesBrutShift.CmbDepartement.Text & "," & FrmPointagesBrutShift.BtnService.Text
                Else
                    str_comment = FrmPointagesBrutShift.CmbDepartement.Text
                End If
            ElseIf FrmPointagesBrutShift.CheckBox1.Checked = True And FrmPointagesBrutShift.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows ignore it).
                str_comment = "Tous les départements"
            End If
        Else
            ' Otherwise one person is named, for example value 105 gives "[105]-" followed by the
            ' combo text.
            str_comment = "[" & FrmPointagesBrutShift.CmbPersonnel.SelectedValue & "]-" & FrmPointagesBrutShift.CmbPersonnel.Text
        End If
        '''PASSER LES PARAMETRES DU DEPARTEMENT SELECTIONNE
        Dim param_str_company_com As New Microsoft.Reporting.WinForms.ReportParameter("str_com", str_comment)
        '''PASSER LES PARAMETRES DE LA PERIODE
        Dim str_periode As String
        str_periode = "Du " & FrmPointagesBrutShift.DTP1.Value.ToShortDateString & " Au " & FrmPointagesBrutShift.DTP2.Value.ToShortDateString
        Dim param_str_periode As New Microsoft.Reporting.WinForms.ReportParameter("str_periode", str_periode)

        '''PASSER LES PARAMETRES DE LA LEGENDE
        Dim param_str_legend As New Microsoft.Reporting.WinForms.ReportParameter("str_legend", str_legend)

        ''''''''
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ''
        Me.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {param_printedby, param_page_nombre, param_str_company, param_str_user, param_str_img, param_str_company_com, param_str_periode, param_str_legend})

        Me.ReportViewer1.RefreshReport()  'rafraichir la visionneuse

    End Sub


    Private Sub FrmReportPointagesBrutShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Escape is the only key handled. It closes the report form.
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Failures in SaveMemory are ignored so that switching windows never raises an error.
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
