''' <summary>
''' Lets the user pick a company and a sort order, then opens the report form modally. On load, the
''' company list is filled from the dataset and default sort choices are set. Each sort combo turns
''' its selected index into a column name or direction, stored in its Tag. The company combo is
''' enabled only in multi-company mode.
''' </summary>
Public Class FrmFilterRptDepartement

   Private Sub FrmFilterRptDepartement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

      'Lister(Société)
      Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
      ' BindingSource Position is -1 when the table is empty, which leaves no company selected.
      Me.CmbCompany.SelectedIndex = Me.TblSocieteBindingSource.Position

      ' Changing SelectedIndex from -1 raises SelectedIndexChanged, so the Tags start as "cod_dep"
      ' and "ASC".
      CmbSort.SelectedIndex = 2
      CmbSortType.SelectedIndex = 0

   End Sub

   Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click

      Try
         'Show Report
         FrmReportDepartement.ShowDialog()

      Catch ex As Exception
         MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
      End Try

   End Sub

   Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
      Me.Close()
   End Sub

   Private Sub CmbSort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged

      ' An index outside 0–3 leaves the previous Tag unchanged.
      Select Case CmbSort.SelectedIndex
         Case 0
            CmbSort.Tag = "cod_soc"
         Case 1
            CmbSort.Tag = "Lib_Soc"
         Case 2
            CmbSort.Tag = "cod_dep"
         Case 3
            CmbSort.Tag = "lib_dep"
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
         ' Any failure is swallowed so that activating or deactivating the form is never
         ' interrupted.
         Reduce_RAM_Memory.SaveMemory()
      Catch ex As Exception
      End Try

   End Sub

   Private Sub FrmFilterRptDepartement_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

      'Multi-Company Mode?
      If My.Settings.multi_cmp_mode = False Then
         CmbCompany.Enabled = False
      Else
         CmbCompany.Enabled = True
      End If

   End Sub

End Class
