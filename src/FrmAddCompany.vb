''' <summary>
''' Lookup form that fills a grid from the TblSociete table and hands the chosen row back to
''' FrmSaveDevice. Double-click or Enter in the grid copies the selection and closes the form, while
''' Escape or the exit button closes it without copying.
''' </summary>
Public Class FrmAddCompany
    Private Sub FrmAddCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(EnrollPntDataSet.TblSociete)
    End Sub


    Private Sub TblSocieteDataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TblSocieteDataGridView.DoubleClick
        ' With an empty grid the handler returns before Me.Close, so the form stays open.
        If TblSocieteDataGridView.RowCount = 0 Then Exit Sub
        With TblSocieteDataGridView
            ' The labels are written only while FrmSaveDevice is visible; otherwise the form
            ' simply closes.
            If FrmSaveDevice.Visible Then
                FrmSaveDevice.LblCodSoc.Text = Nothing
                FrmSaveDevice.LblLibSoc.Text = Nothing
                ' Reads the first two entries of SelectedCells, so at least two cells must be
                ' selected.
                FrmSaveDevice.LblCodSoc.Text = .SelectedCells(0).Value.ToString()
                FrmSaveDevice.LblLibSoc.Text = .SelectedCells(1).Value.ToString()
            End If
        End With
        Me.Close()

    End Sub

    Private Sub FrmAddCompany_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TblSocieteDataGridView.Focus()
    End Sub

    Private Sub FrmAddCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()


        End Select
    End Sub

    Private Sub TblSocieteDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TblSocieteDataGridView.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                ' Reuses the double-click handler, which never reads its arguments, so Nothing is
                ' passed.
                Me.TblSocieteDataGridView_DoubleClick(Nothing, Nothing)

        End Select
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation and deactivation, and any exception from SaveMemory is swallowed.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try

    End Sub

End Class
