Imports System.Data.OleDb

Public Class FrmSelectShift
    Private Sub FrmSelectShift_Load(sender As Object, e As EventArgs) Handles Me.Load
        TblShiftTableAdapter.Fill(EnrollPntDataSet.TblShift)
    End Sub

    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        Dim Shift As String = Trim(CmbShift.Text)

        If Shift = String.Empty Then
            MsgBox("Ajouter le shift de travail", MsgBoxStyle.Critical, My.Application.Info.Title)
            CmbShift.Focus()
            Exit Sub
        End If
        Try
            Dim dgR As DataGridViewRow
            For Each dgR In FrmPersonnel.V_PERSDEPDataGridView.Rows
                ' Only ticked rows are saved; with none ticked the dialog just closes.
                If dgR.Cells("select_").Value = True Then

                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        .CommandText = "Update TblPersonnel set COD_SHIFT=? where mat_pers=? and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", CStr(CmbShift.SelectedValue))
                        .Parameters.AddWithValue("?", CStr((dgR.Cells("mat_pers").Value)))
                        .Parameters.AddWithValue("?", CStr(dgR.Cells(0).Value)) ' cod_soc
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    dgR.Cells("COD_SHIFT").Value = CmbShift.SelectedValue
                    dgR.Cells("LIB_SHIFT").Value = CmbShift.Text
                End If
            Next
        Catch ex As Exception
            ClassCon.mycommand.Parameters.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmSelectShift_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F7
                BtnValider_Click(Nothing, Nothing)
        End Select
    End Sub
End Class
