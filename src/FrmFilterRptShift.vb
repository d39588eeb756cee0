''' <summary>
''' Lets the user choose a sort column and direction for the shift report, then opens that report
''' modally. Each combo box's selection handler turns its index into a column name or "ASC"/"DESC"
''' string kept in the box's Tag. Loading selects the first item of each box, so both Tags are set
''' before the report can open.
''' </summary>
Public Class FrmFilterRptShift

    Private Sub FrmFilterRptShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which sets the Tags to
        ' "COD_SHIFT" and "ASC".
        CmbSort.SelectedIndex = 0
        CmbSortType.SelectedIndex = 0
    End Sub


    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        Try
            ' Any exception from opening the report is shown as a critical message titled with the
            ' application name.
            My.Forms.FrmReportShift.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub CmbSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSort.SelectedIndexChanged
        ' Only indexes 0 to 6 are mapped; any other index leaves the previous Tag in place.
        Select Case CmbSort.SelectedIndex
            Case 0
                CmbSort.Tag = "COD_SHIFT"
            Case 1
                CmbSort.Tag = "LIB_SHIFT"
            Case 2
                CmbSort.Tag = "ENT01"
            Case 3
                CmbSort.Tag = "SRT01"
            Case 4
                CmbSort.Tag = "TOL_RETARD"
            Case 5
                CmbSort.Tag = "TOL_PAUSE"
            Case 6
                CmbSort.Tag = "TOL_SORTIE"
        End Select
    End Sub

    Private Sub CmbSortType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSortType.SelectedIndexChanged
        Select Case CmbSortType.SelectedIndex
            Case 0
                CmbSortType.Tag = "ASC"
            Case 1
                CmbSortType.Tag = "DESC"
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Runs on both activation and deactivation, and any exception is ignored.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
End Class
