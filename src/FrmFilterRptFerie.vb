Public Class FrmFilterRptFerie

    Private Sub FrmFilterRptFerie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Lister(Années)
        CmbYear.Items.Clear()
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select distinct ANNEE from TblFeries order by ANNEE"
                .Parameters.Clear()
            End With
            SQLread = mycommand.ExecuteReader()
            Do While SQLread.Read
                CmbYear.Items.Add(SQLread.Item(0).ToString)
            Loop
            SQLread.Close()
        Catch ex As Exception
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

        ' The current year is chosen when it has holidays, otherwise the last year listed.
        If CmbYear.Items.Contains(CStr(Today.Year)) Then
            CmbYear.Text = CStr(Today.Year)
        ElseIf CmbYear.Items.Count > 0 Then
            CmbYear.SelectedIndex = CmbYear.Items.Count - 1
        End If

        ' Setting these indexes fires the SelectedIndexChanged handlers, so the Tags start as
        ' "JOUR" and "ASC".
        CmbSort.SelectedIndex = 3
        CmbSortType.SelectedIndex = 0

    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click

        If CheckBox1.Checked = False And Trim(CmbYear.Text) = String.Empty Then
            MsgBox("Sélectionner l'année", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            CmbYear.Focus()
            Exit Sub
        End If

        Try
            'Show Report
            FrmReportFerie.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' "Totalité" prints every year, so the year list is not used.
        If CheckBox1.Checked = True Then CmbYear.Enabled = False Else CmbYear.Enabled = True
    End Sub

    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged

        ' The case numbers follow the order of the Items list in the designer.
        Select Case CmbSort.SelectedIndex
            Case 0
                CmbSort.Tag = "COD_FERIE"
            Case 1
                CmbSort.Tag = "ANNEE"
            Case 2
                CmbSort.Tag = "LIB_FERIE"
            Case 3
                CmbSort.Tag = "JOUR"
        End Select

    End Sub

    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged

        Select Case CmbSortType.SelectedIndex
            Case 0
                CmbSortType.Tag = "ASC"
            Case 1
                CmbSortType.Tag = "DESC"
        End Select

    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate

        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try

    End Sub

End Class
