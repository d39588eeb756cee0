' Lets the user pick a department and service and assigns both to every personnel row checked in
' FrmPersonnel's grid. Loading fills both combo sources, filtered by the company code held in
' MainMenu.LblCompany.Tag, and the service list is further narrowed to the chosen department.
' Validating by button or F7 writes each checked row to TblPersonnel through the shared ClassCon
' command, copies the new values into the same grid row, then closes.
Imports System.Data.OleDb

Public Class FrmSelectDepSrv
    Private Sub FrmSelectDepSrv_Load(sender As Object, e As EventArgs) Handles Me.Load
        TblDepartementsBindingSource.Filter = "cod_soc='" & MainMenu.LblCompany.Tag & "'"
        TblDepartementsTableAdapter.Fill(EnrollPntDataSet.TblDepartements)

        ' Placed after the department fill so CmbDep already has a selected value to narrow the
        ' services by.
        TblServicesBindingSource.Filter = "cod_dep='" & CmbDep.SelectedValue & "'" & " and cod_soc='" & MainMenu.LblCompany.Tag & "'"
        TblServicesTableAdapter.Fill(EnrollPntDataSet.TblServices)
    End Sub

    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        Dim Dep As String = Trim(CmbDep.Text)
        Dim Srv As String = Trim(CmbSrv.Text)

        ' The checks read the displayed text, while the update below writes the combos'
        ' SelectedValue codes.
        If Dep = String.Empty Then
            MsgBox("Ajouter le département", MsgBoxStyle.Critical, My.Application.Info.Title)
            CmbDep.Focus()
            Exit Sub
        End If
        If Srv = String.Empty Then
            MsgBox("Ajouter le service", MsgBoxStyle.Critical, My.Application.Info.Title)
            CmbSrv.Focus()
            Exit Sub
        End If
        Dim dgR As DataGridViewRow
        For Each dgR In FrmPersonnel.V_PERSDEPDataGridView.Rows
            ' Only rows whose select_ cell is True are updated; if none are checked the form just
            ' closes without touching the database.
            If dgR.Cells("select_").Value = True Then

                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' OleDb ignores the "?" names and binds by position, so parameters must be
                    ' added as department, service, mat_pers, then cod_soc.
                    .CommandText = "Update TblPersonnel set COD_DEP=?,COD_SRV=? where mat_pers=? and cod_soc=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", CStr(CmbDep.SelectedValue))
                    .Parameters.AddWithValue("?", CStr(CmbSrv.SelectedValue))
                    .Parameters.AddWithValue("?", CStr((dgR.Cells("mat_pers").Value)))
                    .Parameters.AddWithValue("?", CStr(dgR.Cells(0).Value)) ' cod_soc
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                ' Refreshing the grid cells in place lets FrmPersonnel show the new department and
                ' service without reloading its data.
                dgR.Cells("cod_dep").Value = CmbDep.SelectedValue
                dgR.Cells("lib_dep").Value = CmbDep.Text
                dgR.Cells("cod_srv").Value = CmbSrv.SelectedValue
                dgR.Cells("lib_srv").Value = CmbSrv.Text
            End If
        Next
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmSelectDepSrv_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F7
                ' Passing Nothing is enough because the click handler never reads its arguments.
                BtnValider_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Re-filtering on each department change keeps CmbSrv limited to that department's services
    ''' within the current company.
    ''' </summary>
    Private Sub CmbDep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDep.SelectedIndexChanged
        TblDepartementsBindingSource.Filter = "cod_soc='" & MainMenu.LblCompany.Tag & "'"
        TblServicesBindingSource.Filter = "cod_dep='" & CmbDep.SelectedValue & "'" & " and cod_soc='" & MainMenu.LblCompany.Tag & "'"
    End Sub
End Class
