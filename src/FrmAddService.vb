''' <summary>
''' A pick-list dialog that shows services limited to the department and company chosen on whichever
''' calling form is visible. The selection is written back to that form's BtnService, with the first
''' selected cell going into Tag and the second into Text. Load and the double-click handler test
''' the calling forms in the same fixed order, so the same caller supplies the filter and receives
''' the result. When none of the listed forms is visible, FrmSavePersonnel is used. Enter in the
''' grid follows the same path as a double-click, and Escape or BtnExit closes the dialog without
''' changing any caller.
''' </summary>
Public Class FrmAddService

    ''' <summary>
    ''' The first visible form in this order supplies the filter, built from the Tags of its
    ''' CmbDepartement and CmbCompany; for example, Tags D1 and S2 give cod_dep = 'D1' and
    ''' cod_soc='S2'.
    ''' </summary>
    Private Sub FrmAddService_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FrmFilterRptPersonnel.Visible Then
            TblServicesBindingSource.Filter = "cod_dep = '" & FrmFilterRptPersonnel.CmbDepartement.Tag & "' and cod_soc='" & FrmFilterRptPersonnel.CmbCompany.Tag & "'"
        ElseIf FrmPointagesBrut.Visible Then
            TblServicesBindingSource.Filter = "cod_dep = '" & FrmPointagesBrut.CmbDepartement.Tag & "' and cod_soc='" & FrmPointagesBrut.CmbCompany.Tag & "'"
        ElseIf FrmUpdatePresence.Visible Then
            TblServicesBindingSource.Filter = "cod_dep = '" & FrmUpdatePresence.CmbDepartement.Tag & "' and cod_soc='" & FrmUpdatePresence.CmbCompany.Tag & "'"
        ElseIf FrmFilterReportBordereauMensuel.Visible Then
            TblServicesBindingSource.Filter = "cod_dep = '" & FrmFilterReportBordereauMensuel.CmbDepartement.Tag & "' and cod_soc='" & FrmFilterReportBordereauMensuel.CmbCompany.Tag & "'"
        ElseIf FrmFilterReportRecapMensuel.Visible Then
            TblServicesBindingSource.Filter = "cod_dep = '" & FrmFilterReportRecapMensuel.CmbDepartement.Tag & "' and cod_soc='" & FrmFilterReportRecapMensuel.CmbCompany.Tag & "'"
        ElseIf FrmPointagesPunctuality.Visible Then
            ' Only the company is matched here, so services from every department of that company
            ' are listed.
            TblServicesBindingSource.Filter = "cod_soc='" & FrmPointagesPunctuality.CmbCompany.Tag & "'"
        Else
            ' This fallback reads FrmSavePersonnel without checking that it is visible.
            TblServicesBindingSource.Filter = "cod_dep = '" & FrmSavePersonnel.CmbDepartement.Tag & "' and cod_soc='" & FrmSavePersonnel.CmbCompany.Tag & "'"
        End If

        ' The filter is set before Fill, so the grid shows only the matching rows once the table
        ' is loaded.
        TblServicesTableAdapter.Fill(Me.EnrollPntDataSet.TblServices)

    End Sub

    Private Sub TblServicesDataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TblServicesDataGridView.DoubleClick
        ' RowCount is converted to Boolean, so with zero rows nothing is written back and the
        ' dialog stays open.
        If TblServicesDataGridView.RowCount Then
            With TblServicesDataGridView
                If FrmFilterRptPersonnel.Visible Then
                    ' Tag and Text are cleared before the new values are assigned.
                    FrmFilterRptPersonnel.BtnService.Tag = Nothing : FrmFilterRptPersonnel.BtnService.Text = Nothing
                    FrmFilterRptPersonnel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmFilterRptPersonnel.BtnService.Text = .SelectedCells(1).Value.ToString
                ElseIf FrmPointagesBrut.Visible Then
                    FrmPointagesBrut.BtnService.Tag = Nothing : FrmPointagesBrut.BtnService.Text = Nothing
                    FrmPointagesBrut.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmPointagesBrut.BtnService.Text = .SelectedCells(1).Value.ToString
                    ' After a service change, this caller's V_PointBrut list is refiltered to
                    ' mat_pers='-1' and CmdPrint is disabled.
                    FrmPointagesBrut.V_PointBrutBindingSource.Filter = "mat_pers='-1'"
                    FrmPointagesBrut.CmdPrint.Enabled = False
                ElseIf FrmUpdatePresence.Visible Then
                    FrmUpdatePresence.BtnService.Tag = Nothing : FrmUpdatePresence.BtnService.Text = Nothing
                    FrmUpdatePresence.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmUpdatePresence.BtnService.Text = .SelectedCells(1).Value.ToString
                ElseIf FrmFilterReportBordereauMensuel.Visible Then
                    FrmFilterReportBordereauMensuel.BtnService.Tag = Nothing : FrmFilterReportBordereauMensuel.BtnService.Text = Nothing
                    FrmFilterReportBordereauMensuel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmFilterReportBordereauMensuel.BtnService.Text = .SelectedCells(1).Value.ToString
                ElseIf FrmFilterReportRecapMensuel.Visible Then
                    FrmFilterReportRecapMensuel.BtnService.Tag = Nothing : FrmFilterReportRecapMensuel.BtnService.Text = Nothing
                    FrmFilterReportRecapMensuel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmFilterReportRecapMensuel.BtnService.Text = .SelectedCells(1).Value.ToString
                ElseIf FrmPointagesPunctuality.Visible Then
                    FrmPointagesPunctuality.BtnService.Tag = Nothing : FrmPointagesPunctuality.BtnService.Text = Nothing
                    FrmPointagesPunctuality.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmPointagesPunctuality.BtnService.Text = .SelectedCells(1).Value.ToString
                Else
                    FrmSavePersonnel.BtnService.Tag = Nothing : FrmSavePersonnel.BtnService.Text = Nothing
                    FrmSavePersonnel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmSavePersonnel.BtnService.Text = .SelectedCells(1).Value.ToString
                End If
            End With
            ' The dialog closes only after a value has been passed back.
            Me.Close()
        End If

    End Sub

    Private Sub FrmAddService_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is moved to the grid so that arrow keys and Enter act on the rows at once.
        TblServicesDataGridView.Focus()
    End Sub

    Private Sub FrmAddService_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes the dialog and leaves every caller's BtnService unchanged.
                Me.Close()
        End Select
    End Sub

    Private Sub TblServicesDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TblServicesDataGridView.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' The double-click handler is reused with Nothing for sender and e, which it never
                ' reads.
                TblServicesDataGridView_DoubleClick(Nothing, Nothing)
        End Select
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on both activation and deactivation, and any exception from SaveMemory is caught
    ''' and ignored so a focus change never surfaces an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

End Class
