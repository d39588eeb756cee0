''' <summary>
''' Lets the user flag and unflag employees with a warning for the current company. Load fills the
''' company and personnel tables, and Load_Data refreshes the list of flagged employees. Add writes
''' swarning='Yes' for the employee held in CmbPersonnel.Tag, and Remove clears it for the grid's
''' current row. Both go through the shared ClassCon.mycommand and then call Load_Data, so the list
''' and the Remove button stay in step with the table.
''' </summary>
Public Class FrmWarning
    Private Sub FrmWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        ' The company comes from CmbCompany.Tag, not its text, and only active employees ('Oui')
        ' are offered.
        TblPersonnelBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'" & " and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
        Load_Data()
    End Sub
    Private Sub Load_Data()
        ' Only rows with swarning='Yes' are listed, so a row cleared by Remove disappears on the
        ' next refresh.
        V_PERSBindingSource.Filter = "cod_soc='" & CmbCompany.Tag & "'" & " and activ_prv='Oui'" & " and swarning='Yes'"
        Me.V_PERSTableAdapter.Fill(Me.EnrollPntDataSet.V_PERS)
        ' Disabling Remove on an empty grid keeps BtnRemove_Click from reading a missing
        ' CurrentRow.
        If V_PERSDEPDataGridView.Rows.Count = 0 Then
            BtnRemove.Enabled = False
        Else
            BtnRemove.Enabled = True
        End If
    End Sub
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                ' The ? placeholders are filled by position, so the parameters must be added in
                ' the order mat_pers, then cod_soc.
                .CommandText = "Update TblPersonnel set swarning='Yes' where mat_pers=?" & " and cod_soc=?"
                .Parameters.Clear()
                ' Appending "" sends an unset tag as an empty string.
                .Parameters.AddWithValue("@mat_pers", CStr(CmbPersonnel.Tag) & "")
                .Parameters.AddWithValue("@cod_soc", "" & CmbCompany.Tag)
                .ExecuteNonQuery()
                ' Clearing afterwards leaves the shared command with no stale parameters for its
                ' next use.
                .Parameters.Clear()
            End With
            MessageBox.Show("Avertissement ajouté avec succès", "Avertissement", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Load_Data()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemove.Click
        Try
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "Update TblPersonnel set swarning='' where mat_pers=?" & " and cod_soc=?"
                .Parameters.Clear()
                ' Cells(2), the grid's third column, is taken as the employee number.
                .Parameters.AddWithValue("@mat_pers", CStr(V_PERSDEPDataGridView.CurrentRow.Cells(2).Value) & "")
                .Parameters.AddWithValue("@cod_soc", "" & CmbCompany.Tag)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            MessageBox.Show("Avertissement supprimé avec succès", "Avertissement", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Load_Data()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Any error from the memory call is discarded, so focus changes never show a message.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmWarning_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
        ' Add is usable only when the personnel list has at least one entry.
        If CmbPersonnel.Items.Count = 0 Then
            BtnAdd.Enabled = False
        Else
            BtnAdd.Enabled = True
        End If
    End Sub

    Private Sub LblCodSoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        ' The personnel list is filtered again on the label's company code whenever that code
        ' changes.
        TblPersonnelBindingSource.Filter = "cod_soc='" & LblCodSoc.Text & "' and activ_prv='Oui'"
        Me.TblPersonnelTableAdapter.Fill(Me.EnrollPntDataSet.TblPersonnel)
    End Sub
End Class
