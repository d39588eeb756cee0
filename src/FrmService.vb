' Manages the list of services in a Windows Forms screen. A bound grid shows the V_SERV table of
' EnrollPntDataSet, filled by Load_Data, and each write goes straight to TblServices through
' mycommand on sqlcon with positional OleDb parameters. CmdAdd_Click and CmdEdit_Click fill the
' FrmSaveService dialog and set its CmdSave.Tag to ADD or EDIT, and Action_Save reads that tag to
' choose between insert and update. After each write the table is refilled, which also drops any
' search filter. Typing in TxtSearch filters the grid on the column chosen in CmbSearchBy, and two
' menu items rewrite each listed label in proper case or upper case.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.threading
Imports System.threading.thread

Public Class FrmService

    Private Sub FrmService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Data()

        ' Clearing the search box raises TextChanged only if it held text; an empty box then just
        ' reloads, so no filter is left behind.
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

    End Sub

    Private Sub Load_Data()

        ' The filter is cleared before refilling, so every reload shows all rows whatever search
        ' was active.
        V_SERVBindingSource.Filter = Nothing

        Me.V_SERVTableAdapter.Fill(Me.EnrollPntDataSet.V_SERV)

    End Sub

    Sub Action_Save()
        Try

            ' Action_Save takes all its input from the FrmSaveService fields and from the mode
            ' placed in CmdSave.Tag by CmdAdd_Click or CmdEdit_Click; any other tag value matches
            ' no case and nothing is written.
            Dim NewService As String

            NewService = FrmSaveService.TxtService.Text


            Select Case FrmSaveService.CmdSave.Tag

                Case "ADD"

                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblServices(cod_soc,cod_srv,lib_srv,cod_dep)values(?,?,?,?)"
                        ' OleDb binds ? placeholders by position and ignores the parameter names,
                        ' so the AddWithValue calls must follow the column order of the SQL text.
                        ' Clearing first keeps parameters from an earlier use of the command from
                        ' shifting the positions.
                        .Parameters.Clear()
                        ' Convert.ToString turns a Nothing tag into an empty string, so an
                        ' unselected company or department is stored as an empty code, not as
                        ' NULL.
                        .Parameters.AddWithValue("@cod_soc", Convert.ToString(FrmSaveService.CmbCompany.Tag))
                        .Parameters.AddWithValue("@cod_srv", FrmSaveService.TxtCodeService.Text)
                        .Parameters.AddWithValue("@lib_srv", NewService)
                        .Parameters.AddWithValue("@cod_dep", Convert.ToString(FrmSaveService.CmbDepartement.Tag))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    MessageBox.Show("Service ajouté avec succès", "Services", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    '===============LOAD (Données de la base de données)=====================
                    Load_Data()

                    '===============CLOSE BOXE DIALOGUE (Formulaire)=========================
                    FrmSaveService.Close()


                Case "EDIT"


                    With mycommand
                        .Connection = sqlcon

                        ' Only the label and department change; the row is located by the service
                        ' code and company code currently in the dialog, which CmdEdit_Click
                        ' copied from the selected grid row.
                        .CommandText = "Update TblServices set lib_srv=?,cod_dep=? where cod_srv=? and cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@lib_srv", NewService)
                        .Parameters.AddWithValue("@cod_dep", Convert.ToString(FrmSaveService.CmbDepartement.Tag))
                        .Parameters.AddWithValue("@cod_srv", FrmSaveService.TxtCodeService.Text)
                        .Parameters.AddWithValue("@cod_soc", Convert.ToString(FrmSaveService.CmbCompany.Tag))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    MessageBox.Show("Service modifié avec succès", "Services", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    '===============LOAD (Données de la base de données)=====================
                    Load_Data()

                    '===============CLOSE BOXE DIALOGUE (Formulaire)=========================
                    FrmSaveService.Close()


            End Select

        Catch ex As Exception

            ' Any database or dialog error is reported here, and then the dialog stays open and
            ' the grid is not reloaded.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)

        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' VB compares a string with Nothing as with an empty string, so an empty box takes the
            ' Else branch and reloads the full list.
            If TxtSearch.Text <> Nothing Then

                ' Quotes are doubled so the text stays inside the filter's string literal, then [,
                ' ], * and % are each wrapped in brackets so the filter's LIKE treats them as
                ' literal characters. Example: O'B* becomes O''B[*], and with Starts with on
                ' lib_srv the filter reads lib_srv like 'O''B[*]%'.
                Dim SearchText As String = Regex.Replace(TxtSearch.Text, "'", "''")
                SearchText = Regex.Replace(SearchText, "[\[\]*%]", "[$0]")

                ' With no search field chosen, this warning appears on every keystroke until a
                ' field is picked.
                If CmbSearchBy.Text <> Nothing Then

                    If StartWithRadioButton.Checked = True Then

                        V_SERVBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "%'"

                    ElseIf ContainsRadioButton.Checked = True Then

                        V_SERVBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "%'"

                    ElseIf ContainsExactRadioButton.Checked = True Then

                        V_SERVBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "'"


                    ElseIf EndWithRadioButton.Checked = True Then

                        V_SERVBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "'"

                    End If

                Else
                    MessageBox.Show("Sélectionner un champ de recherche", "Services", _
                    MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End If
            Else

                Load_Data()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        ' Each index stores the name of the column to filter on in the Tag, read later by
        ' TxtSearch_TextChanged, and resets the match mode to Contains. An index outside 0 to 5,
        ' such as -1 after the text is cleared, leaves the Tag unchanged.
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

                CmbSearchBy.Tag = "cod_srv"

                ContainsRadioButton.Checked = True

                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 3

                CmbSearchBy.Tag = "lib_srv"

                ContainsRadioButton.Checked = True

                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 4

                CmbSearchBy.Tag = "cod_dep"

                ContainsRadioButton.Checked = True

                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 5

                CmbSearchBy.Tag = "lib_dep"

                ContainsRadioButton.Checked = True

                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
        End Select
    End Sub

    Private Sub CmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAdd.Click

        ' The mode has to be set before ShowDialog, because the dialog is modal and Action_Save
        ' reads the tag while it is open.
        FrmSaveService.CmdSave.Tag = "ADD"

        '==========ouvrir==========
        FrmSaveService.Icon = New Icon(Application.StartupPath + "\addico.ico")

        '====attribuer des valeurs par défaut=====
        FrmSaveService.TxtCodeService.Text = Nothing
        FrmSaveService.TxtService.Text = Nothing

        '==========titre de la boxe dialogue==========
        FrmSaveService.Text = "Ajouter"

        '==========mode d'affichage de la boxe dialogue==========
        FrmSaveService.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selected cells 0, 2 and 3 are read as company code, service code and label, the same
    ''' positions that CmdDelete_Click and the case menu items use.
    ''' </summary>
    Private Sub CmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEdit.Click

        '==========ouvrir==========
        FrmSaveService.Icon = New Icon(Application.StartupPath + "\editico.ico")

        '==========afficher les champs==========
        With V_SERVDEPDataGridView
            FrmSaveService.CmbCompany.Tag = .SelectedCells(0).Value
            FrmSaveService.TxtCodeService.Text = .SelectedCells(2).Value
            FrmSaveService.TxtService.Text = .SelectedCells(3).Value
        End With

        '====prendre les action pour modifié=====
        FrmSaveService.CmdSave.Tag = "EDIT"

        '==========titre de la boxe dialogue==========
        FrmSaveService.Text = "Modifier"

        '==========mode d'affichage de la boxe dialogue==========
        FrmSaveService.ShowDialog()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

        Try

            ' Only a Yes answer deletes; the row is matched on both service code and company code,
            ' so a service code used by two companies is removed for the selected company only.
            If MsgBox("Êtes-vous sûr que vous voulez supprimer le service ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Services") = MsgBoxResult.Yes Then


                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Delete from TblServices where cod_srv=? and cod_soc=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_srv", Convert.ToString(V_SERVDEPDataGridView.SelectedCells(2).Value))
                    .Parameters.AddWithValue("@cod_soc", Convert.ToString(V_SERVDEPDataGridView.SelectedCells(0).Value))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                MsgBox("Service supprimé avec succès", MsgBoxStyle.Information, "Services")

                Load_Data()



            Else
                Exit Sub
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub

    Private Sub CmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click



        '=================LOAD Données (Base de données)======================
        Load_Data()

        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub V_SERVDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles V_SERVDEPDataGridView.CellDoubleClick
        ' The navigator shows de 0 when the grid has no rows, and the check keeps a double click
        ' from opening the editor with no row to read.
        If BindingNavigatorCountItem.Text <> "de 0" Then
            CmdEdit_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub AnimationPendu(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        Me.EtiPendu.Refresh()
        ' Each tick repaints the title label and turns the gradient one degree further, so the
        ' colours rotate for as long as the timer runs.
        GradientAngle += 1
    End Sub

    Private Sub Rafraichisement(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint

        Dim rect As New Rectangle(0, 0, Me.EtiPendu.Width, Me.EtiPendu.Height)

        ' The brush spans the whole label, from white at the top to red at the bottom, before the
        ' rotation is applied.
        Dim Pinceau As New Drawing2D.LinearGradientBrush(rect, Color.White, Color.Red, Drawing2D.LinearGradientMode.Vertical)

        Pinceau.RotateTransform(GradientAngle)

        Using police As New Font("Calibri", 38, System.Drawing.FontStyle.Bold)
            e.Graphics.DrawString("Services", police, Pinceau, 0, 0)
        End Using
        Pinceau.Dispose()


        e.Graphics.RotateTransform(-90)
    End Sub
    ''' <summary>
    ''' The same de 0 text marks an empty grid. Edit, delete and the case button are disabled then,
    ''' because each of them reads grid rows.
    ''' </summary>
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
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

    Private Sub FrmService_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        FrmFilterRptService.ShowDialog()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            ' Runs on both activation and deactivation; any exception is swallowed so focus
            ' changes never show an error.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        ' Only rows present in the grid are rewritten, so rows hidden by the current search filter
        ' keep their label.
        For i = 0 To V_SERVDEPDataGridView.Rows.Count - 1

            Dim lib_srv As String = V_SERVDEPDataGridView.Rows(i).Cells(3).Value

            With mycommand
                .Connection = sqlcon
                .CommandText = "Update TblServices set lib_srv=? where cod_srv=? and cod_soc=?"
                .Parameters.Clear()
                ' StrConv with ProperCase capitalises each word, for example service de paie
                ' becomes Service De Paie.
                .Parameters.AddWithValue("@lib_srv", StrConv(lib_srv, VbStrConv.ProperCase))
                .Parameters.AddWithValue("@cod_srv", Convert.ToString(V_SERVDEPDataGridView.Rows(i).Cells(2).Value))
                .Parameters.AddWithValue("@cod_soc", Convert.ToString(V_SERVDEPDataGridView.Rows(i).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

        Next

        '=========TEMPERISATEUR============
        Thread.Sleep(500)
        '=========FIN============

        '===============LOAD (Données de la base de données)=====================
        Load_Data()

        TxtSearch.Text = Nothing

        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        For i = 0 To V_SERVDEPDataGridView.Rows.Count - 1

            Dim lib_srv As String = V_SERVDEPDataGridView.Rows(i).Cells(3).Value

            With mycommand
                .Connection = sqlcon
                .CommandText = "Update TblServices set lib_srv=? where cod_srv=? and cod_soc=?"
                .Parameters.Clear()
                ' ToUpper rewrites the whole label, for example service de paie becomes SERVICE DE
                ' PAIE.
                .Parameters.AddWithValue("@lib_srv", lib_srv.ToUpper())
                .Parameters.AddWithValue("@cod_srv", Convert.ToString(V_SERVDEPDataGridView.Rows(i).Cells(2).Value))
                .Parameters.AddWithValue("@cod_soc", Convert.ToString(V_SERVDEPDataGridView.Rows(i).Cells(0).Value))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

        Next

        '===============LOAD (Données de la base de données)=====================
        Thread.Sleep(500)

        Load_Data()

        ' The search box, field and tag are reset to match the unfiltered grid, as in
        ' CmdRefresh_Click.
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

        Me.Cursor = Cursors.Default

    End Sub

End Class
