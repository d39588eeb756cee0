''' <summary>
''' Lets the user pick the filter and sort order for a service report: a company, a department or
''' all departments, a sort column and a sort direction. On load it fills companies and then
''' departments, restricting departments to the company code. Later changes of the company code
''' label re-filter and refill the departments. The sort choices are kept as a column name and ASC
''' or DESC in the combos' Tag properties. Validate opens FrmReportService modally, and each
''' activation or deactivation calls Reduce_RAM_Memory.SaveMemory.
''' </summary>
Public Class FrmFilterRptService

    Private Sub FrmFilterRptService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position
        ' The filter is set before the departments are filled, so rows are already limited to the
        ' company's code when they arrive.
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'"


        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        ' Under Mono a bound DropDownList shows no row after a Fill: it is put on the binding's department.
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position
        ' Index 2 sets CmbSort.Tag to cod_srv and index 0 sets CmbSortType.Tag to ASC through the
        ' SelectedIndexChanged handlers below.
        CmbSort.SelectedIndex = 2
        CmbSortType.SelectedIndex = 0
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try

            ' ShowDialog blocks until the report form closes, and any exception raised meanwhile
            ' is shown in a critical message box.
            FrmReportService.ShowDialog()
         
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged
        ' Maps the list position to a column name stored in Tag, and an index outside 0 to 5, such
        ' as -1, leaves the previous Tag in place.
        Select Case CmbSort.SelectedIndex
            Case 0
                CmbSort.Tag = "cod_soc"
            Case 1
                CmbSort.Tag = "Lib_Soc"
            Case 2
                CmbSort.Tag = "cod_srv"
            Case 3
                CmbSort.Tag = "lib_srv"
            Case 4
                CmbSort.Tag = "cod_dep"
            Case 5
                CmbSort.Tag = "lib_dep"
        End Select
    End Sub

    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged
        ' Index 0 gives ASC and 1 gives DESC, while any other index keeps the prior Tag.
        Select Case CmbSortType.SelectedIndex
            Case 0
                CmbSortType.Tag = "ASC"
            Case 1
                CmbSortType.Tag = "DESC"

        End Select
    End Sub

    ''' <summary>
    ''' Runs on both activation and deactivation, and any exception from SaveMemory is swallowed so
    ''' focus changes never show an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception


        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' When checked, the department combo is greyed out but keeps its current selection.
        If CheckBox1.Checked = True Then
            CmbDepartement.Enabled = False

        Else
            CmbDepartement.Enabled = True
        End If
    End Sub

    Private Sub LblCodSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        ' Same filter, fill and reselect sequence as on load, so the department list follows the
        ' company code shown in the label.
        Me.TblDepartementsBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "'"
        Me.TblDepartementsTableAdapter.Fill(Me.EnrollPntDataSet.TblDepartements)
        Me.CmbDepartement.SelectedIndex = Me.TblDepartementsBindingSource.Position

    End Sub

    Private Sub FrmFilterRptService_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Checked on Shown, after Load has selected a company, so company choice stays locked
        ' unless multi-company mode is on.
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If

    End Sub
End Class
