Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FrmPersonnel

    ''' <summary>
    ''' Set by CmdDelete_Click while scanning the grid: it becomes True when at least one row has
    ''' its "select_" check box ticked, which switches the handler from per-row deletion to deleting
    ''' the single selected row.
    ''' </summary>
    Private blSelected As Boolean = False

#Region "Form_Closing"

    ''' <summary>
    ''' Resets the shared flag so the next opening of this form takes the normal load path instead
    ''' of jumping to a search on the main menu's log selection.
    ''' </summary>
    Private Sub FrmPersonnel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bl_pers = False
    End Sub
#End Region

#Region "Form_Load"
    ''' <summary>
    ''' Fills the grid first, then either pre-filters it on a staff number taken from the main
    ''' menu's log list, or clears the search controls.
    ''' </summary>
    Private Sub FrmPersonnel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Load_Data()

        ' Choosing index 2 raises SelectedIndexChanged, which sets the search column tag to
        ' "mat_pers" and checks the "contains" option before any text is typed. This path needs a
        ' selected item in MainMenu.lvLogs, since SelectedIndices(0) throws on an empty selection.
        If bl_pers Then
            CmbSearchBy.SelectedIndex = 2
            ' Clearing first guarantees that the next assignment raises TextChanged even if the
            ' box already held the same value. The clear itself raises TextChanged with empty
            ' text, which reloads the data unfiltered.
            TxtSearch.Text = Nothing
            TxtSearch.Text = MainMenu.lvLogs.Items.Item(MainMenu.lvLogs.SelectedIndices(0)).SubItems(1).Text
        Else
            ' Setting the text to Nothing raises TextChanged; with empty text that handler calls
            ' Load_Data again, so the grid ends unfiltered.
            TxtSearch.Text = Nothing
            CmbSearchBy.Tag = Nothing
            CmbSearchBy.Text = Nothing
        End If

    End Sub
#End Region

#Region "Load_Data"
    ''' <summary>
    ''' Removes any search filter before refilling, so callers always get the complete V_PERS view
    ''' back. Any failure, such as a database error, is reported in a message box and leaves the
    ''' previous rows in place.
    ''' </summary>
    Private Sub Load_Data()
        Try
            Me.V_PERSBindingSource.Filter = Nothing
            Me.V_PERSTableAdapter.Fill(Me.EnrollPntDataSet.V_PERS)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
#End Region

