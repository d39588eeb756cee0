' Shows a punctuality report of raw clock records in a ReportViewer, driven entirely by selections
' on FrmPointagesPunctuality. On load it rebuilds the form's controls, fills the dataset tables,
' filters and sorts the bound view by company and the chosen column, then builds header parameters
' (edit time, user, company, logo path, selection summary, period and a motif legend) and
' refreshes the viewer. The legend comes from a separate query through ClassCon's shared command,
' reader and connection. Escape closes the form, and activating or deactivating it calls a
' memory-saving routine.
Imports Microsoft.Reporting.WinForms

Public Class FrmReportPointagesPunctuality

    Private Sub FrmReportPointagesPunctuality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.ReportViewer1.Dispose()
            components.Dispose()
            Me.Controls.Clear()
            InitializeComponent()
            Me.WindowState = FormWindowState.Maximized
        Catch Ex As Exception
        End Try

        ' Both tables are filled before the binding source is pointed at the view, so the report
        ' reads loaded rows.
        Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)


        ' ------------------------------ Generer les report parameter
        Dim str_time As String = "Edité le : " & Today.ToLongDateString() & " à " & TimeOfDay.ToShortTimeString()
        Dim str_com As String = String.Empty
        Dim str_legend As String = String.Empty
        Dim str_user As String = MainMenu.LblUsername.Text
        ' Binding to DefaultView means the RowFilter and Sort set next on that same view decide
        ' which rows the report shows and in what order.
        V_PointBrutBindingSource.DataSource = Me.EnrollPntDataSet.V_PointBrut.DefaultView
        ' --------------- Filtrage des données
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.RowFilter = "cod_soc='" & FrmPointagesPunctuality.CmbCompany.Tag & "'"
        ' ----------------- Sort
        Dim Sort As String
        ' Index 0 to 3 picks mat_pers, nom_pers, lib_dep or lib_srv; any other index, including -1
        ' with nothing selected, falls through to jour.
        If FrmPointagesPunctuality.CmbSort.SelectedIndex = 0 Then
            Sort = "mat_pers"
        Else
            If FrmPointagesPunctuality.CmbSort.SelectedIndex = 1 Then
                Sort = "nom_pers"
            Else
                If FrmPointagesPunctuality.CmbSort.SelectedIndex = 2 Then
                    Sort = "lib_dep"
                Else
                    If FrmPointagesPunctuality.CmbSort.SelectedIndex = 3 Then
                        Sort = "lib_srv"
                    Else
                        Sort = "jour"
                    End If
                End If
            End If
        End If
        Dim SortType As String
        ' Only index 0 gives ascending, so index 1 or no selection sorts DESC, e.g. nom_pers
        ' chosen with index 1 gives "nom_pers DESC".
        If FrmPointagesPunctuality.CmbSortType.SelectedIndex = 0 Then
            SortType = "ASC"
        Else
            SortType = "DESC"
        End If
        Me.EnrollPntDataSet.V_PointBrut.DefaultView.Sort = Sort & " " & SortType
        ' ------------------ Affichage du Report
        Me.ReportViewer1.ShowParameterPrompts = True
        Me.ReportViewer1.ZoomMode = ZoomMode.Percent
        Dim ReportParameter1 As ReportParameter = New ReportParameter("Date_Time", str_time)
        Dim ReportParameter2 As ReportParameter = New ReportParameter("Page_Number", "")
        ' The company code is stored in shared ClassCon state before Company_Name is called, and
        ' str_company is read only after that call, so these three steps must stay in this order.
        ClassCon.str_cod_company = CType(FrmPointagesPunctuality.CmbCompany.Tag, String)
        ClassCon.Company_Name()
        Dim ReportParameter8 As ReportParameter = New ReportParameter("str_company", ClassCon.str_company)
        Dim ReportParameter6 As ReportParameter = New ReportParameter("str_user", str_user)
        Dim ReportParameter7 As ReportParameter = New ReportParameter("str_img", AppDomain.CurrentDomain.BaseDirectory & "logo.jpg")
        Dim str_Libmotif As String = ""
        Dim str_periode As String
        ClassCon.mycommand.Connection = ClassCon.sqlcon
        ' The query uses a positional ? placeholder, so the value is bound by position and the
        ' name given to AddWithValue does not match anything.
        ClassCon.mycommand.CommandText = "select DISTINCT COD_MOTIF,LIB_MOTIF from V_PointBrut where cod_soc=?"
        ClassCon.mycommand.Parameters.Clear()
        ClassCon.mycommand.Parameters.AddWithValue("@cod_soc", If(CStr(FrmPointagesPunctuality.CmbCompany.Tag), String.Empty))
        ' The reader must be closed before the shared connection serves another command, and the
        ' parameters are cleared afterwards so the next use of mycommand starts empty.
        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
        str_legend = Nothing
        While ClassCon.SQLread.Read
            ' Each distinct row adds "code : label ", so two rows X/L1 and Y/L2 give "X : L1 Y :
            ' L2 "; with no rows the legend is just the space added next.
            str_legend &= ClassCon.SQLread(0).ToString & " : " & ClassCon.SQLread(1).ToString & " "
        End While
        ClassCon.SQLread.Close()
        ClassCon.mycommand.Parameters.Clear()

        str_legend = str_legend + " "
        If FrmPointagesPunctuality.CheckBox3.Checked Then
            If FrmPointagesPunctuality.CheckBox1.Checked = False And FrmPointagesPunctuality.CheckBox2.Checked = True Then
                str_com = FrmPointagesPunctuality.CmbDepartement.Text
            Else
                If FrmPointagesPunctuality.CheckBox1.Checked = True And FrmPointagesPunctuality.CheckBox2.Checked = True Then
                    str_com = "Tous les départements,Tous les services,Tous les personnels"
                Else
                    If FrmPointagesPunctuality.CheckBox1.Checked = False And FrmPointagesPunctuality.CheckBox2.Checked = False Then
                        ' Comparing a string with Nothing in VB treats Nothing as an empty string,
                        ' so this tests whether a service text is present.
                        If FrmPointagesPunctuality.BtnService.Text <> Nothing Then
                            str_com = FrmPointagesPunctuality.CmbDepartement.Text & "," & FrmPointagesPunctuality.BtnService.Text
                        Else
                            str_com = FrmPointagesPunctuality.CmbDepartement.Text
                        End If
                    Else
                        If FrmPointagesPunctuality.CheckBox1.Checked = True And FrmPointagesPunctuality.CheckBox2.Checked = False Then
                            ' With every department the service is not a criterion (the rows ignore it).
                            str_com = "Tous les départements"
                        End If
                    End If
                End If
            End If
        Else
            ' When CheckBox3 is cleared the summary names one employee, e.g. value 105 with its
            ' display text gives "[105]-" followed by that text.
            str_com = "[" & FrmPointagesPunctuality.CmbPersonnel.SelectedValue & "]-" & FrmPointagesPunctuality.CmbPersonnel.Text
        End If
        Dim ReportParameter3 As ReportParameter = New ReportParameter("str_com", str_com)
        str_periode = "Du " & FrmPointagesPunctuality.DTP1.Value.ToShortDateString & " Au " & FrmPointagesPunctuality.DTP2.Value.ToShortDateString
        Dim ReportParameter4 As ReportParameter = New ReportParameter("str_periode", str_periode)
        Dim ReportParameter5 As ReportParameter = New ReportParameter("str_legend", str_legend)
        ' External images must be enabled for the logo path passed in str_img to be loaded by the
        ' local report.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' Parameters are matched by name in the report definition, so the array order is free, but
        ' SetParameters has to come before RefreshReport for the header to show these values.
        Me.ReportViewer1.LocalReport.SetParameters(New ReportParameter() {ReportParameter1, ReportParameter2, ReportParameter8, ReportParameter6, ReportParameter7, ReportParameter3, ReportParameter4, ReportParameter5})
        Me.ReportViewer1.RefreshReport()
    End Sub
    Private Sub FrmReportPointagesPunctuality_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' One handler covers both Activated and Deactivate, and any exception from the memory call is
    ''' ignored so switching windows never fails.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
