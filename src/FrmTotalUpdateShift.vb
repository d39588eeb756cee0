' Lets the user pick a shift and apply it either to one selected row of FrmPointagesBrutShift or
' to every row of FrmUpdatePresence's calendar grid. The first case writes TblCalendar at once
' through the shared OleDb command. The second case only edits grid cells and enables that form's
' Save button. BtnValider is enabled only while the shift combo has text.
Imports System.Data.OleDb

Public Class FrmTotalUpdateShift

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click

        If FrmPointagesBrutShift.Visible = True Then
            Dim Mydate As Date = CDate(FrmPointagesBrutShift.V_PointBrutDataGridView.SelectedCells(4).Value)
            ' Joins the year with the zero-padded day of year, then converts the text to an
            ' integer. For example, 2024 and day 45 give "2024045", which is 2024045.
            Dim Cod_jour As Integer = CStr(Mydate.Year) & Mydate.DayOfYear.ToString.PadLeft(3, "0")
            'SAVE DATABASE _________________
            Try
                With mycommand
                    .Connection = sqlcon
                    ' OleDb binds "?" placeholders by position, so the AddWithValue calls below
                    ' must follow the order shift, day, employee, company.
                    .CommandText = "Update TblCalendar set COD_SHIFT=?" & _
                                " where cod_jour=?" & _
                                " and mat_pers=?" & _
                                " and cod_soc=?"
                    .Parameters.Clear()
                    ' If(x, "") turns a Nothing Tag into an empty string before ToString.
                    .Parameters.AddWithValue("?", If(CmbShift.Tag, "").ToString())
                    .Parameters.AddWithValue("?", Cod_jour)
                    .Parameters.AddWithValue("?", If(FrmPointagesBrutShift.V_PointBrutDataGridView.SelectedCells(0).Value, "").ToString())
                    .Parameters.AddWithValue("?", If(FrmPointagesBrutShift.CmbCompany.SelectedValue, "").ToString())
                    Try
                        .ExecuteNonQuery()
                        ' The grid cell changes only if ExecuteNonQuery returned without throwing,
                        ' so the grid shows the saved value.
                        FrmPointagesBrutShift.V_PointBrutDataGridView.SelectedCells(10).Value = CmbShift.Tag ' COD_SHIFT
                    Finally
                        ' Clears the shared command's parameters even on failure, so the next user
                        ' does not get stale values.
                        .Parameters.Clear()
                    End Try
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
            '______________________________________
        Else
            Try
                ' Sets every row's shift code, shift text and a "2" marker in cells 9 to 11.
                ' Nothing reaches the database here.
                For i As Integer = 0 To FrmUpdatePresence.V_CALENDARDataGridView.Rows.Count - 1
                    FrmUpdatePresence.V_CALENDARDataGridView.Rows(i).Cells(9).Value = CmbShift.Tag
                    FrmUpdatePresence.V_CALENDARDataGridView.Rows(i).Cells(10).Value = CmbShift.Text
                    FrmUpdatePresence.V_CALENDARDataGridView.Rows(i).Cells(11).Value = "2"
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
            FrmUpdatePresence.BtnSave.Enabled = True
        End If
        Me.Close()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate, Me.Activated
        Try
            ' Any exception from the memory call is swallowed on purpose.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmTotalUpdateShift_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblShiftTableAdapter.Fill(Me.EnrollPntDataSet.TblShift)

    End Sub

    ' SelectedIndexChanged too: Mono raises no TextChanged when a DropDownList's selection changes.
    Private Sub CmbShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbShift.TextChanged, CmbShift.SelectedIndexChanged
        ' In VB, a string compared with Nothing is treated as "", so empty text disables the
        ' button.
        If CmbShift.Text <> Nothing Then
            BtnValider.Enabled = True
        Else
            BtnValider.Enabled = False
        End If
    End Sub

    Private Sub FrmTotalUpdateShift_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Sets the button's first state when the form appears, before the combo raises any change
        ' event.
        If CmbShift.Text <> Nothing Then
            BtnValider.Enabled = True
        Else
            BtnValider.Enabled = False
        End If
    End Sub
End Class