#Region "Save_Data"
    ''' <summary>
    ''' Writes the contents of FrmSavePersonnel to TblPersonnel. The mode comes from CmdSave.Tag,
    ''' which CmdAdd_Click sets to "ADD" and CmdEdit_Click sets to "EDIT"; any other tag value does
    ''' nothing. On an error the message is shown and the dialog stays open, because Close is only
    ''' reached after a successful write.
    ''' </summary>
    Public Sub Action_Save()
        Try
            Dim StrNomPers As String

            StrNomPers = FrmSavePersonnel.TxtNomPers.Text

            ' Tag is an Object, so the case values are compared with the tag's text.
            Select Case FrmSavePersonnel.CmdSave.Tag

                Case "ADD"

                    ' OLE DB binds "?" placeholders by position, not by name, so the order of
                    ' AddWithValue calls must match the column list exactly: fourteen columns,
                    ' fourteen values.
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblPersonnel(cod_soc,mat_pers,enroll_id,nom_pers,sexe,cin,num_carte,cod_dep,cod_srv,COD_SHIFT,cod_prv,pass_prv,activ_prv,DAYOFF)" & _
                                    "values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                        .Parameters.Clear()
                        ' Combo and button Tags hold codes, such as a company or department code,
                        ' while their Text holds the label. Convert.ToString turns a Nothing tag
                        ' into an empty string rather than failing.
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbCompany.Tag))
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtMatPers.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtEnrollID.Text)
                        .Parameters.AddWithValue("?", StrNomPers)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.CmbSex.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtCIN.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtNumCarte.Text)
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbDepartement.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.BtnService.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbShift.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbPrivilege.Tag))
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtPassword.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.CmbActivation.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.CmbRepos.Text)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    ' Init_Calendar is only called while the init_calendar setting is still unset.
                    If My.Settings.init_calendar = Nothing Then FrmSavePersonnel.Init_Calendar()
                    MessageBox.Show("Personnel ajouté avec succès", "Personnels", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' After an insert the whole view is reloaded, so the new row appears together
                    ' with the joined label columns from V_PERS.
                    Load_Data()
                    FrmSavePersonnel.Close()

                Case "EDIT"

                    With mycommand
                        .Connection = sqlcon
                        ' The SET list covers twelve columns, followed by the two WHERE keys.
                        ' mat_pers and cod_soc identify the row and are therefore never changed by
                        ' an edit.
                        .CommandText = "Update TblPersonnel set enroll_id=?" & _
                                   ",nom_pers=?" & _
                                   ",sexe=?" & _
                                   ",cin=?" & _
                                   ",num_carte=?" & _
                                   ",cod_dep=?" & _
                                   ",cod_srv=?" & _
                                   ",COD_SHIFT=?" & _
                                   ",cod_prv=?" & _
                                   ",pass_prv=?" & _
                                   ",activ_prv=?" & _
                                   ",DAYOFF=?" & _
                                   " where mat_pers=?" & _
                                   " and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtEnrollID.Text)
                        .Parameters.AddWithValue("?", StrNomPers)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.CmbSex.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtCIN.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtNumCarte.Text)
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbDepartement.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.BtnService.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbShift.Tag))
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbPrivilege.Tag))
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtPassword.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.CmbActivation.Text)
                        .Parameters.AddWithValue("?", FrmSavePersonnel.CmbRepos.Text)
                        ' The last two parameters feed the WHERE clause, so they must stay after
                        ' the twelve SET values.
                        .Parameters.AddWithValue("?", FrmSavePersonnel.TxtMatPers.Text)
                        .Parameters.AddWithValue("?", Convert.ToString(FrmSavePersonnel.CmbCompany.Tag))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    ' Instead of reloading, the edited values are written straight into the
                    ' selected row's cells, which keeps the grid position. The indices follow the
                    ' column layout: 3 enroll_id, 4 nom_pers, 5 sexe, 6 cin, 7 num_carte, 8/9
                    ' department code/label, 10/11 service code/label, 12/13 shift code/label, 14
                    ' DAYOFF, 15/16 privilege code/label, 17 password, 18 activation.
                    With V_PERSDEPDataGridView
                        .SelectedCells(3).Value = FrmSavePersonnel.TxtEnrollID.Text
                        .SelectedCells(4).Value = StrNomPers
                        .SelectedCells(5).Value = FrmSavePersonnel.CmbSex.Text
                        .SelectedCells(6).Value = FrmSavePersonnel.TxtCIN.Text
                        .SelectedCells(7).Value = FrmSavePersonnel.TxtNumCarte.Text
                        .SelectedCells(8).Value = FrmSavePersonnel.CmbDepartement.Tag
                        .SelectedCells(9).Value = FrmSavePersonnel.CmbDepartement.Text
                        .SelectedCells(10).Value = FrmSavePersonnel.BtnService.Tag
                        .SelectedCells(11).Value = FrmSavePersonnel.BtnService.Text
                        .SelectedCells(12).Value = FrmSavePersonnel.CmbShift.Tag
                        .SelectedCells(13).Value = FrmSavePersonnel.CmbShift.Text
                        .SelectedCells(14).Value = FrmSavePersonnel.CmbRepos.Text
                        .SelectedCells(15).Value = FrmSavePersonnel.CmbPrivilege.Tag
                        .SelectedCells(16).Value = FrmSavePersonnel.CmbPrivilege.Text
                        .SelectedCells(17).Value = FrmSavePersonnel.TxtPassword.Text
                        .SelectedCells(18).Value = FrmSavePersonnel.CmbActivation.Text
                    End With

                    ' Edits close the dialog without calling Load_Data, so the grid shows only the
                    ' values pushed into the cells above.
                    FrmSavePersonnel.Close()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
#End Region

