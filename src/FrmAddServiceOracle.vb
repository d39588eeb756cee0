' Lets the user pick a service of one department and hands the choice back to whichever form
' opened this one. On load, the service list is filtered by the caller's department and company
' and then filled. A double-click or Enter writes the selected row to the caller's service button
' and closes; the caller is found again by the same visibility checks. Escape or the exit button
' close without touching the caller. Each activation or deactivation also calls a memory-saving
' routine.
Imports System.Data.OracleClient
Public Class FrmAddServiceOracle
    Private Sub FrmAddServiceOracle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Filter services by department
        If FrmFilterRptPersonnel.Visible = True Then
            ' The caller is found by which form is visible, checked in the same order as in the
            ' double-click handler, with the personnel record form as the fallback. The department
            ' code goes in unquoted (quoted for the HR report forms, whose codes may hold letters),
            ' so the combo's Tag must hold a value or the filter expression is invalid. The report
            ' filter and the HR report forms take the company from their own combo.
            SERVICEBindingSource.Filter = "cod_dep = " & FrmFilterRptPersonnel.CmbDepartement.Tag & " and cod_soc='" & FrmFilterRptPersonnel.CmbCompany.Tag & "'"
        ElseIf FrmPointagesBrut.Visible = True Then
            ' The company comes from the main menu label here, not from a combo on the caller.
            SERVICEBindingSource.Filter = "cod_dep = " & FrmPointagesBrut.CmbDepartement.Tag & " and cod_soc='" & MainMenu.LblCompany.Tag & "'"
        ElseIf My.Settings.plat_form = 2 AndAlso FrmPointagesBrutSolleRel.Visible = True Then
            ' The platform check runs first, so on other platforms this form is skipped even when
            ' it is visible, and a later branch is chosen.
            SERVICEBindingSource.Filter = "cod_dep = '" & FrmPointagesBrutSolleRel.CmbDepartement.Tag & "' and cod_soc='" & FrmPointagesBrutSolleRel.CmbCompany.Tag & "'"
        ElseIf FrmPointagesBrutPriteno.Visible = True Then
            SERVICEBindingSource.Filter = "cod_dep = '" & FrmPointagesBrutPriteno.CmbDepartement.Tag & "' and cod_soc='" & FrmPointagesBrutPriteno.CmbCompany.Tag & "'"
        Else
            ' The fallback runs whenever none of the report or clock-in forms is visible.
            SERVICEBindingSource.Filter = "cod_dep = " & FrmSavePersonnel.CmbDepartement.Tag & " and cod_soc='" & MainMenu.LblCompany.Tag & "'"
        End If

        ' The filter is set before filling so only the chosen department's services are ever
        ' shown; ClearBeforeFill replaces any earlier rows.
        ' Platform 2's SERVICE has no PRD_SRV.
        If My.Settings.plat_form = 2 Then Me.VelnovoDataSet.SERVICE.PRD_SRVColumn.AllowDBNull = True
        SERVICETableAdapter.Fill(Me.VelnovoDataSet.SERVICE)

    End Sub

    Private Sub TblServicesDataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TblServicesDataGridView.DoubleClick
        ' On an empty grid nothing is written and the form stays open.
        If TblServicesDataGridView.RowCount <> 0 Then
            With TblServicesDataGridView
                If FrmFilterRptPersonnel.Visible = True Then
                    ' Tag and Text are cleared before being set, so the button holds only the new
                    ' pair.
                    FrmFilterRptPersonnel.BtnService.Tag = Nothing
                    FrmFilterRptPersonnel.BtnService.Text = Nothing
                    ' The first selected cell's value becomes the Tag and the second's the
                    ' displayed Text.
                    FrmFilterRptPersonnel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmFilterRptPersonnel.BtnService.Text = .SelectedCells(1).Value.ToString
                ElseIf FrmPointagesBrut.Visible = True Then
                    FrmPointagesBrut.BtnService.Tag = Nothing
                    FrmPointagesBrut.BtnService.Text = Nothing
                    FrmPointagesBrut.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmPointagesBrut.BtnService.Text = .SelectedCells(1).Value.ToString
                    ' The caller's clock-in grid is refiltered to mat_pers '-1' and printing is
                    ' turned off, so the earlier service's results are not left showing or
                    ' printable.
                    FrmPointagesBrut.V_PointBrutBindingSource.Filter = "mat_pers='-1'"
                    FrmPointagesBrut.CmdPrint.Enabled = False
                ElseIf My.Settings.plat_form = 2 AndAlso FrmPointagesBrutSolleRel.Visible = True Then
                    ' This branch sets Tag and Text without clearing them first; they end with the
                    ' same values as in the other branches.
                    FrmPointagesBrutSolleRel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmPointagesBrutSolleRel.BtnService.Text = .SelectedCells(1).Value.ToString
                    FrmPointagesBrutSolleRel.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
                    FrmPointagesBrutSolleRel.CmdPrint.Enabled = False
                ElseIf FrmPointagesBrutPriteno.Visible = True Then
                    FrmPointagesBrutPriteno.BtnService.Tag = Nothing
                    FrmPointagesBrutPriteno.BtnService.Text = Nothing
                    FrmPointagesBrutPriteno.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmPointagesBrutPriteno.BtnService.Text = .SelectedCells(1).Value.ToString
                    FrmPointagesBrutPriteno.TblPointBrutBindingSource.Filter = "mat_pers='-1'"
                    FrmPointagesBrutPriteno.CmdPrint.Enabled = False
                Else
                    FrmSavePersonnel.BtnService.Tag = Nothing
                    FrmSavePersonnel.BtnService.Text = Nothing
                    FrmSavePersonnel.BtnService.Tag = .SelectedCells(0).Value.ToString
                    FrmSavePersonnel.BtnService.Text = .SelectedCells(1).Value.ToString
                End If
            End With
            ' The form closes only after a value has been handed back.
            Me.Close()
        End If
    End Sub
    Private Sub FrmAddServiceOracle_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus goes to the grid so arrow keys and Enter work as soon as the form appears.
        TblServicesDataGridView.Focus()
    End Sub
    Private Sub FrmAddServiceOracle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes without changing the caller's service button.
                Me.Close()
        End Select
    End Sub

    Private Sub TblServicesDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TblServicesDataGridView.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter reuses the double-click logic; that handler ignores its arguments, so
                ' Nothing is passed.
                Call TblServicesDataGridView_DoubleClick(Nothing, Nothing)
        End Select
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

#Region "[+** Reduce Form Memory when Activate/Deactivate ]"
    '**********************************************************************************************************
    '******************************************
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As EventArgs) _
        Handles MyBase.Activated, MyBase.Deactivate
        ' Any error from the memory routine is swallowed, so switching focus between forms never
        ' raises one.
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

#End Region
End Class
