Imports System.Data.OleDb

Public Class FrmSelectRepos
    Private Sub FrmSelectRepos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The list runs Dimanche to Samedi as in FrmSavePersonnel, so the index matches DayOfWeek.
        If CmbRepos.SelectedIndex = -1 Then CmbRepos.SelectedIndex = 0
    End Sub

    Private Sub BtnValider_Click(sender As Object, e As EventArgs) Handles BtnValider.Click
        Dim Repos As String = Trim(CmbRepos.Text)

        If Repos = String.Empty Then
            MsgBox("Ajouter le jour de repos", MsgBoxStyle.Critical, My.Application.Info.Title)
            CmbRepos.Focus()
            Exit Sub
        End If
        Try
            Dim dgR As DataGridViewRow
            For Each dgR In FrmPersonnel.V_PERSDEPDataGridView.Rows
                ' Only ticked rows are saved; with none ticked the dialog just closes.
                If dgR.Cells("select_").Value = True Then

                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        .CommandText = "Update TblPersonnel set DAYOFF=? where mat_pers=? and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Repos)
                        .Parameters.AddWithValue("?", CStr((dgR.Cells("mat_pers").Value)))
                        .Parameters.AddWithValue("?", CStr(dgR.Cells(0).Value)) ' cod_soc
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    dgR.Cells("DAYOFF").Value = Repos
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

    Private Sub FrmSelectRepos_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F7
                BtnValider_Click(Nothing, Nothing)
        End Select
    End Sub
End Class
