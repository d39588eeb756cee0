''' <summary>
''' Collects the filters for a personnel report: company, department, service, shift, sort column,
''' sort direction and a rest option, with check boxes that switch single filters off. On load it
''' fills the company, department and shift tables and points each bound combo at its binding's
''' current row. The department list is limited to one company, first from the company combo's Tag
''' and later from the code shown in LblCosSoc. The sort choices are turned into a column name and
''' ASC or DESC in the combos' Tag values, and the validate button opens the report form modally.
''' </summary>
Public Class FrmFilterRptPersonnel
    Private Sub FrmFilterRptPersonnel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Companies are filled first so the company combo has its row before the department filter
        ' is built from it.
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' The filter is set before the Fill, so the refilled list only shows departments whose
        ' cod_soc equals the company combo's Tag.
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & Me.CmbCompany.Tag & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        ' Under Mono a bound DropDownList shows no row after a Fill: it is put on the binding's department.
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
        Me.TblShiftTableAdapter.Fill(Me.EnrollPntDataSet.TblShift)
        Me.CmbShift.SelectedIndex = Me.TblShiftBindingSource.Position
        ' Setting an index that differs from the current one raises the SelectedIndexChanged
        ' handlers, so the Tags start as mat_pers and ASC.
        Me.CmbSort.SelectedIndex = 2
        Me.CmbSortType.SelectedIndex = 0
        Me.CmbRepos.SelectedIndex = 0
    End Sub
    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try

            ' Any exception raised while the report form runs is shown in a critical message box
            ' under the application title.
            FrmReportPersonnel.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged
        ' Indexes 0 to 11 map to column names; any other index, such as -1, leaves the previous
        ' Tag in place.
        Select Case CmbSort.SelectedIndex
            Case 0
                Me.CmbSort.Tag = "cod_soc"
            Case 1
                Me.CmbSort.Tag = "Lib_Soc"
            Case 2
                Me.CmbSort.Tag = "mat_pers"
            Case 3
                Me.CmbSort.Tag = "enroll_id"
            Case 4
                Me.CmbSort.Tag = "nom_pers"
            Case 5
                Me.CmbSort.Tag = "sexe"
            Case 6
                Me.CmbSort.Tag = "cin"
            Case 7
                Me.CmbSort.Tag = "num_carte"
            Case 8
                Me.CmbSort.Tag = "cod_dep"
            Case 9
                Me.CmbSort.Tag = "lib_dep"
            Case 10
                Me.CmbSort.Tag = "cod_srv"
            Case 11
                Me.CmbSort.Tag = "lib_srv"
        End Select

    End Sub

    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged
        Select Case CmbSortType.SelectedIndex
            Case 0
                Me.CmbSortType.Tag = "ASC"
            Case 1
                Me.CmbSortType.Tag = "DESC"
        End Select
    End Sub
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Runs each time the form gains or loses focus; any error from it is swallowed so
            ' focus changes raise nothing.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Unchecking re-enables the service button only while CheckBox2 is unchecked, which keeps
        ' it in step with CheckBox2's own handler.
        If Me.CheckBox1.Checked = True Then
            Me.CmbDepartement.Enabled = False
            Me.CheckBox2.Enabled = False
            Me.BtnService.Enabled = False
            If Me.CheckBox2.Checked = True Then
                Me.BtnService.Enabled = False
            End If

        Else
            Me.CmbDepartement.Enabled = True
            Me.CheckBox2.Enabled = True
            If Me.CheckBox2.Checked = False Then
                Me.BtnService.Enabled = True
            End If
        End If
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If Me.CheckBox2.Checked = True Then
            Me.BtnService.Enabled = False
        Else
            Me.BtnService.Enabled = True
        End If
    End Sub
    Private Sub BtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnService.Click
        FrmAddService.ShowDialog()
    End Sub

    Private Sub CmbDepartement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDepartement.SelectedIndexChanged
        ' A new department clears the service held in the button's Tag and Text.
        Me.BtnService.Tag = Nothing
        Me.BtnService.Text = Nothing
    End Sub

    Private Sub LblCosSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCosSoc.TextChanged
        ' Repeats the load's department filter for the company code now shown in this label, then
        ' refills and reselects a department.
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & Me.LblCosSoc.Text & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position

    End Sub

    Private Sub FrmFilterRptPersonnel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When the multi-company setting is off, the company chosen at load cannot be changed.
        If My.Settings.multi_cmp_mode = True Then
            Me.CmbCompany.Enabled = True
        Else
            Me.CmbCompany.Enabled = False
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Checking the box switches the shift filter off by disabling its combo; CheckBox4 does
        ' the same for the rest combo.
        If CheckBox3.Checked = True Then
            Me.CmbShift.Enabled = False
        Else
            Me.CmbShift.Enabled = True
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            Me.CmbRepos.Enabled = False
        Else
            Me.CmbRepos.Enabled = True
        End If
    End Sub
End Class
