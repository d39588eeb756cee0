Public Class FrmFilterReportBordereauMensuel

    Private Sub FrmFilterReportBordereauMensuel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill the company table first so CmbCompany.Tag holds the current cod_soc before the
        ' filters below use it.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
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
        If CmbCompany.SelectedIndex = -1 Or CStr(CmbCompany.Tag & "") = String.Empty Then
            MsgBox("Sélectionner la société", MsgBoxStyle.Information, My.Application.Info.Title)
            CmbCompany.Focus()
            Exit Sub
        End If
        If CheckBox3.Checked = False And CStr(CmbPersonnel.Tag & "") = String.Empty Then
            MsgBox("Sélectionner le personnel", MsgBoxStyle.Information, My.Application.Info.Title)
            CmbPersonnel.Focus()
            Exit Sub
        End If
        ' Whole days between the dates. The range counts both ends, so a difference over 30
        ' means more than 31 days.
        Dim counter As Integer = DTP2.Value.Date.Subtract(DTP1.Value.Date).TotalDays
        If counter < 0 Then
            MsgBox("Vérifier la date,la date début est supérieure à la date fin", MsgBoxStyle.Information, My.Application.Info.Title)
            DTP1.Focus()
            Exit Sub
        End If
        If counter > 30 Then
            MsgBox("Vérifier la date,période maximale 31 jours", MsgBoxStyle.Information, My.Application.Info.Title)
            DTP1.Focus()
            Exit Sub
        End If
        Try
            FrmReportBordereauMensuel.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The service button is enabled only when neither "Totalité" box is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False
            CheckBox2.Enabled = False
            BtnService.Enabled = False
        Else
            CmbDepartement.Enabled = True
            CheckBox2.Enabled = True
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

    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        ' A service chosen for another department no longer applies.
        BtnService.Tag = Nothing
        BtnService.Text = Nothing
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' LblCodSoc is bound to cod_soc, so this runs whenever the selected company changes. It limits
    ''' staff (active only) and departments to that company.
    ''' </summary>
    Private Sub LblCodSoc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        Me.TblPersonnelBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Me.CmbPersonnel.SelectedIndex = Me.TblPersonnelBindingSource.Position
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
    End Sub

    Private Sub FrmFilterReportBordereauMensuel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' The Tags hold the company's Deb_Pnt and Fin_Pnt day numbers. A period starting on
            ' day 1 stays in last month. Otherwise it spans two months: for start 26 and end 25,
            ' opened in March, the range is 26/02 to 25/03.
            If DTP1.Tag <> "" And DTP2.Tag <> "" Then
                Dim LastMonth As Date = Date.Today.AddMonths(-1)
                Dim MyDate1 As Date = New Date(LastMonth.Year, LastMonth.Month, Math.Min(CInt(DTP1.Tag), Date.DaysInMonth(LastMonth.Year, LastMonth.Month)))
                Dim MyDate2 As Date
                If DTP1.Tag = "1" Then
                    MyDate2 = New Date(LastMonth.Year, LastMonth.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(LastMonth.Year, LastMonth.Month)))
                Else
                    MyDate2 = New Date(Date.Today.Year, Date.Today.Month, Math.Min(CInt(DTP2.Tag), Date.DaysInMonth(Date.Today.Year, Date.Today.Month)))
                End If

                DTP1.Value = MyDate1
                DTP2.Value = MyDate2
            End If
        Catch ex As Exception
        End Try
        If My.Settings.multi_cmp_mode = False Then CmbCompany.Enabled = False Else CmbCompany.Enabled = True
    End Sub

End Class
