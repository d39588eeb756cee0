' Shows the TblSociete rows in a grid, filters them as the user types, and writes adds, edits and
' deletes straight to the database through the shared command mycommand on sqlcon rather than
' through the table adapter. Add and Edit fill the shared FrmSaveCompany dialog, set its
' CmdSave.Tag to "ADD" or "EDIT", and show it modally. Action_Save reads that Tag and the dialog's
' text boxes to choose an INSERT or an UPDATE, then reloads this form and closes the dialog.
' Search needs CmbSearchBy.Tag to hold a column name, and only the combo's selection handler sets
' it. A separate button replaces the stored logo in TblLogo, and a timer turns a gradient on a
' painted label.
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D

Public Class FrmCompany

#Region " Code relatif à la table TblSociete "

    ''' <summary>
    ''' Refills MainMenu's own copy of TblSociete on close so it sees what was saved here, because
    ''' saves bypass that dataset and go straight to the database.
    ''' </summary>
    Private Sub FrmCompany_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MainMenu.TblSocieteTableAdapter.Fill(MainMenu.EnrollPntDataSet.TblSociete)
    End Sub

    Private Sub FrmCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load_Data runs before the search boxes are cleared; if TxtSearch held text, clearing it
        ' fires TxtSearch_TextChanged, which calls Load_Data again.
        Load_Data()

        'Affichage par défaut
        TxtSearch.Text = Nothing
        ' With the Tag and the text cleared, typing in TxtSearch shows a warning instead of
        ' filtering until a field is picked again.
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

    End Sub

    Private Sub Load_Data()
        ' The filter is dropped before the refill so every row shows again; the logo table is
        ' refilled in the same pass.
        TblSocieteBindingSource.Filter = Nothing
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.TblLogoTableAdapter.Fill(Me.EnrollPntDataSet.TblLogo)
    End Sub

    ''' <summary>
    ''' Chooses INSERT or UPDATE from FrmSaveCompany.CmdSave.Tag, and any other value does nothing.
    ''' The dialog closes only after ExecuteNonQuery returns, so on a database error the message is
    ''' shown and the dialog stays open with its values.
    ''' </summary>
    Sub Action_Save()

        Try

            Dim Lib_Soc = FrmSaveCompany.Lib_SocTextBox.Text
            Dim Adr_Soc = FrmSaveCompany.Adr_SocTextBox.Text

            Select Case FrmSaveCompany.CmdSave.Tag
                Case "ADD"

                    'Ajout d'un enregistrement
                    With mycommand
                        .Connection = sqlcon
                        ' OLE DB binds each '?' by position, not by name, so the AddWithValue
                        ' calls must follow the column list exactly; the "@..." names are only
                        ' labels. Every value, including Deb_Pnt and Fin_Pnt, is passed as text.
                        .CommandText = "Insert into TblSociete(cod_soc,Lib_Soc,Adr_Soc,Tin,Tel_Soc,Fax_Soc,Mail_Soc,Resp_Soc,Deb_Pnt,Fin_Pnt)values(?,?,?,?,?,?,?,?,?,?)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@cod_soc", FrmSaveCompany.Cod_socTextBox.Text)
                        .Parameters.AddWithValue("@Lib_Soc", Lib_Soc)
                        .Parameters.AddWithValue("@Adr_Soc", Adr_Soc)
                        .Parameters.AddWithValue("@Tin", FrmSaveCompany.TinTextBox.Text)
                        .Parameters.AddWithValue("@Tel_Soc", FrmSaveCompany.Tel_SocTextBox.Text)
                        .Parameters.AddWithValue("@Fax_Soc", FrmSaveCompany.Fax_SocTextBox.Text)
                        .Parameters.AddWithValue("@Mail_Soc", FrmSaveCompany.Mail_SocTextBox.Text)
                        .Parameters.AddWithValue("@Resp_Soc", FrmSaveCompany.Resp_SocTextBox.Text)
                        .Parameters.AddWithValue("@Deb_Pnt", FrmSaveCompany.TxtDebPnt.Text)
                        .Parameters.AddWithValue("@Fin_Pnt", FrmSaveCompany.TxtFinPnt.Text)
                        ' The Finally clears the shared command's parameters even when the insert
                        ' throws, so no stale values carry over to its next use; the exception
                        ' still reaches the outer Catch.
                        Try
                            .ExecuteNonQuery()
                        Finally
                            .Parameters.Clear()
                        End Try

                        'Libération des ressources
                    End With

                    MessageBox.Show("Société ajoutée avec succès", "Société", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveCompany.Close()

                Case "EDIT"

                    'Modification d'un enregistrement
                    With mycommand
                        .Connection = sqlcon
                        ' cod_soc is added last because it fills the WHERE placeholder, the tenth
                        ' '?'; moving it up would shift every value into the wrong column.
                        .CommandText = "Update TblSociete set Lib_Soc=?,Adr_Soc=?,Tin=?,Tel_Soc=?,Fax_Soc=?,Mail_Soc=?,Resp_Soc=?,Deb_Pnt=?,Fin_Pnt=? where cod_soc=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Lib_Soc", Lib_Soc)
                        .Parameters.AddWithValue("@Adr_Soc", Adr_Soc)
                        .Parameters.AddWithValue("@Tin", FrmSaveCompany.TinTextBox.Text)
                        .Parameters.AddWithValue("@Tel_Soc", FrmSaveCompany.Tel_SocTextBox.Text)
                        .Parameters.AddWithValue("@Fax_Soc", FrmSaveCompany.Fax_SocTextBox.Text)
                        .Parameters.AddWithValue("@Mail_Soc", FrmSaveCompany.Mail_SocTextBox.Text)
                        .Parameters.AddWithValue("@Resp_Soc", FrmSaveCompany.Resp_SocTextBox.Text)
                        .Parameters.AddWithValue("@Deb_Pnt", FrmSaveCompany.TxtDebPnt.Text)
                        .Parameters.AddWithValue("@Fin_Pnt", FrmSaveCompany.TxtFinPnt.Text)
                        .Parameters.AddWithValue("@cod_soc", FrmSaveCompany.Cod_socTextBox.Text)
                        Try
                            .ExecuteNonQuery()
                        Finally
                            .Parameters.Clear()
                        End Try
                        'Libération des ressources
                    End With

                    MessageBox.Show("Société modifiée avec succès", "Société", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Load_Data()
                    FrmSaveCompany.Close()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a row filter from the typed text, the column name in CmbSearchBy.Tag and the checked
    ''' match mode. Empty text clears the filter through Load_Data, which also fetches the rows
    ''' again from the database.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged

        Try

            If TxtSearch.Text <> Nothing Then

                ' Doubling single quotes keeps the text inside the quoted literal of the filter,
                ' e.g. O'Neil becomes O''Neil.
                Dim FindSearch As String = Regex.Replace(TxtSearch.Text, "'", "''")
                ' Brackets around [, ], * and % make LIKE treat them as literal characters, e.g.
                ' 10% becomes 10[%] and is not read as a wildcard.
                FindSearch = Regex.Replace(FindSearch, "[\[\]*%]", "[$0]")

                If CmbSearchBy.Text <> Nothing Then
                    ' Select Case True runs the first branch whose radio button is checked; if
                    ' none is checked the filter stays unchanged.
                    Select Case True

                        Case StartWithRadioButton.Checked = True
                            ' E.g. Tag "Lib_Soc" and text "abc" give the filter Lib_Soc like
                            ' 'abc%'.
                            TblSocieteBindingSource.Filter = CmbSearchBy.Tag & " like '" & FindSearch & "%'"

                        Case ContainsRadioButton.Checked = True
                            TblSocieteBindingSource.Filter = CmbSearchBy.Tag & " like '%" & FindSearch & "%'"

                        Case ContainsExactRadioButton.Checked = True
                            ' With no wildcard added, this matches only when the whole value
                            ' equals the text.
                            TblSocieteBindingSource.Filter = CmbSearchBy.Tag & " like '" & FindSearch & "'"

                        Case EndWithRadioButton.Checked = True
                            TblSocieteBindingSource.Filter = CmbSearchBy.Tag & " like '%" & FindSearch & "'"
                    End Select
                Else
                    ' Shown on every keystroke while no search field is chosen.
                    MessageBox.Show("Sélectionner un champ de recherche", "Société", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                Load_Data()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub

    ''' <summary>
    ''' Maps the combo position to a column name kept in Tag, which TxtSearch_TextChanged puts into
    ''' the filter, so the combo's item order must match these cases. An index outside 0 to 7 keeps
    ''' the previous Tag. Each case resets the mode to Contains and enables three radio buttons;
    ''' ContainsExactRadioButton's Enabled state is not changed here.
    ''' </summary>
    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged

        Select Case Me.CmbSearchBy.SelectedIndex

            Case 0
                Me.CmbSearchBy.Tag = "cod_soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 1
                Me.CmbSearchBy.Tag = "Lib_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 2
                Me.CmbSearchBy.Tag = "Adr_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 3
                Me.CmbSearchBy.Tag = "Tin"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 4
                Me.CmbSearchBy.Tag = "Tel_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 5
                Me.CmbSearchBy.Tag = "Fax_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 6
                Me.CmbSearchBy.Tag = "Mail_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

            Case 7
                Me.CmbSearchBy.Tag = "Resp_Soc"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Every field of the shared FrmSaveCompany is reset because the instance keeps values between
    ''' showings; TxtDebPnt and TxtFinPnt get the defaults "26" and "25". The key box is enabled
    ''' only in this path.
    ''' </summary>
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click

        FrmSaveCompany.CmdSave.Tag = "ADD"

        FrmSaveCompany.Icon = New System.Drawing.Icon(Application.StartupPath + "\addico.ico")

        FrmSaveCompany.Cod_socTextBox.Enabled = True
        FrmSaveCompany.Cod_socTextBox.Text = Nothing
        FrmSaveCompany.Lib_SocTextBox.Text = Nothing
        FrmSaveCompany.Adr_SocTextBox.Text = Nothing
        FrmSaveCompany.TinTextBox.Text = Nothing
        FrmSaveCompany.Tel_SocTextBox.Text = Nothing
        FrmSaveCompany.Fax_SocTextBox.Text = Nothing
        FrmSaveCompany.Mail_SocTextBox.Text = Nothing
        FrmSaveCompany.Resp_SocTextBox.Text = Nothing
        FrmSaveCompany.TxtDebPnt.Text = "26"
        FrmSaveCompany.TxtFinPnt.Text = "25"

        FrmSaveCompany.Text = "Ajouter"

        FrmSaveCompany.ShowDialog()

    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click

        FrmSaveCompany.Icon = New System.Drawing.Icon(Application.StartupPath + "\editico.ico")

        ' Locking the key box keeps cod_soc unchanged, so the UPDATE's WHERE cod_soc finds the row
        ' that was loaded.
        FrmSaveCompany.Cod_socTextBox.Enabled = False

        With TblSocieteDataGridView
            ' Cells 0 to 9 are read in the same order as the ten columns the INSERT lists.
            FrmSaveCompany.Cod_socTextBox.Text = .SelectedCells(0).Value.ToString
            FrmSaveCompany.Lib_SocTextBox.Text = .SelectedCells(1).Value.ToString
            FrmSaveCompany.Adr_SocTextBox.Text = .SelectedCells(2).Value.ToString
            FrmSaveCompany.TinTextBox.Text = .SelectedCells(3).Value.ToString
            FrmSaveCompany.Tel_SocTextBox.Text = .SelectedCells(4).Value.ToString
            FrmSaveCompany.Fax_SocTextBox.Text = .SelectedCells(5).Value.ToString
            FrmSaveCompany.Mail_SocTextBox.Text = .SelectedCells(6).Value.ToString
            FrmSaveCompany.Resp_SocTextBox.Text = .SelectedCells(7).Value.ToString
            FrmSaveCompany.TxtDebPnt.Text = .SelectedCells(8).Value.ToString
            FrmSaveCompany.TxtFinPnt.Text = .SelectedCells(9).Value.ToString
        End With

        FrmSaveCompany.CmdSave.Tag = "EDIT"
        FrmSaveCompany.Text = "Modifier"
        FrmSaveCompany.ShowDialog()

    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

        Try

            ' Deletes by the value of the first selected cell, only after a Yes; No leaves without
            ' touching the database.
            If MsgBox("Êtes-vous sûr que vous voulez supprimer la société ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Société") = MsgBoxResult.Yes Then
                'Suppression d'un enregistrement
                With mycommand
                    .Connection = sqlcon

                    .CommandText = "Delete from TblSociete where cod_soc=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@cod_soc", TblSocieteDataGridView.SelectedCells(0).Value)

                    Try
                        .ExecuteNonQuery()
                    Finally
                        ' Parameters are cleared in a Finally, as in Action_Save, so a failed
                        ' delete leaves no values on the shared command.
                        .Parameters.Clear()
                    End Try

                    'Libération des ressources
                End With

                MsgBox("Société supprimée avec succès", MsgBoxStyle.Information, "Société")
                Load_Data()

            Else
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub

    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click

        ' Same reset as on load, so Refresh also drops any active filter and search field.
        Load_Data()

        'Affichage par défaut
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub TblSocieteDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TblSocieteDataGridView.CellDoubleClick

        ' The navigator shows "de 0" when there are no rows; then there is no row to copy, so the
        ' edit is skipped. Passing Nothing works because CmdEdit_Click does not use its arguments.
        If BindingNavigatorCountItem.Text <> "de 0" Then
            CmdEdit_Click(Nothing, Nothing)
        End If

    End Sub

