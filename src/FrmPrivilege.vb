' Manages the privilege list: the grid shows the rows of TblPrivileges, each with a code (cod_prv)
' and a label (lib_prv), loaded through the table adapter into the dataset. Adding and editing go
' through the FrmSavePrivilege dialog: CmdAdd_Click or CmdEdit_Click fills it and stores "ADD" or
' "EDIT" in its CmdSave.Tag, and Action_Save later reads that tag and the dialog's text boxes to
' choose between INSERT and UPDATE. Every database write, including delete and the two bulk case
' changes, reuses the shared ClassCon.mycommand on ClassCon.sqlcon, and after each write Load_Data
' refills the grid. The search box filters the binding source in memory on the column chosen in
' CmbSearchBy, and never queries the database.
Imports System.Text.RegularExpressions

Public Class FrmPrivilege

    ''' <summary>
    ''' If the search box held text, clearing it raises TextChanged, which sees empty text and
    ''' reloads the data once more.
    ''' </summary>
    Private Sub FrmPrivilege_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub

    ''' <summary>
    ''' The filter is cleared first, so the refilled table always appears unfiltered.
    ''' </summary>
    Private Sub Load_Data()
        Me.TblPrivilegesBindingSource.Filter = Nothing
        Me.TblPrivilegesTableAdapter.Fill(Me.EnrollPntDataSet.TblPrivileges)
    End Sub

    ''' <summary>
    ''' Nothing happens unless the dialog's CmdSave.Tag is "ADD" or "EDIT". The dialog closes only
    ''' after a successful write, so on an error it stays open with the user's input.
    ''' </summary>
    Public Sub Action_Save()
        Try
            ''----SAUVEGARDE
            Dim Priv As String = FrmSavePrivilege.TxtPrivilege.Text
            Select Case FrmSavePrivilege.CmdSave.Tag
                Case "ADD"
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        ' The "?" placeholders bind by position, so values must be added in the
                        ' same order as they appear in the SQL: code first, then label.
                        .CommandText = "Insert into TblPrivileges(cod_prv,lib_prv)" & _
                                       "values(?,?)"
                        ' The command object is shared by every handler, so its parameters are
                        ' cleared both before and after use so that values never carry over.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", FrmSavePrivilege.TxtCodePrivilege.Text)
                        .Parameters.AddWithValue("?", Priv)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Privilège ajouté avec succès", "Privilèges", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call Load_Data()
                    FrmSavePrivilege.Close()
                Case "EDIT"
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        ' The row is found by the code in TxtCodePrivilege, and only its label is
                        ' rewritten; note the parameter order is reversed from the insert.
                        .CommandText = "Update TblPrivileges set lib_prv=? where cod_prv=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Priv)
                        .Parameters.AddWithValue("?", FrmSavePrivilege.TxtCodePrivilege.Text)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Privilège modifié avec succès", "Privilèges", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call Load_Data()
                    FrmSavePrivilege.Close()
            End Select
        Catch ex As Exception
            Call MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' Empty text removes the filter through Load_Data.
            If TxtSearch.Text <> Nothing Then
                ' Quotes are doubled for the filter's string literal, then [, ], * and % are
                ' wrapped in brackets so they match literally, e.g. l'a*% becomes l''a[*][%].
                Dim SearchText As String = Regex.Replace(TxtSearch.Text, "'", "''")
                SearchText = Regex.Replace(SearchText, "[\[\]*%]", "[$0]")
                ' The Tag holds the column name set in CmbSearchBy_SelectedIndexChanged. With Tag
                ' "lib_prv", "starts with" and text Ad, the filter is: lib_prv like 'Ad%'.
                If CmbSearchBy.Text <> Nothing Then
                    If StartWithRadioButton.Checked = True Then
                        TblPrivilegesBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "%'"
                    ElseIf ContainsRadioButton.Checked = True Then
                        TblPrivilegesBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "%'"
                    ElseIf ContainsExactRadioButton.Checked = True Then
                        ' With no wildcard, the whole field must match the text.
                        TblPrivilegesBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "'"
                    ElseIf EndWithRadioButton.Checked = True Then
                        TblPrivilegesBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "'"
                    End If
                Else
                    ' While no field is chosen, this message appears on every keystroke.
                    MessageBox.Show("Sélectionner un champ de recherche", "Privilèges", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Call Load_Data()
            End If
        Catch ex As Exception
            Call MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        ' Index 0 searches the code column and index 1 the label; both reset the mode to
        ' "contains".
        Select Case CmbSearchBy.SelectedIndex
            Case 0 : CmbSearchBy.Tag = "cod_prv"
                     ContainsRadioButton.Checked = True
                     StartWithRadioButton.Enabled = True
                     ContainsRadioButton.Enabled = True
                     EndWithRadioButton.Enabled = True
            Case 1 : CmbSearchBy.Tag = "lib_prv"
                     ContainsRadioButton.Checked = True
                     StartWithRadioButton.Enabled = True
                     ContainsRadioButton.Enabled = True
                     EndWithRadioButton.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the icon given to the dialog so that it can be disposed when replaced.
    ''' </summary>
    Private IconeDialogue As System.Drawing.Icon

    ''' <summary>
    ''' Fichier must begin with a backslash because it is appended directly to the startup folder.
    ''' The old icon is disposed only after the dialog holds the new one.
    ''' </summary>
    Private Sub Changer_Icone(ByVal Fichier As String)
        Dim Ancienne As System.Drawing.Icon = IconeDialogue
        IconeDialogue = New System.Drawing.Icon(Application.StartupPath & Fichier)
        FrmSavePrivilege.Icon = IconeDialogue
        If Ancienne IsNot Nothing Then Ancienne.Dispose()
    End Sub

    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        ' The tag is set before ShowDialog so that Action_Save takes the insert branch.
        FrmSavePrivilege.CmdSave.Tag = "ADD"
        Call Changer_Icone("\addico.ico")
        FrmSavePrivilege.TxtCodePrivilege.Text = Nothing
        FrmSavePrivilege.TxtPrivilege.Text = Nothing
        FrmSavePrivilege.Text = "Ajouter"
        FrmSavePrivilege.ShowDialog()
    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Call Changer_Icone("\editico.ico")
        With TblPrivilegesDataGridView
            ' The row of the first selected cell supplies the code (column 0) and the label
            ' (column 1); this needs at least one selected cell.
            FrmSavePrivilege.TxtCodePrivilege.Text = .SelectedCells(0).OwningRow.Cells(0).Value
            FrmSavePrivilege.TxtPrivilege.Text = .SelectedCells(0).OwningRow.Cells(1).Value
        End With
        FrmSavePrivilege.CmdSave.Tag = "EDIT"
        FrmSavePrivilege.Text = "Modifier"
        FrmSavePrivilege.ShowDialog()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Try
            ' A "No" answer leaves without touching the database.
            If MsgBox("Êtes-vous sûr que vous voulez supprimer le privilège ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Privilèges") = MsgBoxResult.Yes Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    .CommandText = "Delete from TblPrivileges where cod_prv=?"
                    .Parameters.Clear()
                    ' The key is taken from the row of the first selected cell, as in editing.
                    .Parameters.AddWithValue("?", TblPrivilegesDataGridView.SelectedCells(0).OwningRow.Cells(0).Value)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                MsgBox("Privilège supprimé avec succès", MsgBoxStyle.Information, "Privilèges")
                Call Load_Data()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Call MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        ' Same reset as on load: data reloaded, search text and field cleared.
        Call Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub TblPrivilegesDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TblPrivilegesDataGridView.CellDoubleClick
        ' "de 0" is the navigator's count text when there are no rows, so double-clicking an empty
        ' grid does nothing.
        If BindingNavigatorCountItem.Text <> "de 0" Then Call CmdEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub AnimationPendu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        EtiPendu.Refresh() 'rafraichir l'étiquette
        ' The angle lives in ClassCon and is read by the Paint handler below.
        ClassCon.GradientAngle += 1 'mesure d'angle à tourner : +1 degré toutes les 35ms
    End Sub

    Private Sub Rafraichisement(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        'rectangle de dessin dans lequel agit GDI+
        Dim RectRotation As New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height)
        ' The brush covers the whole label; rotating it by the growing angle turns the
        ' white-to-red gradient a little further on each repaint.
        Using PinceauDage As New Drawing2D.LinearGradientBrush(RectRotation, Color.White, Color.Red, Drawing2D.LinearGradientMode.Vertical)
            PinceauDage.RotateTransform(ClassCon.GradientAngle) 'faire tourner le pinceau d'angle 'GradientAngle' avant de dessiner
            'avec pour départ de dessin 0,0 c'est à dire le coin du
            'rectangle transformé.
            Using Police As New Font("Calibri", 36, FontStyle.Bold)
                e.Graphics.DrawString("Privilèges", Police, PinceauDage, 0, 0)
            End Using
        End Using
        e.Graphics.RotateTransform(-90) 'faire tourner le chemin graphique de -90
    End Sub

    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        ' The buttons that read the selected row are disabled while the navigator shows zero rows.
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

    Private Sub FrmPrivilege_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Runs on both activation and deactivation; any error is ignored so that focus changes
            ' are never interrupted.
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every row shown in the grid with its label in proper case, e.g. "GESTION des notes"
    ''' becomes "Gestion Des Notes", with one UPDATE per row.
    ''' </summary>
    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        For j As Integer = 0 To TblPrivilegesDataGridView.Rows.Count - 1
            Dim lib_prv As String = CStr(TblPrivilegesDataGridView.Rows(j).Cells(1).Value)
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "Update TblPrivileges set lib_prv=? where cod_prv=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", StrConv(lib_prv, VbStrConv.ProperCase))
                .Parameters.AddWithValue("?", CStr(TblPrivilegesDataGridView.Rows(j).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
        System.Threading.Thread.Sleep(500)
        ' Reloads so the grid shows the stored labels, then clears the search.
        Call Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same loop as above, but each label is stored in upper case.
    ''' </summary>
    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        For j As Integer = 0 To TblPrivilegesDataGridView.Rows.Count - 1
            Dim lib_prv As String = CStr(TblPrivilegesDataGridView.Rows(j).Cells(1).Value)
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "Update TblPrivileges set lib_prv=? where cod_prv=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", lib_prv.ToUpper)
                .Parameters.AddWithValue("?", CStr(TblPrivilegesDataGridView.Rows(j).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
        System.Threading.Thread.Sleep(500)
        Call Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub

End Class