#Region "Search_Data"
    ''' <summary>
    ''' Rebuilds the binding-source filter on every keystroke. CmbSearchBy.Tag holds the column
    ''' name, and the checked radio button picks the LIKE pattern.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try

            ' In VB, comparing a string with Nothing treats Nothing as "", so an empty box takes
            ' the reload branch.
            If TxtSearch.Text <> Nothing Then
                Dim str As String
                ' The inner Replace wraps each of "[", "]", "*" and "%" in brackets so the
                ' DataView LIKE treats it literally. The outer Replace doubles single quotes to
                ' keep the string literal intact. Example: "50%" becomes "50[%]", and "O'Neil"
                ' becomes "O''Neil".
                str = Regex.Replace(Regex.Replace(TxtSearch.Text, "[\[\]\*%]", "[$0]"), "'", "''")

                ' Without a chosen field the Tag is empty and the filter could not name a column,
                ' so the user is asked to pick one instead.
                If CmbSearchBy.Text <> Nothing Then

                    ' Patterns built from the escaped text s: starts-with gives "s%", contains
                    ' gives "%s%", exact gives "s" with no wildcard, and ends-with gives "%s".
                    ' Typing "ben" with "mat_pers" selected and starts-with checked produces the
                    ' filter "mat_pers like 'ben%'".
                    If StartWithRadioButton.Checked Then
                        Me.V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '" & str & "%'"

                    ElseIf ContainsRadioButton.Checked Then
                        Me.V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '%" & str & "%'"

                    ElseIf ContainsExactRadioButton.Checked Then
                        Me.V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '" & str & "'"

                    ElseIf EndWithRadioButton.Checked Then
                        Me.V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '%" & str & "'"

                    End If
                Else
                    MessageBox.Show("Sélectionner un champ de recherche", "Personnels", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' Clearing the box removes the filter by reloading everything.
                Load_Data()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
#End Region

#Region "CmbSearchBy_SelectedIndexChanged"
    ''' <summary>
    ''' Maps each list position to the V_PERS column name that TxtSearch_TextChanged puts into the
    ''' filter. The order matches the grid's column order (0 cod_soc, 2 mat_pers, 5 sexe, 18
    ''' activ_prv, and so on), so a new entry must get its case here at the same position. Every
    ''' field resets the match mode to "contains".
    ''' </summary>
    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        Select Case CmbSearchBy.SelectedIndex
            Case 0
                CmbSearchBy.Tag = "cod_soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 1
                CmbSearchBy.Tag = "Lib_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 2
                CmbSearchBy.Tag = "mat_pers"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 3
                CmbSearchBy.Tag = "enroll_id"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 4
                CmbSearchBy.Tag = "nom_pers"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 5
                CmbSearchBy.Tag = "sexe"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 6
                CmbSearchBy.Tag = "cin"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 7
                CmbSearchBy.Tag = "num_carte"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 8
                CmbSearchBy.Tag = "cod_dep"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 9
                CmbSearchBy.Tag = "lib_dep"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 10
                CmbSearchBy.Tag = "cod_srv"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 11
                CmbSearchBy.Tag = "lib_srv"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 12
                CmbSearchBy.Tag = "COD_SHIFT"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 13
                CmbSearchBy.Tag = "LIB_SHIFT"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 14
                CmbSearchBy.Tag = "DAYOFF"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 15
                CmbSearchBy.Tag = "cod_prv"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 16
                CmbSearchBy.Tag = "lib_prv"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case 17
                CmbSearchBy.Tag = "activ_prv"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
        End Select
    End Sub
#End Region

#Region "CmdAdd_Click"
    ''' <summary>
    ''' Prepares the shared FrmSavePersonnel instance for a new record and shows it modally;
    ''' Action_Save then reads the "ADD" tag. Only the text fields and the activation combo are
    ''' reset here.
    ''' </summary>
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        FrmSavePersonnel.CmdSave.Tag = "ADD"
        ' The icon is loaded from a file next to the executable, so a missing addico.ico throws
        ' here before the dialog opens.
        FrmSavePersonnel.Icon = New System.Drawing.Icon(Application.StartupPath & "\addico.ico")
        FrmSavePersonnel.TxtMatPers.Text = Nothing
        FrmSavePersonnel.TxtEnrollID.Text = Nothing
        FrmSavePersonnel.TxtNomPers.Text = Nothing
        FrmSavePersonnel.CmbSex.Text = Nothing
        FrmSavePersonnel.TxtCIN.Text = Nothing
        FrmSavePersonnel.TxtNumCarte.Text = Nothing
        FrmSavePersonnel.CmbRepos.Text = Nothing
        FrmSavePersonnel.TxtPassword.Text = Nothing
        ' New staff start out active.
        FrmSavePersonnel.CmbActivation.Text = "Oui"
        FrmSavePersonnel.Text = "Ajouter"
        FrmSavePersonnel.ShowDialog()
    End Sub
#End Region

