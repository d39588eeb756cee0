' Lists departments from the V_DEP view in a grid through a binding source, and lets the user add,
' rename, delete and recase rows of TblDepartements through the shared mycommand and sqlcon
' objects. Add and edit open FrmSaveDepartement after setting its save button's Tag to "ADD" or
' "EDIT". Action_Save reads that Tag and the dialog's fields to choose an insert or an update,
' then reloads the grid and closes the dialog. Every write here ends with Load_Data, which drops
' any filter and refills the view. Searching only changes the binding source filter, on the column
' name kept in CmbSearchBy.Tag. Grid cells 0, 2 and 3 are read as company code, department code
' and department name.
Imports System.Data.OleDb

Public Class FrmDepartement

#Region "Chargements"

    Private Sub FrmDepartement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Load_Data()

        ' If the box held text, clearing it raises TxtSearch_TextChanged, which reloads again on
        ' empty text.
        TxtSearch.Text = Nothing
        ' The Tag holds the column name used to build filters, so clearing it along with the text
        ' means a field must be chosen again before searching.
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

    End Sub

    Private Sub Load_Data()
        '=================================================================================================
        'Chargement des données
        '=================================================================================================

        V_DEPBindingSource.Filter = Nothing
        ' Resetting the filter first means the refilled V_DEP table shows in full in the grid.
        V_DEPTableAdapter.Fill(EnrollPntDataSet.V_DEP)

    End Sub

    ''' <summary>
    ''' Only the Tags "ADD" and "EDIT" do anything; any other value falls through the Select with no
    ''' write. Close is reached only after a successful write, so a database error leaves the dialog
    ''' open with its values after the message box.
    ''' </summary>
    Public Sub Action_Save()

        Try

            Dim departe As String = FrmSaveDepartement.TxtDepartement.Text

            Select Case FrmSaveDepartement.CmdSave.Tag

                Case "ADD" 'Choix d'enrégistrement

                    With mycommand

                        .Connection = sqlcon
                        ' OleDb binds the ? markers by position, not by the parameter names, so
                        ' the AddWithValue calls must follow the column list: cod_soc, cod_dep,
                        ' lib_dep.
                        .CommandText = "Insert into TblDepartements(cod_soc,cod_dep,lib_dep)values(?,?,?)"
                        .Parameters.Clear()
                        ' The company code comes from the combo's Tag, not its text; concatenating
                        ' "" turns a Nothing Tag into a string before CStr.
                        .Parameters.AddWithValue("@cod_soc", CStr(FrmSaveDepartement.CmbCompany.Tag & ""))
                        .Parameters.AddWithValue("@cod_dep", FrmSaveDepartement.TxtCodeDepartement.Text)
                        .Parameters.AddWithValue("@lib_dep", departe)
                        .ExecuteNonQuery()
                        ' mycommand is shared by every write on this form, so its parameters are
                        ' cleared both before and after use.
                        .Parameters.Clear()

                    End With

                    MessageBox.Show("Département ajouté avec succès", "Départements", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Reloading before Close lets the grid show the new row as soon as the dialog
                    ' is gone.
                    Load_Data()

                    FrmSaveDepartement.Close()

                Case "EDIT" 'Choix de modification

                    With mycommand

                        .Connection = sqlcon
                        ' Parameters are again bound by position: lib_dep, then cod_dep, then
                        ' cod_soc, matching the three ? in this statement. Only lib_dep changes.
                        ' The code and company from the dialog pick the row, so they must still
                        ' hold the edited row's values.
                        .CommandText = "Update TblDepartements set lib_dep=? where cod_dep=? and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@lib_dep", departe)
                        .Parameters.AddWithValue("@cod_dep", FrmSaveDepartement.TxtCodeDepartement.Text)
                        .Parameters.AddWithValue("@cod_soc", CStr(FrmSaveDepartement.CmbCompany.Tag & ""))
                        .ExecuteNonQuery()
                        .Parameters.Clear()

                    End With

                    MessageBox.Show("Département modifié avec succès", "Départements", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Load_Data()

                    FrmSaveDepartement.Close()

            End Select

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)

        End Try

    End Sub

#End Region

#Region "Recherche"

    ''' <summary>
    ''' Runs on every keystroke, rebuilding the whole filter from the full text each time rather
    ''' than narrowing the previous one.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged

        Try

            ' Empty text goes to Load_Data, which both clears the filter and refills the data.
            If TxtSearch.Text <> Nothing Then 'Condition de recherche

                ' Doubling each single quote keeps the text inside the quoted filter literal, e.g.
                ' l'usine becomes l''usine. A %, * or bracket typed by the user is then put in
                ' brackets, so it matches itself in the LIKE pattern.
                Dim txt As String = System.Text.RegularExpressions.Regex.Replace(TxtSearch.Text, "'", "''")
                txt = System.Text.RegularExpressions.Regex.Replace(txt, "[\[\]*%]", "[$0]")

                ' CmbSearchBy.Tag, set in CmbSearchBy_SelectedIndexChanged, supplies the column
                ' name for the filter.
                If CmbSearchBy.Text <> Nothing Then 'Ordre de recherche

                    If StartWithRadioButton.Checked = True Then 'Au debut

                        ' Example: Tag "lib_dep" and text "Pro" give the filter lib_dep like
                        ' 'Pro%'.
                        V_DEPBindingSource.Filter = CmbSearchBy.Tag & " like '" & txt & "%'"

                    ElseIf ContainsRadioButton.Checked = True Then 'Contient

                        ' Same example gives lib_dep like '%Pro%', matching "Pro" anywhere in the
                        ' value.
                        V_DEPBindingSource.Filter = CmbSearchBy.Tag & " like '%" & txt & "%'"

                    ElseIf ContainsExactRadioButton.Checked = True Then 'Contient exactement

                        ' With no wildcard, LIKE only matches values equal to the text as a whole.
                        V_DEPBindingSource.Filter = CmbSearchBy.Tag & " like '" & txt & "'"

                    ElseIf EndWithRadioButton.Checked = True Then 'A la fin

                        V_DEPBindingSource.Filter = CmbSearchBy.Tag & " like '%" & txt & "'"

                    End If

                Else

                    ' This message shows on each change of the text for as long as no field is
                    ' chosen.
                    MessageBox.Show("Sélectionner un champ de recherche", "Départements", MessageBoxButtons.OK, MessageBoxIcon.Stop)

                End If

            Else

                Load_Data()

            End If

        Catch ex As Exception

            ' An error raised while building or applying the filter is shown here and the previous
            ' filter stays.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)

        End Try

    End Sub

    ''' <summary>
    ''' Maps the chosen entry to its column name in the Tag, and for every entry resets the mode to
    ''' Contains and enables the Start, Contains and End choices. The filter is not reapplied here;
    ''' it changes only when the search text changes.
    ''' </summary>
    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged

        '0=Code Soc.    ,1=Société ,2=Code Département ,3=Département 

        Select Case CmbSearchBy.SelectedIndex

            Case 0 'Code Soc.

                CmbSearchBy.Tag = "cod_soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 1 'Société

                CmbSearchBy.Tag = "Lib_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 2 'Code Département

                CmbSearchBy.Tag = "cod_dep"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 3 'Département

                CmbSearchBy.Tag = "lib_dep"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

        End Select

    End Sub

#End Region

#Region "Clic sur les boutons de contrôles"

    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        '=================================================================================================
        'Ajout d'un département
        '=================================================================================================

        'Attribut le tag "ADD" au Button de la form FrmSaveDepartement pour signifier un ajout
        FrmSaveDepartement.CmdSave.Tag = "ADD"

        ' The icon file is loaded from the folder of the running executable each time the dialog
        ' opens.
        FrmSaveDepartement.Icon = New System.Drawing.Icon(Application.StartupPath & "\addico.ico")

        ' Code and name are emptied so the dialog opens blank for a new department.
        FrmSaveDepartement.TxtCodeDepartement.Text = Nothing
        FrmSaveDepartement.TxtDepartement.Text = Nothing

        FrmSaveDepartement.Text = "Ajouter"

        ' Modal; Action_Save's reload runs while the dialog is still open, before it closes it.
        FrmSaveDepartement.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies the current grid row into the dialog; those values feed Action_Save's update.
    ''' </summary>
    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        '=================================================================================================
        'Modifier un département
        '=================================================================================================

        FrmSaveDepartement.Icon = New System.Drawing.Icon(Application.StartupPath & "\editico.ico")

        With V_DEPDataGridView

            ' Cell 0 is the company code; it goes into the combo's Tag because Action_Save reads
            ' the company from the Tag.
            FrmSaveDepartement.CmbCompany.Tag = .CurrentRow.Cells(0).Value
            FrmSaveDepartement.TxtCodeDepartement.Text = .CurrentRow.Cells(2).Value
            FrmSaveDepartement.TxtDepartement.Text = .CurrentRow.Cells(3).Value

        End With

        'Attribut le tag "EDIT" au Button de la form FrmSaveDepartement pour signifier une modification
        FrmSaveDepartement.CmdSave.Tag = "EDIT"
        FrmSaveDepartement.Text = "Modifier"
        FrmSaveDepartement.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the department in the current grid row after a Yes/No confirmation, matching the row
    ''' on both department code and company code.
    ''' </summary>
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        '=================================================================================================
        'Supprimer un département
        '=================================================================================================

        Try

            If MsgBox("Êtes-vous sûr que vous voulez supprimer le département ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Départements") = MsgBoxResult.Yes Then

                With mycommand

                    .Connection = sqlcon
                    .CommandText = "Delete from TblDepartements where cod_dep=? and cod_soc=?"
                    .Parameters.Clear()
                    ' Added in the order of the ? markers: cod_dep first, then cod_soc.
                    .Parameters.AddWithValue("@cod_dep", CStr(V_DEPDataGridView.CurrentRow.Cells(2).Value & ""))
                    .Parameters.AddWithValue("@cod_soc", CStr(V_DEPDataGridView.CurrentRow.Cells(0).Value & ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()

                End With

                MsgBox("Département supprimé avec succès", MsgBoxStyle.Information, "Départements")

                Load_Data()

            Else

                ' Answering No leaves the table and grid untouched.
                Exit Sub

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)

        End Try

    End Sub

    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        '=================================================================================================
        'Choix d'actualisation
        '=================================================================================================

        Load_Data()

        ' Same reset as at load, so refresh also empties the search text and field choice.
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        '=================================================================================================
        'Fermer la form
        '=================================================================================================

        Me.Close()

    End Sub

#End Region

#Region "Choix du Double clicque sur la Datagrid"
    Private Sub V_DEPDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles V_DEPDataGridView.CellDoubleClick

        ' "de 0" is the count item's text when the list is empty; editing then is skipped because
        ' there is no current row to copy.
        If BindingNavigatorCountItem.Text <> "de 0" Then

            ' The edit handler ignores its arguments, so Nothing is passed for both.
            CmdEdit_Click(Nothing, Nothing)

        End If

    End Sub
#End Region

#Region "Anime du Pendu"
    ''' <summary>
    ''' Each timer tick repaints the title label and turns the gradient one degree further, so the
    ''' colours appear to rotate.
    ''' </summary>
    Private Sub AnimationPendu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick

        EtiPendu.Refresh()
        GradientAngle += 1

    End Sub
    Private Sub Rafraichisement(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint

        ' The gradient covers the label's whole area, running vertically from white to red before
        ' rotation.
        Dim rectA As New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height)
        Dim brushA As New System.Drawing.Drawing2D.LinearGradientBrush(rectA, Color.White, Color.Red, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        brushA.RotateTransform(GradientAngle)

        Dim fontA As New System.Drawing.Font("Calibri", 34, FontStyle.Bold)
        e.Graphics.DrawString("Départements", fontA, brushA, 0, 0)
        ' The font and brush are created on every paint, so both are disposed at the end of each
        ' paint.
        fontA.Dispose()
        brushA.Dispose()
        e.Graphics.RotateTransform(-90.0F)
    End Sub
#End Region

#Region "Disable/Enable les boutons au chargement"

    ''' <summary>
    ''' Edit, delete and the uppercase button are enabled only while the count text shows at least
    ''' one record.
    ''' </summary>
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        '=================================================================================================
        'Rendre Invisible les boutons quand il n'y a pas d'enrégistrement
        '=================================================================================================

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

#End Region

#Region "Echape"

    Private Sub FrmDepartement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '=================================================================================================
        'Fermer la form quand touche 'ECHAP' enfoncée
        '=================================================================================================

        Select Case e.KeyCode

            ' Only Escape is handled; other keys pass through unchanged.
            Case Keys.Escape

                Me.Close()

        End Select

    End Sub

#End Region

#Region "Impression"

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click

        ' Opens the report filter dialog modally; this form waits until it closes.
        FrmFilterRptDepartement.ShowDialog()

    End Sub

#End Region

#Region "Libération de mémoire"

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        '=================================================================================================
        'Libére la mémoire RAM
        '=================================================================================================
        Try

            ' Called whenever the form gains or loses focus; any exception is swallowed so a focus
            ' change never shows an error.
            SaveMemory()

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Majuscule"

    ''' <summary>
    ''' Rewrites every department name in the grid in proper case, one UPDATE per row keyed on
    ''' department code and company code. Example: "SERVICE achats" is stored as "Service Achats".
    ''' </summary>
    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        'La fonction StrConv() convertit une chaîne entrée en majuscule ou minuscule ou autres....
        'ProperCase convertit le premier caractère de chaque mot de la chaîne en majuscule.

        Me.Cursor = Cursors.WaitCursor

        Dim str As String

        With V_DEPDataGridView

            ' The loop walks grid rows, so while a search filter is active only the rows it shows
            ' are updated.
            For i As Integer = 0 To (.Rows.Count - 1)

                str = CStr(.Rows(i).Cells(3).Value)

                With mycommand

                    .Connection = sqlcon
                    .CommandText = "Update TblDepartements set lib_dep=? where cod_dep=? and cod_soc=?"
                    .Parameters.Clear()
                    ' StrConv with ProperCase capitalises the first letter of each word and lowers
                    ' the rest.
                    .Parameters.AddWithValue("@lib_dep", StrConv(str, VbStrConv.ProperCase) & "")
                    .Parameters.AddWithValue("@cod_dep", CStr(V_DEPDataGridView.Rows(i).Cells(2).Value))
                    .Parameters.AddWithValue("@cod_soc", CStr(V_DEPDataGridView.Rows(i).Cells(0).Value & ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()

                End With

            Next

        End With

        Threading.Thread.Sleep(500)

        ' Load_Data clears the filter but not the search controls, so they are reset by hand to
        ' match the unfiltered list.
        Load_Data()

        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same loop as the proper-case item, but stores each name fully in capitals, e.g. "Service
    ''' achats" becomes "SERVICE ACHATS".
    ''' </summary>
    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        'Les boucles sont mêmes....

        Me.Cursor = Cursors.WaitCursor

        Dim str As String

        With V_DEPDataGridView

            For i As Integer = 0 To (.Rows.Count - 1)

                str = CStr(.Rows(i).Cells(3).Value)

                With mycommand

                    .Connection = sqlcon
                    .CommandText = "Update TblDepartements set lib_dep=? where cod_dep=? and cod_soc=?"
                    .Parameters.Clear()
                    ' ToUpper is applied to the cell text read from the grid before the update.
                    .Parameters.AddWithValue("@lib_dep", str.ToUpper)
                    .Parameters.AddWithValue("@cod_dep", CStr(V_DEPDataGridView.Rows(i).Cells(2).Value))
                    .Parameters.AddWithValue("@cod_soc", CStr(V_DEPDataGridView.Rows(i).Cells(0).Value & ""))
                    .ExecuteNonQuery()
                    .Parameters.Clear()

                End With

            Next

        End With

        Threading.Thread.Sleep(500)

        ' Reloads so the grid shows the names as now stored in the table.
        Load_Data()

        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