#Region " Animation Pendu "

    ''' <summary>
    ''' Each tick repaints the label, then adds one degree to the shared GradientAngle, so each
    ''' paint uses the angle set by the tick before it.
    ''' </summary>
    Private Sub AnimationPendu(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        EtiPendu.Refresh()
        GradientAngle = GradientAngle + 1
    End Sub

    Private Sub Rafraichisement(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint

        Dim R As New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height)
        ' A new brush and font are made for each paint and released by Using. Turning the brush
        ' moves the white-to-red gradient across the text while the text stays still.
        Using Brush As New LinearGradientBrush(R, Color.White, Color.Red, LinearGradientMode.Vertical), Police As New Font("Calibri", 38, FontStyle.Bold)
            Brush.RotateTransform(GradientAngle)
            e.Graphics.DrawString("Société", Police, Brush, 0, 0)
        End Using

        e.Graphics.RotateTransform(-90)

    End Sub

#End Region

    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged

        ' Edit and Delete stay off while the navigator reports no rows, so neither one reads
        ' SelectedCells from an empty grid.
        If BindingNavigatorCountItem.Text = "de 0" Then
            CmdEdit.Enabled = False
            CmdDelete.Enabled = False
        Else
            CmdEdit.Enabled = True
            CmdDelete.Enabled = True
        End If

    End Sub

    Private Sub FrmCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode

            Case Keys.Escape
                ' Closing here raises FormClosing, so the MainMenu refill also runs when the form
                ' is left with Escape.
                Me.Close()

        End Select

    End Sub

#Region " Allégement de l'empreinte mémoire du Form en RAM "

    ''' <summary>
    ''' Runs on both activation and deactivation. Any exception from SaveMemory is swallowed so a
    ''' change of focus never shows an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate

        Try
            'Reduce RAM Memory
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Replaces the stored logo. The chosen file is loaded once as a Bitmap for the picture box and
    ''' read again as raw bytes, so the database gets the file's original bytes and not a re-encoded
    ''' image.
    ''' </summary>
    Private Sub CmdLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLogo.Click

        Dim DialogOpen As New OpenFileDialog

        With DialogOpen
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            .Title = "Ajouter un logo"
            .FileName = ""
            .Filter = "Tous les fichiers (*.*)|*.*| Fichiers images (*.jpg)|*.jpg|(*.jpeg)|*.JPEG|(*.gif)|*.gif|(*.png)|*.png"
            .RestoreDirectory = True
        End With

        If DialogOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            'Charger le fichier logo sélectionné dans la picturebox
            Dim Image As Image
            'On charge l'image sélectionnée dans la picturebox

            Try

                Image = New Bitmap(DialogOpen.FileName)
                Me.LOGOPictureBox.Image = Image

                'Insertion de l'image dans la base de données

                'Supprimer le logo s'il existe
                With mycommand
                    .Connection = sqlcon
                    ' Every row is removed first, so after the update the table holds only the new
                    ' logo.
                    .CommandText = "Delete from TblLogo"
                    .ExecuteNonQuery()
                End With

                Dim objdatatable As New DataTable
                Dim objachgstruc As New OleDb.OleDbCommand("select LOGO from TBLLOGO", sqlcon)
                Dim objdaachg As New OleDb.OleDbDataAdapter(objachgstruc)
                ' The command builder derives an INSERT from the adapter's SELECT, which Update
                ' uses for the added row.
                Dim objcbMajTbl As New OleDb.OleDbCommandBuilder(objdaachg)
                ' The table is empty after the delete, so Fill returns no rows, but it still gives
                ' the DataTable its LOGO column so NewRow has that field.
                objdaachg.Fill(objdatatable)

                Dim imgBytes As Byte() = System.IO.File.ReadAllBytes(DialogOpen.FileName)

                Dim row As DataRow
                row = objdatatable.NewRow()
                row("LOGO") = imgBytes.ToArray
                objdatatable.Rows.Add(row)
                Application.DoEvents()
                ' Update sends the one Added row through the builder's generated INSERT.
                objdaachg.Update(objdatatable)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Add is enabled only when the multi_cmp_mode setting is on. This is set in Shown, after Load
    ''' has run.
    ''' </summary>
    Private Sub FrmCompany_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        '*********************RESTRICTION D'ACCES A CE FORM******************************
        If My.Settings.multi_cmp_mode = False Then
            CmdAdd.Enabled = False
        Else
            CmdAdd.Enabled = True
        End If
    End Sub

#End Region

End Class