#Region "CmdEdit_Click"
    ''' <summary>
    ''' Copies the selected row's cells into the edit dialog by column index. A cell must be
    ''' selected, or SelectedCells throws; the CellDoubleClick and Ctrl+E callers guard this through
    ''' the record count.
    ''' </summary>
    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        FrmSavePersonnel.Icon = New System.Drawing.Icon(Application.StartupPath & "\editico.ico")

        ' Cell 2 is mat_pers and cells 3–7 are enroll_id through num_carte. Cell 14 is DAYOFF, 17
        ' the password and 18 the activation flag, the same indices that Action_Save writes back.
        With V_PERSDEPDataGridView
            FrmSavePersonnel.TxtMatPers.Text = .SelectedCells(2).Value.ToString
            FrmSavePersonnel.TxtEnrollID.Text = .SelectedCells(3).Value.ToString
            FrmSavePersonnel.TxtNomPers.Text = .SelectedCells(4).Value.ToString
            FrmSavePersonnel.CmbSex.Text = .SelectedCells(5).Value.ToString
            FrmSavePersonnel.TxtCIN.Text = .SelectedCells(6).Value.ToString
            FrmSavePersonnel.TxtNumCarte.Text = .SelectedCells(7).Value.ToString
            FrmSavePersonnel.CmbRepos.Text = .SelectedCells(14).Value.ToString
            FrmSavePersonnel.TxtPassword.Text = .SelectedCells(17).Value.ToString
            FrmSavePersonnel.CmbActivation.Text = .SelectedCells(18).Value.ToString
        End With
        ' The tag is set after the fields are filled; Action_Save uses it to run the UPDATE
        ' branch.
        FrmSavePersonnel.CmdSave.Tag = "EDIT"
        FrmSavePersonnel.Text = "Modifier"
        FrmSavePersonnel.ShowDialog()
    End Sub
#End Region

#Region "CmdDelete_Click"
    ''' <summary>
    ''' Deletes either every row whose "select_" box is ticked or, if none is ticked, only the
    ''' currently selected row, after one confirmation. Records are keyed by mat_pers plus the
    ''' company code in cell 0.
    ''' </summary>
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        ' Reset on every call so a previous run's state cannot send this run down the bulk branch.
        blSelected = False
        Try
            If MsgBox("Êtes-vous sûr que vous voulez supprimer le personnel ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Personnels") = MsgBoxResult.Yes Then
                Dim row As DataGridViewRow
                For Each row In V_PERSDEPDataGridView.Rows
                    If row.Cells("select_").Value = True Then
                        blSelected = True
                        ' Each ticked row has its own Try, so a failed delete is reported and the
                        ' loop carries on with the remaining rows.
                        Try
                            With mycommand
                                .Connection = sqlcon
                                .CommandText = "Delete from TblPersonnel where mat_pers=? and cod_soc=?"
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", Convert.ToString(row.Cells("mat_pers").Value))
                                .Parameters.AddWithValue("?", Convert.ToString(row.Cells(0).Value))
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                        End Try
                    End If
                Next
                ' After a bulk delete the grid is rebuilt from the database; the one-second pause
                ' comes before the reload.
                If blSelected = True Then
                    System.Threading.Thread.Sleep(1000)
                    Load_Data()
                    Exit Sub
                Else
                    ' Single-row path: the selected row is deleted in the database, then removed
                    ' from the grid without a reload.
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Delete from TblPersonnel where mat_pers=? and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(2).Value))
                        .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(0).Value))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    Dim i As Integer
                    ' With at least two rows, selection moves to the row above the removed one, or
                    ' stays at index 0 when the first row was removed. Example: removing row 5
                    ' selects row 4; removing row 0 selects the row that slid into position 0. The
                    ' index above is not shifted by the removal.
                    If V_PERSDEPDataGridView.Rows.Count >= 2 Then
                        If V_PERSDEPDataGridView.CurrentCell.RowIndex = 0 Then
                            i = V_PERSDEPDataGridView.CurrentCell.RowIndex
                        Else
                            i = V_PERSDEPDataGridView.CurrentCell.RowIndex - 1
                        End If
                        V_PERSDEPDataGridView.Rows.Remove(V_PERSDEPDataGridView.SelectedRows(0))
                        V_PERSDEPDataGridView.Rows(i).Selected = True
                    Else
                        V_PERSDEPDataGridView.Rows.Remove(V_PERSDEPDataGridView.SelectedRows(0))
                    End If
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub
#End Region

#Region "CmdRefresh_Click"
    ''' <summary>
    ''' Reloads and then clears the search controls.
    ''' </summary>
    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        Load_Data()
        ' This raises TextChanged; if the box held text, Load_Data runs a second time through that
        ' handler.
        TxtSearch.Text = Nothing
        ' Clearing the Tag means a new search shows the "select a field" message until a field is
        ' picked again.
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub
#End Region

#Region "CmdExit_Click"
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
#End Region

#Region "V_PERSDEPDataGridView_CellDoubleClick"
    Private Sub V_PERSDEPDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles V_PERSDEPDataGridView.CellDoubleClick
        ' "de 0" is the navigator's count text for an empty list; with no records the edit dialog
        ' is not opened, since CmdEdit_Click would have no selected cells to read.
        If BindingNavigatorCountItem.Text <> "de 0" Then CmdEdit_Click(Nothing, Nothing)
    End Sub
#End Region

#Region "Etiquette_Rafraichissement"
    ''' <summary>
    ''' Each timer tick forces the title label to repaint and advances the gradient angle by one
    ''' degree, so 360 ticks make one full turn of the colour band.
    ''' </summary>
    Private Sub AnimationPendu(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        EtiPendu.Refresh()
        'Pour l'animation Rotation
        GradientAngle += 1
    End Sub

    ''' <summary>
    ''' Paints the label's caption with a white-to-red vertical gradient rotated by the current
    ''' GradientAngle. The brush is rebuilt on each paint so the rotation always starts from the
    ''' label's own rectangle.
    ''' </summary>
    Private Sub Rafraichisement(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        Dim rect As System.Drawing.Rectangle = New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height)
        Dim Pinceau As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(rect, Color.White, Color.Red, Drawing2D.LinearGradientMode.Vertical)

        Pinceau.RotateTransform(GradientAngle)
        Using Police As New Font("Calibri", 38, FontStyle.Bold)
            e.Graphics.DrawString("Personnels", Police, Pinceau, 0, 0)
        End Using
        e.Graphics.RotateTransform(-90.0F)
        ' The brush is created without Using, so it is released explicitly after drawing.
        Pinceau.Dispose()
    End Sub
#End Region

