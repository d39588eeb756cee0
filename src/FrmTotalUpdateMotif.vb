''' <summary>
''' Applies the reason chosen in CmbMotif to one of two other forms, choosing by whether
''' FrmPointagesBrutShift is visible. If it is, one TblCalendar row is updated through the shared
''' ClassCon command, keyed by the selected cells' person and day and the selected company, and the
''' grid cell is updated to match. Otherwise every row of FrmUpdatePresence's calendar grid gets the
''' reason, and that form's save button is enabled. The validate button is enabled only while the
''' combo shows text.
''' </summary>
Public Class FrmTotalUpdateMotif
    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If My.Forms.FrmPointagesBrutShift.Visible Then
            Dim Mydate As Date = My.Forms.FrmPointagesBrutShift.V_PointBrutDataGridView.SelectedCells(4).Value
            ' The day of year is padded to three digits and appended to the year, so day 45
            ' becomes year digits followed by 045, a seven-digit number.
            Dim Cod_jour As Integer = Mydate.Year & Mydate.DayOfYear.ToString.PadLeft(3, "0")
            Try
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' Placeholders are positional, so the parameters must be added in this order.
                    .CommandText = "Update TblCalendar set COD_MOTIF=?" & " where cod_jour=?" & " and mat_pers=?" & " and cod_soc=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@COD_MOTIF", Convert.ToString(CmbMotif.Tag))
                    .Parameters.AddWithValue("@COD_JOUR", Cod_jour)
                    .Parameters.AddWithValue("@MAT_PERS", Convert.ToString(My.Forms.FrmPointagesBrutShift.V_PointBrutDataGridView.SelectedCells(0).Value))
                    .Parameters.AddWithValue("@COD_SOC", Convert.ToString(My.Forms.FrmPointagesBrutShift.CmbCompany.SelectedValue))
                    .ExecuteNonQuery()
                    ' Skipped if the update throws, so the grid does not show an unsaved reason.
                    My.Forms.FrmPointagesBrutShift.V_PointBrutDataGridView.SelectedCells(9).Value = CmbMotif.Tag
                End With
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Finally
                ' The command is shared, so its parameters are cleared even after a failure.
                ClassCon.mycommand.Parameters.Clear()
            End Try
        Else
            Try
                For I As Integer = 0 To My.Forms.FrmUpdatePresence.V_CALENDARDataGridView.Rows.Count - 1
                    My.Forms.FrmUpdatePresence.V_CALENDARDataGridView.Rows(I).Cells(5).Value = CmbMotif.Tag
                    My.Forms.FrmUpdatePresence.V_CALENDARDataGridView.Rows(I).Cells(6).Value = CmbMotif.Text
                    My.Forms.FrmUpdatePresence.V_CALENDARDataGridView.Rows(I).Cells(7).Value = "1"
                Next
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
            ' Runs even if the loop failed partway.
            My.Forms.FrmUpdatePresence.BtnSave.Enabled = True
        End If
        ' Closes in both branches, including after an error.
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmTotalUpdateMotif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblMotifsTableAdapter.Fill(Me.EnrollPntDataSet.TblMotifs)
    End Sub

    ' SelectedIndexChanged too: Mono raises no TextChanged when a DropDownList's selection changes.
    Private Sub CmbMotif_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMotif.TextChanged, CmbMotif.SelectedIndexChanged
        ' Comparing with Nothing treats empty text as no selection.
        If CmbMotif.Text <> Nothing Then
            BtnValider.Enabled = True
        Else
            BtnValider.Enabled = False
        End If
    End Sub

    Private Sub FrmTotalUpdateMotif_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If CmbMotif.Text <> Nothing Then
            BtnValider.Enabled = True
        Else
            BtnValider.Enabled = False
        End If
    End Sub
End Class
