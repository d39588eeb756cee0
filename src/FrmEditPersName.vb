Public Class FrmEditPersName
    ' FrmPersonnel fills TxtNomPers from the clicked name cell (column 4) before showing this
    ' dialog; that click made the row current, so CurrentRow is the person to rename.

    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        Dim NomPers As String = Trim(TxtNomPers.Text)

        If NomPers = String.Empty Then
            MsgBox("Ajouter le nom du personnel", MsgBoxStyle.Critical, My.Application.Info.Title)
            TxtNomPers.Focus()
            Exit Sub
        End If
        Dim dgR As DataGridViewRow = FrmPersonnel.V_PERSDEPDataGridView.CurrentRow
        If dgR Is Nothing Then Me.Close() : Exit Sub
        Try
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "Update TblPersonnel set nom_pers=? where mat_pers=? and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", NomPers)
                .Parameters.AddWithValue("?", CStr(dgR.Cells("mat_pers").Value))
                .Parameters.AddWithValue("?", CStr(dgR.Cells(0).Value)) ' cod_soc
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            dgR.Cells("nom_pers").Value = NomPers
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

    Private Sub FrmEditPersName_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtNomPers.Focus()
        TxtNomPers.SelectAll()
    End Sub

    Private Sub FrmEditPersName_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F7
                BtnValider_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub TxtNomPers_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNomPers.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                BtnValider_Click(Nothing, Nothing)
        End Select
    End Sub
End Class