#Region "BindingNavigatorCountItem_TextChanged"
    ''' <summary>
    ''' The navigator count text drives which commands are available: "de 0" means an empty list,
    ''' and every other value enables editing. The KeyDown shortcuts check CmdEdit.Enabled and
    ''' CmdDelete.Enabled, so this handler also gates them.
    ''' </summary>
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        If BindingNavigatorCountItem.Text = "de 0" Then
            Me.CmdEdit.Enabled = False
            Me.CmdDelete.Enabled = False
            Me.CmdUppercase.Enabled = False
            ' Any exception while toggling the options group is ignored, so the button states
            ' above are still applied.
            Try
                Me.GrpOptions.Enabled = False
            Catch ex As Exception
            End Try
        Else
            Me.CmdEdit.Enabled = True
            Me.CmdDelete.Enabled = True
            Me.CmdUppercase.Enabled = True
            Try
                Me.GrpOptions.Enabled = True
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region "FrmPersonnel_KeyDown"
    ''' <summary>
    ''' Form-level shortcuts. The Select Case and the If statements below are evaluated
    ''' independently for each key press.
    ''' </summary>
    Private Sub FrmPersonnel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            ' F2 searches by enroll_id (index 3) and F3 by nom_pers (index 4). Setting the index
            ' raises SelectedIndexChanged, which sets the column tag. Clearing the text then
            ' reloads the full list.
            Case Keys.F2
                Me.CmbSearchBy.SelectedIndex = 3
                Me.TxtSearch.Text = ""
                Me.TxtSearch.Focus()
            Case Keys.F3
                Me.CmbSearchBy.SelectedIndex = 4
                Me.TxtSearch.Text = ""
                Me.TxtSearch.Focus()
        End Select


        'Raccourcis Ajout,Modification et Suppression
        If e.Control And e.KeyCode = Keys.A Then CmdAdd_Click(Nothing, Nothing)
        ' In VB the comparison binds tighter than And, so this reads as Control pressed And
        ' (KeyCode = E).
        If e.Control And e.KeyCode = Keys.E Then If CmdEdit.Enabled = True Then CmdEdit_Click(Nothing, Nothing)
        ' Delete goes through CmdDelete_Click, which asks for confirmation, and only while
        ' deletion is enabled.
        If e.KeyCode = Keys.Delete Then If CmdDelete.Enabled = True Then CmdDelete_Click(Nothing, Nothing)
        ' F1 toggles the "select_" check box (cell 19) of the selected row, marking it for the
        ' bulk delete in CmdDelete_Click.
        If e.KeyCode = Keys.F1 Then
            If CmdDelete.Enabled = True Then
                If V_PERSDEPDataGridView.SelectedCells(19).Value = True Then
                    V_PERSDEPDataGridView.SelectedCells(19).Value = False
                Else
                    V_PERSDEPDataGridView.SelectedCells(19).Value = True
                End If
            End If
        End If

        ' Ctrl+Alt+D removes a person together with their records: first TblPointages rows by
        ' enroll_id (cell 3), then TblCalendar rows by mat_pers (cell 2), then the TblPersonnel
        ' row. The dependent rows go first. If a step throws, the later steps are skipped while
        ' the earlier deletions stay done.
        If e.Control And e.Alt And e.KeyCode = Keys.D Then
            If CmdDelete.Enabled = True Then
                Try
                    If MsgBox("Êtes-vous sûr que vous voulez supprimer le personnel ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Personnels") = MsgBoxResult.Yes Then

                        With mycommand
                            .Connection = sqlcon
                            .CommandText = "Delete from TblPointages where enroll_id=? and cod_soc=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(3).Value))
                            .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(0).Value))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With

                        With mycommand
                            .Connection = sqlcon
                            .CommandText = "Delete from TblCalendar where mat_pers=? and cod_soc=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(2).Value))
                            .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(0).Value))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With

                        With mycommand
                            .Connection = sqlcon
                            .CommandText = "Delete from TblPersonnel where mat_pers=? and cod_soc=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(2).Value))
                            .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(0).Value))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With


                        ' Same grid clean-up as the single-row delete: the row is removed locally
                        ' and selection moves to the row above, or stays at index 0.
                        Dim i As Integer
                        If V_PERSDEPDataGridView.Rows.Count >= 2 Then
                            If V_PERSDEPDataGridView.CurrentCell.RowIndex = 0 Then
                                i = V_PERSDEPDataGridView.CurrentCell.RowIndex
                            Else
                                i = V_PERSDEPDataGridView.CurrentCell.RowIndex - 1
                            End If
                            V_PERSDEPDataGridView.Rows.Remove(V_PERSDEPDataGridView.SelectedRows(0))
                            V_PERSDEPDataGridView.Rows(i).Selected = True
                        Else
                            V_PERSDEPDataGridView.Rows.Remove(V_PERSDEPDataGridView.SelectedRows(0))
                        End If
                    Else
                        Exit Sub
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                End Try
            End If
        End If

        If e.Control And e.Alt And e.KeyCode = Keys.I Then
            Try

                Dim objFolder As New FolderBrowserDialog

                'Description
                objFolder.Description = "Choisissez l'emplacement des images"

                If objFolder.ShowDialog() = DialogResult.OK Then

                    'Extraire les données photo dans le chemin
                    Dim strChemin As String = Trim(objFolder.SelectedPath)

                    'Charger les photos
                    Dim arrChemin() As String = Directory.GetFiles(strChemin)

                    Dim objFoto As String
                    Dim precedente As Image = Nothing
                    ' A file that fails for any reason is skipped silently via Continue For. This
                    ' covers a file that is not an image and a name with no matching enroll_id,
                    ' where Rows(0) throws.
                    For Each objFoto In arrChemin
                        Try
                            'Affichage de la photo 
                            Dim image As Image
                            ' Copying into a new Bitmap inside Using lets the file handle close at
                            ' once while the copy stays usable for display.
                            Using fichier As New Bitmap(objFoto)
                                image = New Bitmap(fichier)
                            End Using
                            BtnImage.BackgroundImage = image
                            ' The previous image is disposed only after the button shows the new
                            ' one, so the button never holds a disposed image.
                            If precedente IsNot Nothing Then precedente.Dispose()
                            precedente = image

                            'Insertion dans DB 
                            Dim tblPhoto As DataTable = New DataTable()
                            ' This local command shadows the shared mycommand, so the shared
                            ' command's parameters are left untouched.
                            Dim mycommand As OleDbCommand = New OleDbCommand("select * from TblPersonnel where enroll_id=?", sqlcon)
                            mycommand.Parameters.AddWithValue("?", IO.Path.GetFileNameWithoutExtension(objFoto))
                            ' The command builder derives the UPDATE from this SELECT, which
                            ' requires TblPersonnel to expose a primary key or unique column. Only
                            ' the first matching row is changed.
                            Dim adapterPhoto As OleDbDataAdapter = New OleDbDataAdapter(mycommand)
                            Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(adapterPhoto)

                            adapterPhoto.Fill(tblPhoto)

                            Dim imgByte() As Byte = System.IO.File.ReadAllBytes(objFoto)
                            Dim rowPhoto As DataRow = tblPhoto.Rows(0)
                            rowPhoto("IMG") = imgByte.ToArray
                            ' DoEvents lets the form repaint between files so the preview in the
                            ' button keeps up during a long import.
                            Application.DoEvents()

                            adapterPhoto.Update(tblPhoto)

                        Catch ex As Exception
                            Continue For
                        End Try

                    Next

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

#Region "CmdPrint_Click"
    ''' <summary>
    ''' Opens the report filter dialog modally.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        FrmFilterRptPersonnel.ShowDialog()
    End Sub
#End Region

#Region "Form_Activated_Deactivate"

    ''' <summary>
    ''' Runs on both activation and deactivation; any exception from SaveMemory is ignored so focus
    ''' changes never show an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate

        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "LePremierCaractèreToolStripMenuItem_Click"
    ''' <summary>
    ''' Rewrites every name currently in the grid to title case in the database. Only rows visible
    ''' under the current filter are processed. Example: "JEAN DUPONT" becomes "Jean Dupont".
    ''' </summary>
    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To Me.V_PERSDEPDataGridView.Rows.Count - 1
            ' Cell 4 is nom_pers; the row is matched on mat_pers (cell 2) and the company code
            ' (cell 0).
            Dim nom_pers As String = CStr(Me.V_PERSDEPDataGridView.Rows(i).Cells(4).Value)
            With mycommand
                .Connection = sqlcon
                .CommandText = "Update TblPersonnel set nom_pers=? where mat_pers=? and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", StrConv(nom_pers, VbStrConv.ProperCase))
                .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.Rows(i).Cells(2).Value))
                .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.Rows(i).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
        ' After all updates, a half-second pause, then a full reload that also drops the filter,
        ' so the grid shows the new names.
        System.Threading.Thread.Sleep(500)
        Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "TotalitéToolStripMenuItem_Click"
    ''' <summary>
    ''' Same loop as the title-case command, but converts every visible name to upper case, for
    ''' example "Jean Dupont" to "JEAN DUPONT". There is no Try here, so a failure on one row stops
    ''' the loop and leaves the later rows unchanged.
    ''' </summary>
    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To Me.V_PERSDEPDataGridView.Rows.Count - 1
            Dim nom_pers As String = CStr(Me.V_PERSDEPDataGridView.Rows(i).Cells(4).Value)
            With mycommand
                .Connection = sqlcon
                .CommandText = "Update TblPersonnel set nom_pers=? where mat_pers=? and cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", nom_pers.ToUpper)
                .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.Rows(i).Cells(2).Value))
                .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.Rows(i).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
        Next
        System.Threading.Thread.Sleep(500)
        Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "V_PERSDEPDataGridView_KeyDown"
    Private Sub V_PERSDEPDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles V_PERSDEPDataGridView.KeyDown

    End Sub
#End Region

#Region "V_PERSDEPDataGridView_CellContentClick"
    ''' <summary>
    ''' Clicks on certain cells act directly. Name (4) opens the rename dialog, sex (5) and
    ''' activation (18) flip their value in the database and then in the grid, and the check-box
    ''' column (19) toggles the bulk-delete mark.
    ''' </summary>
    Private Sub V_PERSDEPDataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles V_PERSDEPDataGridView.CellContentClick
        Try

            ' The rename dialog receives the current name; what it does with it is handled by
            ' FrmEditPersName.
            If e.ColumnIndex = 4 Then
                FrmEditPersName.TxtNomPers.Text = V_PERSDEPDataGridView.Item(4, e.RowIndex).Value
                FrmEditPersName.ShowDialog()
            End If

            Try
                ' Any value other than "Homme" is flipped to "Homme". The database is updated
                ' first, so the grid only changes after the UPDATE succeeds.
                If e.ColumnIndex = 5 Then
                    Dim StrSex As String = ""
                    If V_PERSDEPDataGridView.Item(5, e.RowIndex).Value.ToString = "Homme" Then
                        StrSex = "Femme"
                    Else
                        StrSex = "Homme"
                    End If

                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Update TblPersonnel set sexe=? where mat_pers=? and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", StrSex)
                        .Parameters.AddWithValue("?", V_PERSDEPDataGridView.Item(2, e.RowIndex).Value.ToString)
                        .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.Item(0, e.RowIndex).Value))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    If V_PERSDEPDataGridView.Item(5, e.RowIndex).Value.ToString = "Homme" Then
                        V_PERSDEPDataGridView.Item(5, e.RowIndex).Value = "Femme"
                    Else
                        V_PERSDEPDataGridView.Item(5, e.RowIndex).Value = "Homme"
                    End If
                End If
            Catch ex As Exception
                ' Header clicks arrive with RowIndex -1 and make Item throw; those errors are
                ' suppressed and only real row failures are reported.
                If e.RowIndex >= 0 Then MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try

            ' The check box is flipped in code and not saved to the database; it only marks rows
            ' for CmdDelete_Click.
            If e.ColumnIndex = 19 Then
                If V_PERSDEPDataGridView.Item(19, e.RowIndex).Value = True Then
                    V_PERSDEPDataGridView.Item(19, e.RowIndex).Value = False
                Else
                    V_PERSDEPDataGridView.Item(19, e.RowIndex).Value = True
                End If
            End If

        Catch ex As Exception
        End Try

        Try
            ' Activation toggles between "Oui" and "Non" the same way, database first and then the
            ' cell. Any failure here, including header clicks, is swallowed without a message.
            If e.ColumnIndex = 18 Then

                Dim StrActiv As String = ""
                If V_PERSDEPDataGridView.Item(18, e.RowIndex).Value.ToString = "Oui" Then
                    StrActiv = "Non"
                Else
                    StrActiv = "Oui"
                End If

                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Update TblPersonnel set activ_prv=? where mat_pers=? and cod_soc=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", StrActiv)
                    .Parameters.AddWithValue("?", V_PERSDEPDataGridView.Item(2, e.RowIndex).Value.ToString)
                    .Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.Item(0, e.RowIndex).Value))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                If V_PERSDEPDataGridView.Item(18, e.RowIndex).Value.ToString = "Oui" Then
                    V_PERSDEPDataGridView.Item(18, e.RowIndex).Value = "Non"
                Else
                    V_PERSDEPDataGridView.Item(18, e.RowIndex).Value = "Oui"
                End If

            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "V_PERSDEPDataGridView_CellFormatting"
    ''' <summary>
    ''' Whenever a cell in the "activ_prv" or "sexe" column formats, that whole column is recoloured
    ''' across all rows. Activation is green for "Oui" and red otherwise; sex is cyan for "Homme"
    ''' and pink otherwise. Columns are matched by name but cells by index (18 and 5), so the two
    ''' must stay aligned.
    ''' </summary>
    Private Sub V_PERSDEPDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles V_PERSDEPDataGridView.CellFormatting
        ' An empty grid has nothing to colour.
        If V_PERSDEPDataGridView.Rows.Count = 0 Then Exit Sub
        Try
            For i As Integer = 0 To Me.V_PERSDEPDataGridView.Rows.Count - 1
                If Me.V_PERSDEPDataGridView.Columns(e.ColumnIndex).Name = "activ_prv" Then
                    If Me.V_PERSDEPDataGridView.Rows(i).Cells(18).Value.ToString = "Oui" Then
                        ' The selection colour is set equal to the back colour so the status stays
                        ' visible on selected rows.
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(18).Style.BackColor = Color.FromArgb(192, 255, 192)
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(18).Style.SelectionBackColor = Color.FromArgb(192, 255, 192)
                    Else
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(18).Style.BackColor = Color.FromArgb(255, 192, 192)
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(18).Style.SelectionBackColor = Color.FromArgb(255, 192, 192)
                    End If
                End If

                If Me.V_PERSDEPDataGridView.Columns(e.ColumnIndex).Name = "sexe" Then
                    If Me.V_PERSDEPDataGridView.Rows(i).Cells(5).Value.ToString = "Homme" Then
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(5).Style.BackColor = Color.FromArgb(192, 255, 255)
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(5).Style.SelectionBackColor = Color.FromArgb(192, 255, 255)
                    Else
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(5).Style.BackColor = Color.FromArgb(255, 192, 255)
                        Me.V_PERSDEPDataGridView.Rows(i).Cells(5).Style.SelectionBackColor = Color.FromArgb(255, 192, 255)
                    End If
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "V_PERSDEPDataGridView_DataError"
    ''' <summary>
    ''' Suppresses the grid's default error dialog only when Context equals the combined Formatting
    ''' and PreferredSize flags; every other context keeps the default handling.
    ''' </summary>
    Private Sub V_PERSDEPDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles V_PERSDEPDataGridView.DataError
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or _
                 DataGridViewDataErrorContexts.PreferredSize)) Then

            MsgBox("Attention,erreur d'insertion ou commit...", MsgBoxStyle.Critical, My.Application.Info.Title)
            e.ThrowException = False
        End If
    End Sub
