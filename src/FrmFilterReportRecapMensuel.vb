''' <summary>
''' Collects the filters for a monthly recap report (company, employee, department, sort choices and
''' a date range of at most 31 days) and then opens FrmReportRecapMensuel as a dialog. Loading fills
''' the company, personnel and department tables, and filters the personnel and department bindings
''' by company code, first from CmbCompany.Tag and later whenever LblCodSoc's text changes. When
''' shown, the form presets the two pickers from day numbers held in their Tags. Three check boxes
''' enable or disable the department, service and employee controls in step with one another.
''' </summary>
Public Class FrmFilterReportRecapMensuel

    Private Sub FrmFilterReportRecapMensuel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' Only employees of the company in CmbCompany.Tag whose activ_prv is 'Oui' stay visible
        ' through the binding after the fill.
        Me.TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        ' Under Mono a bound DropDownList shows no row after a Fill: it is put on the binding's department.
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try
            Dim Deb, Fin As Date
            Dim counter As Integer
            ' Each value is turned into its short date string and back into a Date, so the time of
            ' day is dropped and the difference counts whole days.
            Deb = DTP1.Value.ToShortDateString
            Fin = DTP2.Value.ToShortDateString
            counter = Fin.Subtract(Deb).TotalDays
            ' The 1st to the 31st gives 30 and passes, covering 31 calendar days. The 1st to the
            ' 1st of the next month after a 31-day month gives 31 and is refused.
            If counter > 30 Then
                MsgBox("Vérifier la date,période maximale 31 jours", MsgBoxStyle.Information, My.Application.Info.Title)
                DTP1.Focus()
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        ' Any exception in the check above is ignored, so the report still opens.
        Try
            FrmReportRecapMensuel.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            BtnService.Enabled = False
        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True
            ' The service button is turned back on only when CheckBox2 is not holding it off,
            ' which matches CheckBox2's own handler.
            If CheckBox2.Checked = False Then BtnService.Enabled = True
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then BtnService.Enabled = False Else BtnService.Enabled = True
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then CmbPersonnel.Enabled = False Else CmbPersonnel.Enabled = True
    End Sub

    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        FrmAddService.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on both activation and deactivation, and any failure of the call is ignored.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the load-time filtering with the code in LblCodSoc, so the employee and department
    ''' lists follow a company change.
    ''' </summary>
    Private Sub LblCodSoc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        Me.TblPersonnelBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
    End Sub

    Private Sub FrmFilterReportRecapMensuel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' The Tags hold day numbers. With both set, DTP1 falls in last month, and DTP2 falls
            ' in last month when DTP1.Tag is "1", else in this month. For example, Tags 26 and 25
            ' give the 26th of last month to the 25th of this month. A Tag that is not a number
            ' throws inside the Try and leaves both pickers unchanged.
            If DTP1.Tag <> "" And DTP2.Tag <> "" Then
                Dim MyDate1 As Date = PeriodDate(DTP1.Tag, Date.Today.AddMonths(-1))
                Dim MyDate2 As Date
                If DTP1.Tag = "1" Then
                    MyDate2 = PeriodDate(DTP2.Tag, Date.Today.AddMonths(-1))
                Else
                    MyDate2 = PeriodDate(DTP2.Tag, Date.Today)
                End If

                DTP1.Value = MyDate1
                DTP2.Value = MyDate2
            End If
        Catch ex As Exception
        End Try
        ' Sits outside the Try, so multi_cmp_mode decides whether the company can be changed even
        ' when the presets fail.
        If My.Settings.multi_cmp_mode = False Then CmbCompany.Enabled = False Else CmbCompany.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the date for a period day in the month of the given date; a day past the month's
    ''' end is taken as the month's last day.
    ''' </summary>
    Private Function PeriodDate(ByVal day As Object, ByVal month As Date) As Date
        ' For day 31 in a 30-day month, Math.Min gives 30. A day below 1 makes the Date
        ' constructor throw.
        Return New Date(month.Year, month.Month, Math.Min(CInt(day), Date.DaysInMonth(month.Year, month.Month)))
    End Function

End Class
