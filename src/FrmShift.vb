' Manages the TblShift table of work shifts through a grid bound to it, a search box that filters
' the grid, and buttons that add, edit, delete and re-case shift records. Add and Edit fill in the
' FrmSaveShift dialog and tag its save button with ADD or EDIT. Action_Save later reads that
' dialog's fields and runs the matching INSERT or UPDATE. Every write goes through the command and
' connection held in ClassCon, and each successful write ends with Load_Data, which clears the
' filter and refills the grid from the database. A timer drives a moving gradient on the title
' label.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D
Imports System.Threading
Public Class FrmShift
    Private Sub FrmShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Data()
        ' If the box held text, clearing it raises TxtSearch_TextChanged, whose empty branch calls
        ' Load_Data a second time; an already empty box raises nothing.
        TxtSearch.Text = Nothing
        ' Clearing Tag drops the column name used to build filters, and clearing Text makes the
        ' next typed search ask for a field first.
        CmbSearchBy.Tag = Nothing : CmbSearchBy.Text = Nothing
    End Sub
    ' Charger les données
    Private Sub Load_Data()
        ' The filter is cleared before Fill so the refilled grid shows every row rather than only
        ' those matching an earlier search.
        TblShiftBindingSource.Filter = Nothing
        TblShiftTableAdapter.Fill(EnrollPntDataSet.TblShift)
    End Sub
    ''' <summary>
    ''' Writes the shift shown in FrmSaveShift to TblShift, choosing INSERT or UPDATE from the tag
    ''' that CmdAdd_Click or CmdEdit_Click put on its save button; a tag other than ADD or EDIT runs
    ''' nothing. On success it shows a message, refills the grid and closes the dialog; any
    ''' exception is shown in a message box and the dialog stays open.
    ''' </summary>
    Public Sub Action_Save()
        Try
            Dim SHIFT As String
            Dim DEB_ENT, FIN_ENT, DEB_SRT, FIN_SRT, DEB_ENT2, FIN_ENT2, DEB_SRT2, FIN_SRT2 As String
            SHIFT = FrmSaveShift.TxtShift.Text
            DEB_ENT = Nothing : FIN_ENT = Nothing : DEB_SRT = Nothing : FIN_SRT = Nothing
            DEB_ENT2 = Nothing : FIN_ENT2 = Nothing : DEB_SRT2 = Nothing : FIN_SRT2 = Nothing

            ' The eight window bounds are passed as the raw text of their boxes, for example 00:00
            ' when left at the Add defaults, with no parsing here.
            DEB_ENT = FrmSaveShift.TxtDebEnt1.Text : FIN_ENT = FrmSaveShift.TxtFinEnt1.Text
            DEB_SRT = FrmSaveShift.TxtDebSrt1.Text : FIN_SRT = FrmSaveShift.TxtFinSrt1.Text
            DEB_ENT2 = FrmSaveShift.TxtDebEnt2.Text : FIN_ENT2 = FrmSaveShift.TxtFinEnt2.Text
            DEB_SRT2 = FrmSaveShift.TxtDebSrt2.Text : FIN_SRT2 = FrmSaveShift.TxtFinSrt2.Text
            Select Case FrmSaveShift.CmdSave.Tag
                Case "ADD"
                    ' mycommand and sqlcon are held by ClassCon rather than created here, so each
                    ' write sets the connection, text and parameters again before use.
                    With ClassCon.mycommand : .Connection = ClassCon.sqlcon

                        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue
                        ' calls below must follow exactly the column order listed here; the @
                        ' names only label them.
                        .CommandText = "Insert into TblShift(COD_SHIFT,LIB_SHIFT,ENT01,SRT01,ENT02,SRT02,TOL_RETARD,TOL_PAUSE,TOL_SORTIE,DEB_ENT,FIN_ENT,DEB_SRT,FIN_SRT," &
                        "DEB_ENT2,FIN_ENT2,DEB_SRT2,FIN_SRT2,DBL_SEANCE,NIGHT_SHIFT)" &
                        "values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@COD_SHIFT", FrmSaveShift.TxtCodeShift.Text)
                        .Parameters.AddWithValue("@LIB_SHIFT", SHIFT)
                        .Parameters.AddWithValue("@ENT01", FrmSaveShift.TxtEnt1.Text)
                        .Parameters.AddWithValue("@SRT01", FrmSaveShift.TxtSrt1.Text)
                        .Parameters.AddWithValue("@ENT02", FrmSaveShift.TxtEnt2.Text)
                        .Parameters.AddWithValue("@SRT02", FrmSaveShift.TxtSrt2.Text)
                        .Parameters.AddWithValue("@TOL_RETARD", FrmSaveShift.TxtTolRetard.Text)
                        .Parameters.AddWithValue("@TOL_PAUSE", FrmSaveShift.TxtTolPause.Text)
                        .Parameters.AddWithValue("@TOL_SORTIE", FrmSaveShift.TxtTolSortie.Text)
                        .Parameters.AddWithValue("@DEB_ENT", DEB_ENT)
                        .Parameters.AddWithValue("@FIN_ENT", FIN_ENT)
                        .Parameters.AddWithValue("@DEB_SRT", DEB_SRT)
                        .Parameters.AddWithValue("@FIN_SRT", FIN_SRT)
                        .Parameters.AddWithValue("@DEB_ENT2", DEB_ENT2)
                        .Parameters.AddWithValue("@FIN_ENT2", FIN_ENT2)
                        .Parameters.AddWithValue("@DEB_SRT2", DEB_SRT2)
                        .Parameters.AddWithValue("@FIN_SRT2", FIN_SRT2)
                        ' Checked.ToString stores each flag as the text True or False, which is
                        ' what CmdEdit_Click compares against when it reads the row back.
                        .Parameters.AddWithValue("@DBL_SEANCE", FrmSaveShift.DoubleSeanceCheckBox.Checked.ToString)
                        .Parameters.AddWithValue("@NIGHT_SHIFT", FrmSaveShift.NightShiftCheckBox.Checked.ToString)

                        .ExecuteNonQuery()
                        ' Parameters are cleared after execution too, so the shared command
                        ' carries none of these values into its next use.
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Shift ajouté avec succès", "Shifts de Travail", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call Load_Data()
                    FrmSaveShift.Close()
                Case "EDIT"
                    With ClassCon.mycommand : .Connection = ClassCon.sqlcon

                        ' Here COD_SHIFT is not among the set columns; it only finds the row,
                        ' through the last placeholder in the WHERE clause.
                        .CommandText = "Update TblShift set LIB_SHIFT=?,ENT01=?,SRT01=?,ENT02=?,SRT02=?,TOL_RETARD=?,TOL_PAUSE=?,TOL_SORTIE=?," &
                        "DEB_ENT=?,FIN_ENT=?,DEB_SRT=?,FIN_SRT=?,DEB_ENT2=?,FIN_ENT2=?,DEB_SRT2=?,FIN_SRT2=?,DBL_SEANCE=?,NIGHT_SHIFT=? where COD_SHIFT=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@LIB_SHIFT", SHIFT)
                        .Parameters.AddWithValue("@ENT01", FrmSaveShift.TxtEnt1.Text)
                        .Parameters.AddWithValue("@SRT01", FrmSaveShift.TxtSrt1.Text)
                        .Parameters.AddWithValue("@ENT02", FrmSaveShift.TxtEnt2.Text)
                        .Parameters.AddWithValue("@SRT02", FrmSaveShift.TxtSrt2.Text)
                        .Parameters.AddWithValue("@TOL_RETARD", FrmSaveShift.TxtTolRetard.Text)
                        .Parameters.AddWithValue("@TOL_PAUSE", FrmSaveShift.TxtTolPause.Text)
                        .Parameters.AddWithValue("@TOL_SORTIE", FrmSaveShift.TxtTolSortie.Text)
                        .Parameters.AddWithValue("@DEB_ENT", DEB_ENT)
                        .Parameters.AddWithValue("@FIN_ENT", FIN_ENT)
                        .Parameters.AddWithValue("@DEB_SRT", DEB_SRT)
                        .Parameters.AddWithValue("@FIN_SRT", FIN_SRT)
                        .Parameters.AddWithValue("@DEB_ENT2", DEB_ENT2)
                        .Parameters.AddWithValue("@FIN_ENT2", FIN_ENT2)
                        .Parameters.AddWithValue("@DEB_SRT2", DEB_SRT2)
                        .Parameters.AddWithValue("@FIN_SRT2", FIN_SRT2)
                        .Parameters.AddWithValue("@DBL_SEANCE", FrmSaveShift.DoubleSeanceCheckBox.Checked.ToString)
                        .Parameters.AddWithValue("@NIGHT_SHIFT", FrmSaveShift.NightShiftCheckBox.Checked.ToString)
                        ' Added last because it fills the WHERE placeholder; moving it earlier
                        ' would shift every value into the wrong column.
                        .Parameters.AddWithValue("@COD_SHIFT", FrmSaveShift.TxtCodeShift.Text)

                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Shift modifié avec succès", "Shifts de Travail", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call Load_Data()
                    FrmSaveShift.Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    ' Procedure de Recherche
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' VB treats Nothing as an empty string in this comparison, so an emptied box takes the
            ' Else branch and reloads the unfiltered table.
            If TxtSearch.Text <> Nothing Then
                ' Doubling single quotes keeps the typed text inside the quoted literal of the
                ' filter expression, so O'Neil becomes O''Neil.
                Dim ValueToSearch As String = Regex.Replace(TxtSearch.Text, "'", "''")
                ' Brackets, asterisks and percent signs have special meaning in a filter LIKE
                ' pattern; wrapping each in brackets makes it match literally, so typing 10% gives
                ' 10[%] and, in Contains mode on the name field, the filter LIB_SHIFT like
                ' '%10[%]%'.
                ValueToSearch = Regex.Replace(ValueToSearch, "[\[\]*%]", "[$0]")
                ' Tag holds the column name set by CmbSearchBy_SelectedIndexChanged; without a
                ' chosen field there is nothing to filter on.
                If CmbSearchBy.Text <> Nothing Then
                    ' The four modes differ only in where the % wildcard sits: after the text, on
                    ' both sides, nowhere, or before it. If none of the four buttons is checked
                    ' the current filter is left as it was.
                    If StartWithRadioButton.Checked Then
                        TblShiftBindingSource.Filter = CmbSearchBy.Tag & " like '" & ValueToSearch & "%'"
                    ElseIf ContainsRadioButton.Checked Then
                        TblShiftBindingSource.Filter = CmbSearchBy.Tag & " like '%" & ValueToSearch & "%'"
                    ElseIf ContainsExactRadioButton.Checked Then
                        TblShiftBindingSource.Filter = CmbSearchBy.Tag & " like '" & ValueToSearch & "'"
                    ElseIf EndWithRadioButton.Checked Then
                        TblShiftBindingSource.Filter = CmbSearchBy.Tag & " like '%" & ValueToSearch & "'"
                    End If
                Else
                    MessageBox.Show("Sélectionner un champ de recherche", "Shifts de Travail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Call Load_Data()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        ' Maps the list position to a TblShift column name kept in Tag, indices 0 to 8 covering
        ' the code, the name, the two entry and exit pairs and the three tolerances; any other
        ' index leaves the previous Tag. Each case resets the mode to Contains and enables the
        ' Start, Contains and End buttons.
        Select Case CmbSearchBy.SelectedIndex
            Case 0 : CmbSearchBy.Tag = "COD_SHIFT" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 1 : CmbSearchBy.Tag = "LIB_SHIFT" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 2 : CmbSearchBy.Tag = "ENT01" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 3 : CmbSearchBy.Tag = "SRT01" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 4 : CmbSearchBy.Tag = "ENT02" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 5 : CmbSearchBy.Tag = "SRT02" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 6 : CmbSearchBy.Tag = "TOL_RETARD" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 7 : CmbSearchBy.Tag = "TOL_PAUSE" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
            Case 8 : CmbSearchBy.Tag = "TOL_SORTIE" : ContainsRadioButton.Checked = True : StartWithRadioButton.Enabled = True : ContainsRadioButton.Enabled = True : EndWithRadioButton.Enabled = True
        End Select
    End Sub
    ' Ajout d'un nouveau Shift
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        ' The ADD tag is what Action_Save reads to choose the INSERT branch; the icon is loaded
        ' from a file in the application folder, so a missing file throws here before the dialog
        ' opens.
        FrmSaveShift.CmdSave.Tag = "ADD" : FrmSaveShift.Icon = New System.Drawing.Icon(Application.StartupPath & "\addico.ico")

        FrmSaveShift.DoubleSeanceCheckBox.Checked = False : FrmSaveShift.NightShiftCheckBox.Checked = False
        FrmSaveShift.TxtCodeShift.Text = Nothing : FrmSaveShift.TxtShift.Text = Nothing
        ' New shifts start with every time at 00:00, a late tolerance of 15 and zero pause and
        ' exit tolerances.
        FrmSaveShift.TxtEnt1.Text = "00:00" : FrmSaveShift.TxtSrt1.Text = "00:00" : FrmSaveShift.TxtEnt2.Text = "00:00" : FrmSaveShift.TxtSrt2.Text = "00:00"
        FrmSaveShift.TxtTolRetard.Text = "15" : FrmSaveShift.TxtTolPause.Text = "0" : FrmSaveShift.TxtTolSortie.Text = "0"
        FrmSaveShift.TxtDebEnt1.Text = "00:00" : FrmSaveShift.TxtFinEnt1.Text = "00:00" : FrmSaveShift.TxtDebSrt1.Text = "00:00" : FrmSaveShift.TxtFinSrt1.Text = "00:00"
        FrmSaveShift.TxtDebEnt2.Text = "00:00" : FrmSaveShift.TxtFinEnt2.Text = "00:00" : FrmSaveShift.TxtDebSrt2.Text = "00:00" : FrmSaveShift.TxtFinSrt2.Text = "00:00"
        ' ShowDialog blocks until the dialog closes, which Action_Save does after a successful
        ' save.
        FrmSaveShift.Text = "Ajouter" : FrmSaveShift.ShowDialog()
    End Sub
    ' Modification d'un Shift
    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        FrmSaveShift.Icon = New System.Drawing.Icon(Application.StartupPath & "\editico.ico")
        With TblShiftDataGridView
            ' Cells are read by position 0 to 18 in the same column order as the INSERT in
            ' Action_Save, so reordering the grid columns would load values into the wrong boxes.
            FrmSaveShift.TxtCodeShift.Text = CStr(.SelectedCells(0).Value)
            FrmSaveShift.TxtShift.Text = CStr(.SelectedCells(1).Value)
            FrmSaveShift.TxtEnt1.Text = CStr(.SelectedCells(2).Value) : FrmSaveShift.TxtSrt1.Text = CStr(.SelectedCells(3).Value)
            FrmSaveShift.TxtEnt2.Text = CStr(.SelectedCells(4).Value) : FrmSaveShift.TxtSrt2.Text = CStr(.SelectedCells(5).Value)
            FrmSaveShift.TxtTolRetard.Text = CStr(.SelectedCells(6).Value) : FrmSaveShift.TxtTolPause.Text = CStr(.SelectedCells(7).Value)
            FrmSaveShift.TxtTolSortie.Text = CStr(.SelectedCells(8).Value)
            FrmSaveShift.TxtDebEnt1.Text = CStr(.SelectedCells(9).Value) : FrmSaveShift.TxtFinEnt1.Text = CStr(.SelectedCells(10).Value)
            FrmSaveShift.TxtDebSrt1.Text = CStr(.SelectedCells(11).Value) : FrmSaveShift.TxtFinSrt1.Text = CStr(.SelectedCells(12).Value)
            FrmSaveShift.TxtDebEnt2.Text = CStr(.SelectedCells(13).Value) : FrmSaveShift.TxtFinEnt2.Text = CStr(.SelectedCells(14).Value)
            FrmSaveShift.TxtDebSrt2.Text = CStr(.SelectedCells(15).Value) : FrmSaveShift.TxtFinSrt2.Text = CStr(.SelectedCells(16).Value)
            ' The flags were stored as the text True or False, so this comparison restores the
            ' check boxes from that text.
            If .SelectedCells(17).Value = "True" Then
                FrmSaveShift.DoubleSeanceCheckBox.Checked = True
            Else
                FrmSaveShift.DoubleSeanceCheckBox.Checked = False
            End If
            If .SelectedCells(18).Value = "True" Then
                FrmSaveShift.NightShiftCheckBox.Checked = True
            Else
                FrmSaveShift.NightShiftCheckBox.Checked = False
            End If
        End With
        ' The EDIT tag is set before ShowDialog so Action_Save picks the UPDATE branch.
        FrmSaveShift.CmdSave.Tag = "EDIT" : FrmSaveShift.Text = "Modifier" : FrmSaveShift.ShowDialog()
    End Sub
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Try
            ' Only a Yes answer deletes; No leaves the table and grid untouched.
            If MsgBox("Êtes-vous sûr que vous voulez supprimer le shift ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question,
                      "Shifts de Travail") = MsgBoxResult.Yes Then
                With ClassCon.mycommand : .Connection = ClassCon.sqlcon
                    .CommandText = "Delete from TblShift where COD_SHIFT=?"
                    .Parameters.Clear()
                    ' The key is taken from the first selected cell, the same COD_SHIFT position
                    ' CmdEdit_Click reads.
                    .Parameters.AddWithValue("@COD_SHIFT", CStr(TblShiftDataGridView.SelectedCells(0).Value))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                MsgBox("Shift supprimé avec succès", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Shifts de Travail")
                Call Load_Data()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    ''' <summary>
    ''' Same reset as on load: full reload, then the search box and field are cleared.
    ''' </summary>
    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        Call Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing : CmbSearchBy.Text = Nothing
    End Sub
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub TblShiftDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TblShiftDataGridView.CellDoubleClick
        ' The navigator count label reads de 0 when the grid has no rows; in that state no edit
        ' dialog opens, matching the disabled buttons set in
        ' BindingNavigatorCountItem_TextChanged.
        If BindingNavigatorCountItem.Text <> "de 0" Then
            CmdEdit_Click(Nothing, Nothing)
        End If
    End Sub
    ' Animation du Pendu
    Private Sub AnimationPendu(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        ' Each tick repaints the title label and turns the gradient one degree further; the angle
        ' is kept in ClassCon rather than on this form.
        EtiPendu.Refresh() : ClassCon.GradientAngle += 1
    End Sub
    Private Sub Rafraichisement(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        Dim r As Rectangle = New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height)
        Using lgb As LinearGradientBrush = New LinearGradientBrush(r, Color.White, Color.Red, LinearGradientMode.Vertical), fnt As Font = New Font("Calibri", 34, FontStyle.Bold)
            ' Rotating the brush by the stored angle moves the white-to-red gradient across the
            ' text a little on each timer tick.
            lgb.RotateTransform(ClassCon.GradientAngle)
            e.Graphics.DrawString("Shifts de Travail", fnt, lgb, 0.0, 0.0)
        End Using
        e.Graphics.RotateTransform(-90)
    End Sub
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        ' Edit, delete and the re-case menu are disabled while the count label shows no rows, and
        ' enabled again as soon as a fill or a filter brings rows back.
        If BindingNavigatorCountItem.Text = "de 0" Then
            CmdEdit.Enabled = False : CmdDelete.Enabled = False : CmdUppercase.Enabled = False
        Else
            CmdEdit.Enabled = True : CmdDelete.Enabled = True : CmdUppercase.Enabled = True
        End If
    End Sub
    Private Sub FrmShift_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
    End Sub
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        FrmFilterRptShift.ShowDialog()
    End Sub
    ' Libérer la mémoire RAM utilisée à l'activation/désactivation de la forme
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        ' Any exception from SaveMemory is ignored, so activating or leaving the form never shows
        ' an error from it.
        Try : Reduce_RAM_Memory.SaveMemory() : Catch ex As Exception : End Try
    End Sub
    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Goes over the rows the grid currently shows, so an active search filter limits which
        ' shifts are re-cased; each row is written with its own UPDATE keyed on the code in cell
        ' 0.
        For ctr As Integer = 0 To TblShiftDataGridView.Rows.Count - 1
            Dim Shift As String = CStr(TblShiftDataGridView.Rows(ctr).Cells(1).Value)
            With ClassCon.mycommand : .Connection = ClassCon.sqlcon
                .CommandText = "Update TblShift set LIB_SHIFT=? where COD_SHIFT=?"
                .Parameters.Clear()
                ' ProperCase capitalises the first letter of each word and lowers the rest, so
                ' equipe DU matin becomes Equipe Du Matin.
                .Parameters.AddWithValue("@LIB_SHIFT", StrConv(Shift, VbStrConv.ProperCase))
                .Parameters.AddWithValue("@COD_SHIFT", CStr(TblShiftDataGridView.Rows(ctr).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
        ' The UI thread is blocked for half a second before the grid is refilled.
        Thread.Sleep(500)
        ' Reloading clears the filter, and the search box and field are reset so the search
        ' controls match the unfiltered grid.
        Call Load_Data() : TxtSearch.Text = Nothing : CmbSearchBy.Tag = Nothing : CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' Same loop as the proper-case menu, but each name is converted to upper case, so Equipe
        ' Matin becomes EQUIPE MATIN.
        For ctr As Integer = 0 To TblShiftDataGridView.Rows.Count - 1
            Dim Shift As String = CStr(TblShiftDataGridView.Rows(ctr).Cells(1).Value)
            With ClassCon.mycommand : .Connection = ClassCon.sqlcon
                .CommandText = "Update TblShift set LIB_SHIFT=? where COD_SHIFT=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@LIB_SHIFT", Shift.ToUpper)
                .Parameters.AddWithValue("@COD_SHIFT", CStr(TblShiftDataGridView.Rows(ctr).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
        Thread.Sleep(500)
        Call Load_Data() : TxtSearch.Text = Nothing : CmbSearchBy.Tag = Nothing : CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub
End Class
