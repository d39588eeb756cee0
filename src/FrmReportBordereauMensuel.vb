''' <summary>
''' Shows a report of calendar rows for the date range and scope chosen on
''' FrmFilterReportBordereauMensuel, whose default instance must already hold its selections when
''' this form loads. Loading rebuilds the form's controls, fills the logo table and the V_CALENDAR
''' table for a day-code range, and reads the distinct motif codes and labels into a legend through
''' the shared ClassCon command. It then filters and sorts the table's default view, which feeds the
''' binding source, and passes eight parameters to the local report. The same five-way choice on
''' CheckBox3, CheckBox1 and CheckBox2 is repeated for the SQL query, the row filter and the scope
''' caption, so those three branches must stay aligned.
''' </summary>
Public Class FrmReportBordereauMensuel


#Region "Load Form"
    Private Sub FrmReportBordereauMensuel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Everything the designer created is disposed and InitializeComponent builds it again, so
        ' each load starts from a fresh dataset and adapters; any exception in this rebuild is
        ' caught and loading carries on.
        Try

            ' Disposing a child control removes it from Controls, so Count drops by one each pass
            ' and the loop ends once the collection is empty.
            Do While Me.Controls.Count > 0
                Me.Controls(0).Dispose()
            Loop
            Me.Controls.Clear()
            If components IsNot Nothing Then components.Dispose()
            Me.TblLogoTableAdapter.Dispose()
            Me.V_CALENDARTableAdapter.Dispose()
            Me.EnrollPntDataSet.Dispose()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
        End Try


        'fill table Company Logo
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)


        Dim v_CodJourneeD As Integer
        Dim v_CodJourneeF As Integer


        Dim DTPD As Date = FrmFilterReportBordereauMensuel.DTP1.Value
        Dim DTPF As Date = FrmFilterReportBordereauMensuel.DTP2.Value

        ' The day code is the year followed by the day of year padded to three digits, e.g. 15
        ' March 2024 is day 75, giving "2024075" and then 2024075. Because the day part always has
        ' three digits, the codes sort by date across years (2023365 < 2024001).
        v_CodJourneeD = (CStr(DTPD.Year) & DTPD.DayOfYear.ToString.PadLeft(3, "0"))

        v_CodJourneeF = (CStr(DTPF.Year) & DTPF.DayOfYear.ToString.PadLeft(3, "0"))

        ' Only rows whose day code lies in the chosen range are loaded; the row filter below
        ' narrows them further.
        Me.V_CALENDARTableAdapter.Fill(Me.EnrollPntDataSet.V_CALENDAR, v_CodJourneeD, v_CodJourneeF)



        Dim Editor As String = "Edité le : "
        ' Long date and short time follow the current culture; the result goes into the Date_Time
        ' parameter.
        Dim EditDateAndTime As String = Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim Parameter2 As String = Nothing

        'str Name User
        Dim str_User As String = MainMenu.LblUsername.Text

        'Add report Parameter
        Dim rp1, rp2, rp4, rp8 As Microsoft.Reporting.WinForms.ReportParameter
        Dim rpLegend As Microsoft.Reporting.WinForms.ReportParameter
        Dim rpComment As Microsoft.Reporting.WinForms.ReportParameter


        Dim str_DateTime As String

        Dim LegendStr As String = ""

        Dim SortColumn As String
        Dim SortType As String

        ' The command and connection are shared through ClassCon, so old parameters are cleared
        ' first. The ? markers are filled in the order the parameters are added: cod_soc first,
        ' then cod_dep and cod_srv or mat_pers.
        With ClassCon.mycommand
            .Connection = ClassCon.sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", CStr(FrmFilterReportBordereauMensuel.CmbCompany.Tag) & "")

            ' With CheckBox3 checked, CheckBox1 drops the department condition (and with it any
            ' service condition), while CheckBox2 alone drops only the service condition. With
            ' CheckBox3 unchecked the Else branch limits the query to one employee through
            ' mat_pers.
            If FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = False) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = True)) Then
                .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'" & " and cod_dep=?"
                .Parameters.AddWithValue("cod_dep", CStr(FrmFilterReportBordereauMensuel.CmbDepartement.Tag) & "")
            ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = True) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = True)) Then
                .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'"
            ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = False) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = False)) Then
                .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                .Parameters.AddWithValue("cod_dep", CStr(FrmFilterReportBordereauMensuel.CmbDepartement.Tag) & "")
                .Parameters.AddWithValue("cod_srv", CStr(FrmFilterReportBordereauMensuel.BtnService.Tag) & "")
            ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = True) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = False)) Then
                .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'"
            Else
                .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'" & " and mat_pers=?"
                .Parameters.AddWithValue("mat_pers", CStr(FrmFilterReportBordereauMensuel.CmbPersonnel.Tag) & "")
            End If

        End With


        'Lecture de la requete SQL et Remplir Motif 
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        ' Concatenating onto Nothing behaves as concatenating onto an empty string, so the first
        ' row needs no special case.
        LegendStr = Nothing

        Do While ClassCon.SQLread.Read

            ' Each row adds "code : label ", so two rows X/Lx and Y/Ly give "X : Lx Y : Ly ".
            LegendStr = LegendStr & ClassCon.SQLread.Item(0).ToString & " : " & ClassCon.SQLread.Item(1).ToString & " "

        Loop
        ' Closing the reader and clearing the parameters leaves the shared command ready for its
        ' next use. With no rows read, the legend ends up as a single space.
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()
        LegendStr = LegendStr & " "


        'type de tri   

        Me.V_CALENDARBindingSource.DataSource = Me.EnrollPntDataSet.V_CALENDAR.DefaultView
        ' The row filter repeats the SQL branches on the default view. The tags are quoted as
        ' strings, while the day codes are compared as numbers.
        If FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = False) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = True)) Then
            Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportBordereauMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'" & " and cod_dep='" & FrmFilterReportBordereauMensuel.CmbDepartement.Tag & "'"
        ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = True) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = True)) Then
            Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportBordereauMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'"
        ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = False) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = False)) Then
            Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportBordereauMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'" & " and cod_dep='" & FrmFilterReportBordereauMensuel.CmbDepartement.Tag & "'" & " and cod_srv='" & FrmFilterReportBordereauMensuel.BtnService.Tag & "'"
        ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = True) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = False)) Then
            Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportBordereauMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'"
        Else
            Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportBordereauMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & v_CodJourneeD & " and cod_jour <= " & v_CodJourneeF & " and activ_prv='Oui'" & " and mat_pers='" & FrmFilterReportBordereauMensuel.CmbPersonnel.Tag & "'"
        End If


        ' Indexes 0 to 3 choose a named column; any other index, including -1 when nothing is
        ' selected, sorts by jour.
        If FrmFilterReportBordereauMensuel.CmbSort.SelectedIndex = 0 Then
            SortColumn = "mat_pers"
        ElseIf FrmFilterReportBordereauMensuel.CmbSort.SelectedIndex = 1 Then
            SortColumn = "nom_pers"
        ElseIf FrmFilterReportBordereauMensuel.CmbSort.SelectedIndex = 2 Then
            SortColumn = "lib_dep"
        ElseIf FrmFilterReportBordereauMensuel.CmbSort.SelectedIndex = 3 Then
            SortColumn = "lib_srv"
        Else
            SortColumn = "jour"
        End If

        ' Only index 0 sorts ascending; every other index, or no selection, sorts descending.
        If FrmFilterReportBordereauMensuel.CmbSortType.SelectedIndex = 0 Then
            SortType = "ASC"
        Else
            SortType = "DESC"
        End If

        ' The binding source shows the default view, so this sort and the filter above set the
        ' order and content of the report rows.
        Me.EnrollPntDataSet.V_CALENDAR.DefaultView.Sort = SortColumn & " " & SortType

        Me.ReportViewer1.ShowParameterPrompts = True
        ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent

        Dim rp3 As New Microsoft.Reporting.WinForms.ReportParameter("Date_Time", Editor & EditDateAndTime)
        ' Page_Number is always passed as an empty string.
        Dim rp_PageNumber As New Microsoft.Reporting.WinForms.ReportParameter("Page_Number", "")

        ' The company code is set before Company_Name is called, and ClassCon.str_company is read
        ' only after that call.
        ClassCon.str_cod_company = FrmFilterReportBordereauMensuel.CmbCompany.Tag
        ClassCon.Company_Name()
        rp1 = New Microsoft.Reporting.WinForms.ReportParameter("str_company", ClassCon.str_company)
        rp2 = New Microsoft.Reporting.WinForms.ReportParameter("str_user", str_User)
        ' The logo is read from logo.jpg in the application's base directory, so external images
        ' are enabled before the parameters are set.
        rp4 = New Microsoft.Reporting.WinForms.ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")

        Dim DeptStr As String = ""

        ' The caption follows the same five branches as the query and the filter, describing the
        ' scope in words.
        If FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = False) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = True)) Then


            DeptStr = FrmFilterReportBordereauMensuel.CmbDepartement.Text


        ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = True) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = True)) Then

            DeptStr = "Tous les départements,Tous les services,Tous les personnels"

        ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = False) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = False)) Then

            ' In Visual Basic, comparing a string to Nothing is also true for an empty string, so
            ' a blank service text leaves only the department name.
            If Not FrmFilterReportBordereauMensuel.BtnService.Text = Nothing Then

                DeptStr = FrmFilterReportBordereauMensuel.CmbDepartement.Text & "," & FrmFilterReportBordereauMensuel.BtnService.Text

            Else

                DeptStr = FrmFilterReportBordereauMensuel.CmbDepartement.Text

            End If

        ElseIf FrmFilterReportBordereauMensuel.CheckBox3.Checked = True And ((FrmFilterReportBordereauMensuel.CheckBox1.Checked = True) And (FrmFilterReportBordereauMensuel.CheckBox2.Checked = False)) Then

            ' With every department the service is not a criterion (the rows above ignore it).
            DeptStr = "Tous les départements"


        Else
            ' For one employee the caption is "[" & SelectedValue & "]-" & the displayed text,
            ' e.g. "[1024]-" followed by the name.
            DeptStr = "[" & FrmFilterReportBordereauMensuel.CmbPersonnel.SelectedValue & "]-" & FrmFilterReportBordereauMensuel.CmbPersonnel.Text

        End If



        rpComment = New Microsoft.Reporting.WinForms.ReportParameter("str_com", DeptStr)

        ' The period text uses the short date format of the current culture.
        str_DateTime = "Du " & FrmFilterReportBordereauMensuel.DTP1.Value.ToShortDateString & " Au " & FrmFilterReportBordereauMensuel.DTP2.Value.ToShortDateString
        rp8 = New Microsoft.Reporting.WinForms.ReportParameter("str_periode", str_DateTime)

        rpLegend = New Microsoft.Reporting.WinForms.ReportParameter("str_legend", LegendStr)


        'Show Report
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' SetParameters fails when a name here does not exist in the report definition, so these
        ' eight names must match the report's parameters.
        Me.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() _
        {rp3, rp_PageNumber, rp1, rp2, rp4, rpComment, rp8, rpLegend})
        ' RefreshReport renders the report with the filtered and sorted rows and the parameters
        ' just set.
        Me.ReportViewer1.RefreshReport()

    End Sub
#End Region


    'Form KeyDown Event
    Private Sub FrmReportBordereauMensuel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; other keys are ignored.
        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()

        End Select
    End Sub




    ''' <summary>
    ''' The same handler runs on both activation and deactivation, and any exception from SaveMemory
    ''' is caught and ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try

            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception

        End Try
    End Sub

End Class
