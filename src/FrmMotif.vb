' Manages the table of absence reasons (TblMotifs): it fills a bound grid, filters it as the user
' types, and sends insert, update and delete commands through the shared mycommand and sqlcon
' objects. Add and edit both open the FrmSaveMotif dialog, and the button handler first writes
' "ADD" or "EDIT" into that dialog's CmdSave.Tag. Action_Save later reads that tag to pick the SQL
' statement. After every write the grid is refilled, so it shows the stored rows. The navigator's
' count text turns the row-dependent buttons on or off. A timer animates a gradient title.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop

Public Class FrmMotif
    'load
    Private Sub FrmMotif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'populate data
        Load_Data()
        'clear
        TxtSearch.Text = Nothing
        ' The selected column name is kept in the Tag. Clearing it here keeps a stale column from
        ' being reused. If the box held text, clearing it raises TextChanged, and that reloads the
        ' data a second time.
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub
    'load data
    Private Sub Load_Data()
        ' The filter is cleared before the fill so the grid shows every row. A filter from an
        ' earlier search would otherwise still hide rows.
        TblMotifsBindingSource.Filter = Nothing
        Me.TblMotifsTableAdapter.Fill(Me.EnrollPntDataSet.TblMotifs)
    End Sub
    'save
    Public Sub Action_Save()
        ' Any exception shows its message and skips the Close call, so the dialog stays open with
        ' the user's input for another try.
        Try
            ' This holds the label typed in the dialog, and both branches write it to LIB_MOTIF.
            Dim LibMotif As String = FrmSaveMotif.TxtMotif.Text
            'Enr
            Select Case FrmSaveMotif.CmdSave.Tag
                ' Only "ADD" and "EDIT" are handled. Any other tag value falls through the Select,
                ' and nothing is saved or closed.
                Case "ADD"
                    With mycommand
                        .Connection = sqlcon
                        ' OleDb binds "?" placeholders by position and ignores the parameter
                        ' names. The Add calls must therefore follow the column order in the
                        ' statement.
                        .CommandText = "Insert into TblMotifs(COD_MOTIF,LIB_MOTIF,DEDUCTIBLE)values(?,?,?)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@COD_MOTIF", FrmSaveMotif.TxtCodeMotif.Text)
                        .Parameters.AddWithValue("@LIB_MOTIF", LibMotif)
                        .Parameters.AddWithValue("@DEDUCTIBLE", FrmSaveMotif.CmbDeductible.Text)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Motif d'absences ajouté avec succès", "Motifs d'absences", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveMotif.Close()
                Case "EDIT"
                    With mycommand
                        .Connection = sqlcon
                        ' The code is added last because its placeholder comes last, in the WHERE
                        ' clause. The code is the key and is never changed by an edit.
                        .CommandText = "Update TblMotifs set LIB_MOTIF=?,DEDUCTIBLE=? where COD_MOTIF=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@LIB_MOTIF", LibMotif)
                        .Parameters.AddWithValue("@DEDUCTIBLE", FrmSaveMotif.CmbDeductible.Text)
                        .Parameters.AddWithValue("@COD_MOTIF", FrmSaveMotif.TxtCodeMotif.Text)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Motif d'absences modifié avec succès", "Motifs d'absences", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveMotif.Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, My.Application.Info.Title)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '--------------------------------------------Search--------------------------------------------------
    '----------------------------------------------------------------------------------------------------

    'search
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' In Visual Basic a string compared with Nothing is treated as "", so an empty box
            ' takes the reload branch and clears the filter.
            If TxtSearch.Text <> Nothing Then
                ' Single quotes are doubled so the text cannot end the quoted literal in the
                ' filter expression. For example, "l'an" becomes "l''an".
                Dim SearchText As String = Regex.Replace(TxtSearch.Text, "'", "''")
                ' The characters [, ], * and % are wrapped in brackets so the DataView LIKE
                ' operator reads them as literals. For example, "50%" becomes "50[%]".
                SearchText = Regex.Replace(SearchText, "[\[\]*%]", "[$0]")
                If CmbSearchBy.Text <> Nothing Then
                    If StartWithRadioButton.Checked = True Then
                        ' Starts-with puts the wildcard only at the end. With Tag "LIB_MOTIF" and
                        ' text "ma", the filter is LIB_MOTIF like 'ma%'.
                        TblMotifsBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "%'"
                    ElseIf ContainsRadioButton.Checked = True Then
                        TblMotifsBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "%'"
                    ElseIf ContainsExactRadioButton.Checked = True Then
                        ' No wildcard is added here, so only values equal to the whole text match.
                        TblMotifsBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "'"
                    ElseIf EndWithRadioButton.Checked = True Then
                        TblMotifsBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "'"
                    End If
                Else
                    ' This message appears on every keystroke until a search field is chosen.
                    MessageBox.Show("Sélectionner un champ de recherche", "Motifs d'absences", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Load_Data()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, My.Application.Info.Title)
        End Try
    End Sub
    'search by index changed
    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        ' Each index maps to the column name that the search filter uses. Every choice resets the
        ' mode to "contains". An index outside 0 to 2 leaves the Tag unchanged.
        Select Case CmbSearchBy.SelectedIndex
            Case 0
                CmbSearchBy.Tag = "COD_MOTIF"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 1
                CmbSearchBy.Tag = "LIB_MOTIF"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 2
                CmbSearchBy.Tag = "DEDUCTIBLE"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
        End Select
    End Sub
    '----------------------------------------------------------------------------------------------------
    '----------------------------------------Button------------------------------------------------------
    '----------------------------------------------------------------------------------------------------
    'add
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        FrmSaveMotif.CmdSave.Tag = "ADD"
        ' The icon is read from a file next to the executable. If the file is missing, this throws
        ' before the dialog opens.
        FrmSaveMotif.Icon = New System.Drawing.Icon(Application.StartupPath & "\addico.ico")
        FrmSaveMotif.TxtCodeMotif.Text = Nothing
        FrmSaveMotif.TxtMotif.Text = Nothing
        ' New reasons start as not deductible. The user can change this in the dialog.
        FrmSaveMotif.CmbDeductible.Text = "Non"
        FrmSaveMotif.Text = "Ajouter"
        ' ShowDialog is modal, so this handler waits until the dialog closes.
        FrmSaveMotif.ShowDialog()
    End Sub
    'edit
    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        FrmSaveMotif.Icon = New System.Drawing.Icon(Application.StartupPath & "\editico.ico")
        'Populate local
        With TblMotifsDataGridView
            ' The first selected cell's row supplies the fields. Column 0 is the code, column 1
            ' the label and column 2 the deductible flag, matching the column order used by
            ' Action_Save.
            FrmSaveMotif.TxtCodeMotif.Text = CStr(.SelectedCells.Item(0).OwningRow.Cells(0).Value)
            FrmSaveMotif.TxtMotif.Text = CStr(.SelectedCells.Item(0).OwningRow.Cells(1).Value)
            FrmSaveMotif.CmbDeductible.Text = CStr(.SelectedCells.Item(0).OwningRow.Cells(2).Value)
        End With
        'edit
        FrmSaveMotif.CmdSave.Tag = "EDIT"
        FrmSaveMotif.Text = "Modifier"
        FrmSaveMotif.ShowDialog()
    End Sub
    'delete
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Try
            ' Nothing is deleted unless the user answers Yes.
            Dim ResultBox = MsgBox("Êtes-vous sûr que vous voulez supprimer le motif d'absences ?", vbYesNo + vbQuestion, "Motifs d'absences")
            If ResultBox = vbYes Then
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Delete from TblMotifs where COD_MOTIF=?"
                    .Parameters.Clear()
                    ' The key comes from column 0 of the row that holds the first selected cell.
                    ' Only that single row is deleted.
                    .Parameters.AddWithValue("@COD_MOTIF", Me.TblMotifsDataGridView.SelectedCells.Item(0).OwningRow.Cells(0).Value)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                MsgBox("Motif d'absences supprimé avec succès", MsgBoxStyle.Information, "Motifs d'absences")
                Load_Data()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, My.Application.Info.Title)
        End Try
    End Sub
    'refresh
    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        'reload
        Load_Data()
        'clear
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub
    'exit
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    '----------------------------------------------Particular---------------------------------------
    'datagridview cell double click
    Private Sub TblMotifsDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TblMotifsDataGridView.CellDoubleClick
        ' "de 0" is the navigator's count text when no rows are shown. Checking it keeps the edit
        ' code from reading a selection in an empty grid.
        If BindingNavigatorCountItem.Text <> "de 0" Then CmdEdit_Click(Nothing, Nothing)
    End Sub

    '----------------------------------------------------------------------------------------------------
    '------------------------------------------Animation-------------------------------------------------
    '----------------------------------------------------------------------------------------------------
    'Pendu
    Private Sub AnimationPendu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        ' Each timer tick forces a repaint of the label and turns the gradient one degree further,
        ' which makes the colours rotate.
        EtiPendu.Refresh()
        GradientAngle = GradientAngle + 1
    End Sub
    Private Sub Rafraichisement(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        ' The brush runs white to red, top to bottom, across the label's bounds, and is rotated by
        ' the current angle. Both the brush and the font are created and disposed on every paint.
        Using LePinceau As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height), Color.White, Color.Red, Drawing2D.LinearGradientMode.Vertical), LaPolice As New Font("Calibri", 36, FontStyle.Bold)
            LePinceau.RotateTransform(GradientAngle)
            e.Graphics.DrawString("Motifs", LaPolice, LePinceau, 0, 0)
        End Using

        e.Graphics.RotateTransform(-90)
    End Sub
    'change
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        ' The buttons that need a selected row follow the navigator's count text. They are
        ' disabled while the count reads "de 0" and enabled otherwise.
        If BindingNavigatorCountItem.Text = "de 0" Then
            CmdEdit.Enabled = False
            CmdDelete.Enabled = False
            CmdUppercase.Enabled = False
        Else
            CmdEdit.Enabled = True
            CmdDelete.Enabled = True
            CmdUppercase.Enabled = True
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------
    '----------------------------------------------Key down------------------------------------------------
    '------------------------------------------------------------------------------------------------------
    'key down down
    Private Sub FrmMotif_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Escape is handled; it closes the form.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    '------------------------------------------------------------------------------------------------------
    '----------------------------------------------Active/Deactive-------------------------------------------
    '------------------------------------------------------------------------------------------------------
    'Active/deactive
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate, MyBase.Activated
        Try
            ' This runs each time the form gains or loses focus. Any exception is swallowed so it
            ' never interrupts the user.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
    'print
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        FrmReportMotif.ShowDialog()
    End Sub
    'Premier caractère
    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The loop walks the grid's rows, so while a search filter is active only the rows shown
        ' are updated. Each row is sent as its own UPDATE, keyed by its code in column 0.
        For i As Integer = 0 To TblMotifsDataGridView.Rows.Count - 1
            Dim LibMotif As String = CStr(TblMotifsDataGridView.Rows.Item(i).Cells(1).Value)
            With mycommand
                .Connection = sqlcon
                .CommandText = "Update TblMotifs set LIB_MOTIF=? where COD_MOTIF=?"
                .Parameters.Clear()
                ' ProperCase capitalizes the first letter of each word. For example, "congé
                ' maladie" becomes "Congé Maladie".
                .Parameters.AddWithValue("@LIB_MOTIF", StrConv(LibMotif, VbStrConv.ProperCase))
                .Parameters.AddWithValue("@COD_MOTIF", CStr(TblMotifsDataGridView.Rows.Item(i).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next i
        ' This blocks the UI thread for half a second before the reload.
        Threading.Thread.Sleep(500)
        'reload
        Load_Data()
        'clear
        TxtSearch.Text = Nothing
        ' The search is reset after the reload, so the grid ends up showing all rows.
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Works like the proper-case handler but upper-cases the whole label. For example, "congé
    ''' maladie" becomes "CONGÉ MALADIE". It uses the same per-row UPDATE keyed by column 0,
    ''' followed by a reload and a search reset.
    ''' </summary>
    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To TblMotifsDataGridView.Rows.Count - 1
            Dim LibMotif As String = CStr(TblMotifsDataGridView.Rows.Item(i).Cells(1).Value)
            With mycommand
                .Connection = sqlcon
                .CommandText = "Update TblMotifs set LIB_MOTIF=? where COD_MOTIF=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@LIB_MOTIF", LibMotif.ToUpper)
                .Parameters.AddWithValue("@COD_MOTIF", CStr(TblMotifsDataGridView.Rows.Item(i).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next i
        Threading.Thread.Sleep(500)
        'reload
        Load_Data()
        'clear
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        ' The wait cursor is restored only at this point. It was set before the loop because the
        ' updates run on the UI thread.
        Me.Cursor = Cursors.Default

    End Sub

End Class