#End Region

#Region "CmdDepSrv_Click"
    ''' <summary>
    ''' Opens the department/service selection dialog modally.
    ''' </summary>
    Private Sub CmdDepSrv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDepSrv.Click
        FrmSelectDepSrv.ShowDialog()
    End Sub
#End Region

#Region "CmdShift_Click"
    Private Sub CmdShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShift.Click
        FrmSelectShift.ShowDialog()
    End Sub
#End Region

#Region "CmdRepos_Click"
    Private Sub CmdRepos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRepos.Click
        FrmSelectRepos.ShowDialog()
    End Sub
#End Region

#Region "Redimensionner l'image"
    ''' <summary>
    ''' Scales any image to exactly 96×96 pixels, stretching it without keeping the aspect ratio.
    ''' The caller owns the returned bitmap.
    ''' </summary>
    Public Shared Function ResizeImage(ByVal InputImage As Image) As Image

        Return New Bitmap(InputImage, New Size(96, 96))

    End Function
#End Region

#Region "BtnImage_Click"
    ''' <summary>
    ''' Lets the user pick an image file for the selected person, shows it on the button and stores
    ''' the raw file bytes in that person's IMG column.
    ''' </summary>
    Private Sub BtnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImage.Click

        ' With no rows there is no selected person to attach the image to.
        If V_PERSDEPDataGridView.Rows.Count = 0 Then MsgBox("Pas de données à modifier", MsgBoxStyle.Exclamation, My.Application.Info.Title) : Exit Sub

        Dim openFD As New OpenFileDialog()
        openFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        openFD.Title = "Ajouter une image"
        openFD.FileName = ""
        ' The first entry is the default, so all files are listed at first; a non-image file fails
        ' in the Bitmap constructor and is reported by the Catch.
        openFD.Filter = "Tous les fichiers (*.*)|*.*| Fichiers images (*.jpg)|*.jpg|(*.jpeg)|*.JPEG|(*.gif)|*.gif|(*.png)|*.png"
        openFD.RestoreDirectory = True

        If openFD.ShowDialog() = DialogResult.OK Then
            Try
                'Affichage de la photo 
                Dim image As Image = New Bitmap(openFD.FileName)
                ' The preview is set before the database write, so the button shows the new image
                ' even if saving it fails.
                BtnImage.BackgroundImage = image

                'Insertion dans DB 
                Dim tblPhoto As DataTable = New DataTable()
                ' The row is found by mat_pers (cell 2) plus company code (cell 0), the same key
                ' used by the edit and delete commands.
                Dim mycommand As OleDbCommand = New OleDbCommand("select * from TblPersonnel where mat_pers=?" & " and cod_soc=?", sqlcon)
                mycommand.Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(2).Value))
                mycommand.Parameters.AddWithValue("?", Convert.ToString(V_PERSDEPDataGridView.SelectedCells(0).Value))
                Dim adapterPhoto As OleDbDataAdapter = New OleDbDataAdapter(mycommand)
                Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(adapterPhoto)

                adapterPhoto.Fill(tblPhoto)

                Dim imgByte() As Byte = System.IO.File.ReadAllBytes(openFD.FileName)
                ' If no row matches, Rows(0) throws and the error is shown; nothing is written.
                Dim rowPhoto As DataRow = tblPhoto.Rows(0)
                rowPhoto("IMG") = imgByte.ToArray
                Application.DoEvents()

                ' The command builder generates the UPDATE that writes only this row's changed IMG
                ' value back to TblPersonnel.
                adapterPhoto.Update(tblPhoto)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try

        End If

    End Sub
#End Region

End Class
