' Builds a period recap report in a ReportViewer from the choices made on
' FrmFilterReportRecapMensuel, which must already hold its dates, checkboxes, combo Tags and sort
' choices when this form loads. On load it resets its controls and fills the logo and V_CALENDAR
' tables for a day-code range. It reads the distinct COD_MOTIF/LIB_MOTIF pairs through the shared
' mycommand, sqlcon and SQLread objects to build a legend. Then it filters and sorts the table's
' DefaultView and passes header text to the report as parameters. The same checkbox decision tree
' is applied three times (SQL, RowFilter, header text), so a change to one branch must be repeated
' in the other two.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms

Public Class FrmReportRecapMensuel

    Private Sub FrmReportRecapMensuel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Every current control is disposed and InitializeComponent runs again, so the load
            ' works on a fresh set of designer controls; the empty Catch lets loading continue
            ' even if this reset fails partway.
            Dim OldControls(Me.Controls.Count - 1) As Control
            Me.Controls.CopyTo(OldControls, 0)
            Me.Controls.Clear()
            For Each OldControl As Control In OldControls
                OldControl.Dispose()
            Next
            If Me.components IsNot Nothing Then Me.components.Dispose()
            Me.InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception

        End Try

        ' Fills the logo table bound to the report; it is filled before the calendar data and is
        ' independent of the filter choices.
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)

        Dim Date1 As Date
        Dim Date2 As Date
        Dim Day1 As Integer
        Dim Day2 As Integer

        ' RECUPERATION DU DEBUT DE LA PERIODE
        Date1 = FrmFilterReportRecapMensuel.DTP1.Value
        Date2 = FrmFilterReportRecapMensuel.DTP2.Value
        ' A day code is the year followed by the zero-padded day of year, so codes sort in date
        ' order even across years: 5 February 2024 has DayOfYear 36, giving "2024" & "036" =
        ' 2024036.
        Day1 = CInt(Date1.Year & Date1.DayOfYear.ToString.PadLeft(3, "0"c))
        Day2 = CInt(Date2.Year & Date2.DayOfYear.ToString.PadLeft(3, "0"c))
        ' The adapter fill takes the two codes as its range arguments; the RowFilter and the
        ' legend query below use the same Day1/Day2 bounds.
        Me.V_CALENDARTableAdapter.Fill(Me.EnrollPntDataSet.V_CALENDAR, Day1, Day2)

        ' Uses the current date and time of printing, not the report period.
        Dim Str_Date As String = "Edité le : " & Today.ToLongDateString & " à " & TimeOfDay.ToShortTimeString
        Dim Str_Page_Number As String = Nothing
        Dim str_period As String
        Dim Str_user As String = MainMenu.LblUsername.Text
        Dim Str_legend As String = ""
        Dim Sort_Champ As String
        Dim Sort_Type As String



        ' Sql command
        With mycommand
            ' OleDb binds parameters by position to the ? markers, not by name, so cod_soc must be
            ' added first and cod_dep/cod_srv afterwards in the order their markers appear.
            .Connection = sqlcon
            .Parameters.Clear()
            .Parameters.AddWithValue("cod_soc", Convert.ToString(FrmFilterReportRecapMensuel.CmbCompany.Tag))
            ' DETERMINATION DE LA LISTE DES MOTIFS POUVANT ETRE PRESENTS DANS LA REQUETE SQL
            If FrmFilterReportRecapMensuel.CheckBox3.Checked = True Then
                ' With CheckBox3 checked the selection is by group: CheckBox1 checked means the
                ' whole company whatever CheckBox2 says, CheckBox2 alone means one department, and
                ' neither means department plus service. With CheckBox3 unchecked the selection is
                ' a single person (mat_pers).
                If FrmFilterReportRecapMensuel.CheckBox1.Checked = False AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = True Then
                    ' Day1 and Day2 are Integers computed above, so they are concatenated into the
                    ' SQL as plain numeric literals rather than bound as parameters.
                    .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'" & " and cod_dep=?"
                    .Parameters.AddWithValue("cod_dep", Convert.ToString(FrmFilterReportRecapMensuel.CmbDepartement.Tag))
                ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = True AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = True Then
                    ' On charge les informations avec tous les départements
                    .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'"
                ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = False AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = False Then
                    ' On charge les informations avec le département et le service
                    .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'" & " and cod_dep=?" & " and cod_srv=?"
                    .Parameters.AddWithValue("cod_dep", Convert.ToString(FrmFilterReportRecapMensuel.CmbDepartement.Tag))
                    .Parameters.AddWithValue("cod_srv", Convert.ToString(FrmFilterReportRecapMensuel.BtnService.Tag))
                ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = True AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = False Then
                    ' On charge les informations avec tous les départements
                    .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'"
                End If
            Else
                .CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_CALENDAR where cod_soc=?" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'" & " and mat_pers=?"
                .Parameters.AddWithValue("mat_pers", Convert.ToString(FrmFilterReportRecapMensuel.CmbPersonnel.Tag))
            End If
        End With
        ' The reader must be closed before mycommand or the connection is used again, which
        ' happens just below.
        SQLread = mycommand.ExecuteReader()

        Str_legend = Nothing
        ' Each row appends "code : label "; for rows (X, L1) and (Y, L2) the legend becomes "X :
        ' L1 Y : L2 ". Appending to Nothing acts as appending to an empty string.
        While SQLread.Read()
            Str_legend &= SQLread(0).ToString & " : " & SQLread(1).ToString & " "
        End While
        ' Close reader
        SQLread.Close()
        ' Clearing here leaves the shared command without this query's parameters for its next
        ' user.
        mycommand.Parameters.Clear()
        ' If the query returned no rows, Str_legend is still Nothing at this point and becomes a
        ' single space.
        Str_legend = Str_legend & " "
        ' The report is bound to the DefaultView rather than the table, so the RowFilter and Sort
        ' below reach the report.
        V_CALENDARBindingSource.DataSource = Me.EnrollPntDataSet.V_CALENDAR.DefaultView
        ' FILTRE DE SELECTION DES DONNEES
        If FrmFilterReportRecapMensuel.CheckBox3.Checked = True Then
            ' These filters repeat the SQL conditions above, with the Tag values quoted into the
            ' filter expression, so the rows shown match the motifs listed in the legend.
            If FrmFilterReportRecapMensuel.CheckBox1.Checked = False AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = True Then
                ' On tri les information du département
                Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportRecapMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'" & " and cod_dep='" & FrmFilterReportRecapMensuel.CmbDepartement.Tag & "'"
            ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = True AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = True Then
                ' On charge les informations avec tous les départements
                Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportRecapMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'"
            ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = False AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = False Then
                ' On charge les informations avec le département et le service
                Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportRecapMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'" & " and cod_dep='" & FrmFilterReportRecapMensuel.CmbDepartement.Tag & "'" & " and cod_srv='" & FrmFilterReportRecapMensuel.BtnService.Tag & "'"
            ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = True AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = False Then
                ' On charge les informations avec tous les départements
                Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportRecapMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'"
            End If
        Else
            ' On charge les informations avec le personnel
            Me.EnrollPntDataSet.V_CALENDAR.DefaultView.RowFilter = "cod_soc='" & FrmFilterReportRecapMensuel.CmbCompany.Tag & "'" & " and cod_jour >= " & Day1 & " and cod_jour <= " & Day2 & " and activ_prv='Oui'" & " and mat_pers='" & FrmFilterReportRecapMensuel.CmbPersonnel.Tag & "'"
        End If

        ' CmbSort index 0 to 3 maps to a column; any other index, including -1 when nothing is
        ' selected, sorts by jour.
        If FrmFilterReportRecapMensuel.CmbSort.SelectedIndex = 0 Then
            Sort_Champ = "mat_pers"
        ElseIf FrmFilterReportRecapMensuel.CmbSort.SelectedIndex = 1 Then
            Sort_Champ = "nom_pers"
        ElseIf FrmFilterReportRecapMensuel.CmbSort.SelectedIndex = 2 Then
            Sort_Champ = "lib_dep"
        ElseIf FrmFilterReportRecapMensuel.CmbSort.SelectedIndex = 3 Then
            Sort_Champ = "lib_srv"
        Else
            Sort_Champ = "jour"
        End If
        ' Only index 0 gives ascending order; every other index, including -1, gives descending.
        If FrmFilterReportRecapMensuel.CmbSortType.SelectedIndex = 0 Then
            Sort_Type = "ASC"
        Else
            Sort_Type = "DESC"
        End If
        ' ON TRI PAR 
        Me.EnrollPntDataSet.V_CALENDAR.DefaultView.Sort = Sort_Champ & " " & Sort_Type



        ' Percent zoom mode makes the viewer use its ZoomPercent setting instead of fitting the
        ' page or width.
        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent

        Dim Pr1 As New ReportParameter("Date_Time", Str_Date)
        Dim Pr2 As New ReportParameter("Page_Number", "")
        ' The shared company code is set before Company_Name is called, and str_company is read
        ' right after it for the report header.
        str_cod_company = CStr(FrmFilterReportRecapMensuel.CmbCompany.Tag)
        Company_Name()
        Dim Pr3 As New ReportParameter("str_company", str_company)
        Dim Pr8 As New ReportParameter("str_user", Str_user)
        ' The logo is loaded from logo.jpg in the application base directory as an external image,
        ' which is why EnableExternalImages is switched on before the parameters are set.
        Dim Pr4 As New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        Dim Pr5 As ReportParameter
        Dim Str_com As String = ""

        If FrmFilterReportRecapMensuel.CheckBox3.Checked = True Then
            If FrmFilterReportRecapMensuel.CheckBox1.Checked = False AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = True Then
                ' On tri les information du département
                Str_com = FrmFilterReportRecapMensuel.CmbDepartement.Text
            ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = True AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = True Then
                ' On charge les informations avec tous les départements
                Str_com = "Tous les départements" & "," & "Tous les services" & "," & "Tous les personnels"
            ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = False AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = False Then
                ' Comparing a String with Nothing in VB treats Nothing as an empty string, so an
                ' empty service text also takes the department-only branch.
                If FrmFilterReportRecapMensuel.BtnService.Text <> Nothing Then
                    ' On charge les informations avec le département et le service
                    Str_com = FrmFilterReportRecapMensuel.CmbDepartement.Text & "," & FrmFilterReportRecapMensuel.BtnService.Text
                Else
                    ' On charge les informations avec le département uniquement
                    Str_com = FrmFilterReportRecapMensuel.CmbDepartement.Text
                End If
            ElseIf FrmFilterReportRecapMensuel.CheckBox1.Checked = True AndAlso FrmFilterReportRecapMensuel.CheckBox2.Checked = False Then
                ' With every department the service is not a criterion (the rows above ignore it).
                Str_com = "Tous les départements"
            End If
        Else
            ' Shows the person as "[selected value]-display text", for example "[P1]-" followed by
            ' the combo text.
            Str_com = "[" & FrmFilterReportRecapMensuel.CmbPersonnel.SelectedValue & "]" & "-" & FrmFilterReportRecapMensuel.CmbPersonnel.Text
        End If

        ' Str_com is still empty if no group branch matched.
        Pr5 = New ReportParameter("str_com", Str_com)
        ' The header uses the date pickers' short date format, while the data range uses the day
        ' codes built from the same pickers.
        str_period = "Du " & FrmFilterReportRecapMensuel.DTP1.Value.ToShortDateString & " Au " & FrmFilterReportRecapMensuel.DTP2.Value.ToShortDateString
        Dim Pr6 As New ReportParameter("str_periode", str_period)
        Dim Pr7 As New ReportParameter("str_legend", Str_legend)

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' Each parameter name has to match a parameter declared in the report definition; an
        ' unknown name makes SetParameters throw, and this part of the load has no Try to catch
        ' it.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {Pr1, Pr2, Pr3, Pr8, Pr4, Pr5, Pr6, Pr7})
        ' The report is rendered only after the data source, filter, sort and parameters are all
        ' in place.
        Me.ReportViewer1.RefreshReport()
    End Sub
    ' redefine escape key to exit
    Private Sub FrmReportRecapMensuel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only Escape is handled; every other key passes through unchanged.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' SaveMemory runs each time the form gains or loses focus, and any exception it raises is
    ''' ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
