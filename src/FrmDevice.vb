' Manages the device table: it lists the rows, filters them, adds, edits and deletes them, and
' rewrites their names in bulk. The data comes from TblDevicesTableAdapter into EnrollPntDataSet.
' Search text is turned into a BindingSource filter, while writes go through the shared
' ClassCon.mycommand on ClassCon.sqlcon, after which Load_Data reloads the grid. Adding and
' editing go through FrmSaveDevice: CmdAdd_Click or CmdEdit_Click fills its fields and sets
' CmdSave.Tag to "ADD" or "EDIT", and Action_Save reads those fields back and chooses the SQL by
' that tag. A colour is stored as nine digits, three for each of R, G and B, and is parsed back in
' the edit and grid-formatting paths.
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Public Class FrmDevice

    ''' <summary>
    ''' Every way of closing the form ends here: the exit button, the Escape key and the window's
    ''' own close. So MainMenu.Load_Devices is called after any add, edit or delete made in this
    ''' form.
    ''' </summary>
    Private Sub FrmDevice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MainMenu.Load_Devices()
    End Sub

    Private Sub FrmDevice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The data is filled first, and then the search controls are cleared. With CmbSearchBy.Tag
        ' reset, no column is selected, so typing later asks the user to pick a field before any
        ' filter is built.
        Load_Data()

        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing

        ' Restores the saved icon choice, where "1" to "4" map to RadioButton2 to RadioButton5.
        ' Any other value, including the "" written by RadioButton1, falls back to RadioButton1.
        ' Checking a button here also runs its CheckedChanged handler, which saves the same value
        ' again.
        If My.Settings.str_icons = "1" Then
            RadioButton2.Checked = True
        ElseIf My.Settings.str_icons = "2" Then
            RadioButton3.Checked = True
        ElseIf My.Settings.str_icons = "3" Then
            RadioButton4.Checked = True
        ElseIf My.Settings.str_icons = "4" Then
            RadioButton5.Checked = True
        Else
            RadioButton1.Checked = True
        End If

    End Sub

    Private Sub Load_Data()
        ' The filter is cleared before the refill, so every reload shows all rows, whatever search
        ' was active.
        TblDevicesBindingSource.Filter = Nothing
        Me.TblDevicesTableAdapter.Fill(Me.EnrollPntDataSet.TblDevices)
    End Sub

    Public Sub Action_Save()
        Try

            ' Every value is read from FrmSaveDevice's controls, so this must run while that form
            ' still holds the data set by CmdAdd_Click or CmdEdit_Click.
            Dim LIBMACHINE As String = FrmSaveDevice.TxtNameDev.Text
            ' Each channel is padded to three digits and the three are joined into nine. For
            ' example R=255, G=0, B=128 gives "255000128". The add default Color.Transparent has
            ' R, G and B of 255 and is saved as "255255255", because the alpha is not kept.
            Dim COLOR As String = FrmSaveDevice.LblColor.BackColor.R.ToString("000") & FrmSaveDevice.LblColor.BackColor.G.ToString("000") & FrmSaveDevice.LblColor.BackColor.B.ToString("000")
            ' The tag decides the SQL: "ADD" inserts and "EDIT" updates. Any other tag matches no
            ' case, so nothing is written and the dialog stays open.
            Select Case FrmSaveDevice.CmdSave.Tag
                Case Is = "ADD"
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        .CommandText = "Insert into TblDevices(ID_DEV, LIB_DEV,TYPE_DEV,IP_DEV,PORT_DEV,COLOR_DEV,AUTO_CNX,AUTO_LOGDATA,COD_SOC)values(@ID_DEV,@LIB_DEV,@TYPE_DEV,@IP_DEV,@PORT_DEV,@COLOR_DEV,@AUTO_CNX,@AUTO_LOGDATA,@COD_SOC)"
                        ' ClassCon.mycommand is shared across the form, so its parameters are
                        ' cleared before being filled and again in Finally. That way a failed run
                        ' does not leave stale parameters for the next statement.
                        .Parameters.Clear()
                        Try
                            .Parameters.AddWithValue("@ID_DEV", FrmSaveDevice.TxtCodDev.Text)
                            .Parameters.AddWithValue("@LIB_DEV", LIBMACHINE)
                            .Parameters.AddWithValue("@TYPE_DEV", FrmSaveDevice.CmbDeviceType.Text)
                            .Parameters.AddWithValue("@IP_DEV", FrmSaveDevice.TxtIP.Text)
                            .Parameters.AddWithValue("@PORT_DEV", FrmSaveDevice.TxtPort.Text)
                            .Parameters.AddWithValue("@COLOR_DEV", COLOR)
                            ' Boolean.ToString stores these flags as "True" or "False".
                            ' CmdEdit_Click turns the grid value back into Checked.
                            .Parameters.AddWithValue("@AUTO_CNX", FrmSaveDevice.AutoConnCheckBox.Checked.ToString)
                            .Parameters.AddWithValue("@AUTO_LOGDATA", FrmSaveDevice.AutoLogDataCheckBox.Checked.ToString)
                            .Parameters.AddWithValue("@COD_SOC", FrmSaveDevice.LblCodSoc.Text)
                            .ExecuteNonQuery()
                        Finally
                            .Parameters.Clear()
                        End Try
                    End With
                    ' This line is reached only if ExecuteNonQuery succeeds. On an error, the
                    ' outer Catch shows the message and FrmSaveDevice stays open with its values.
                    MessageBox.Show("Machine ajoutée avec succès", "Machines", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveDevice.Close()
                Case Is = "EDIT"
                    With ClassCon.mycommand
                        .Connection = ClassCon.sqlcon
                        ' ID_DEV is not in the SET list, so an edit keeps the row's code. CInt on
                        ' non-numeric text throws before the query runs, and the Catch below
                        ' reports it.
                        .CommandText = "Update TblDevices set LIB_DEV=@LIB_DEV,TYPE_DEV=@TYPE_DEV,IP_DEV=@IP_DEV,PORT_DEV=@PORT_DEV,COLOR_DEV=@COLOR_DEV,AUTO_CNX=@AUTO_CNX,AUTO_LOGDATA=@AUTO_LOGDATA,COD_SOC=@COD_SOC where ID_DEV=" & CInt(FrmSaveDevice.TxtCodDev.Text) & ""
                        .Parameters.Clear()
                        Try
                            .Parameters.AddWithValue("@LIB_DEV", LIBMACHINE)
                            .Parameters.AddWithValue("@TYPE_DEV", FrmSaveDevice.CmbDeviceType.Text)
                            .Parameters.AddWithValue("@IP_DEV", FrmSaveDevice.TxtIP.Text)
                            .Parameters.AddWithValue("@PORT_DEV", FrmSaveDevice.TxtPort.Text)
                            .Parameters.AddWithValue("@COLOR_DEV", COLOR)
                            .Parameters.AddWithValue("@AUTO_CNX", FrmSaveDevice.AutoConnCheckBox.Checked.ToString)
                            .Parameters.AddWithValue("@AUTO_LOGDATA", FrmSaveDevice.AutoLogDataCheckBox.Checked.ToString)
                            .Parameters.AddWithValue("@COD_SOC", FrmSaveDevice.LblCodSoc.Text)
                            .ExecuteNonQuery()
                        Finally
                            .Parameters.Clear()
                        End Try
                    End With
                    MessageBox.Show("Machine modifiée avec succès", "Machines", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveDevice.Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' Comparing with Nothing in VB treats it as "", so clearing the box takes the Else
            ' branch and reloads every row.
            If TxtSearch.Text <> Nothing Then
                Dim SearchText As String
                ' Single quotes are doubled first, because the filter wraps the value in quotes.
                ' For example O'Neil becomes O''Neil.
                SearchText = Regex.Replace(TxtSearch.Text, "'", "''")
                If CmbSearchBy.Text <> Nothing Then
                    If CmbSearchBy.SelectedIndex = 0 Then
                        ' Index 0 is the ID_DEV field, which is matched with = instead of LIKE, so
                        ' the wildcard escaping below is not applied.
                        TblDevicesBindingSource.Filter = CmbSearchBy.Tag & " = '" & SearchText & "'"
                    Else
                        ' Brackets, * and % are wrapped in brackets so LIKE treats them as literal
                        ' characters. For example "50%" becomes "50[%]", and only after that are
                        ' the pattern's own % signs added.
                        SearchText = Regex.Replace(SearchText, "[\[\]*%]", "[$0]")
                        ' The checked mode decides where % goes: after the text for starts-with,
                        ' on both sides for contains, on neither side for an exact match, and
                        ' before the text for ends-with.
                        If StartWithRadioButton.Checked = True Then
                            TblDevicesBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "%'"
                        ElseIf ContainsRadioButton.Checked = True Then
                            TblDevicesBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "%'"
                        ElseIf ContainsExactRadioButton.Checked = True Then
                            TblDevicesBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "'"
                        ElseIf EndWithRadioButton.Checked = True Then
                            TblDevicesBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "'"
                        End If
                    End If
                Else
                    MessageBox.Show("Sélectionner un champ de recherche", "Machines", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Load_Data()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        ' The Tag holds the column name that TxtSearch_TextChanged puts into the filter. For the
        ' ID field, the exact mode is forced and the other modes are disabled. The text fields
        ' switch to contains and enable every mode again.
        Select Case CmbSearchBy.SelectedIndex
            Case Is = 0
                CmbSearchBy.Tag = "ID_DEV"
                ContainsExactRadioButton.Checked = True
                StartWithRadioButton.Enabled = False
                ContainsRadioButton.Enabled = False
                EndWithRadioButton.Enabled = False
            Case Is = 1
                CmbSearchBy.Tag = "LIB_DEV"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case Is = 2
                CmbSearchBy.Tag = "TYPE_DEV"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
            Case Is = 3
                CmbSearchBy.Tag = "IP_DEV"
                ContainsRadioButton.Checked = True
                StartWithRadioButton.Enabled = True
                ContainsRadioButton.Enabled = True
                EndWithRadioButton.Enabled = True
        End Select
    End Sub

    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        FrmSaveDevice.CmdSave.Tag = "ADD"
        FrmSaveDevice.Icon = New Icon(Application.StartupPath & "\addico.ico")
        ' Proposes the next code from the highest ID_DEV in the table. With 6 as the highest, the new code is 7.
        Dim MaxCod As Object = Me.EnrollPntDataSet.TblDevices.Compute("Max(ID_DEV)", "")
        ' An empty table makes Compute return DBNull, which is counted as 0, so the first code
        ' proposed is 1.
        FrmSaveDevice.TxtCodDev.Text = If(IsDBNull(MaxCod), 0, CInt(MaxCod)) + 1
        FrmSaveDevice.TxtNameDev.Text = Nothing
        FrmSaveDevice.CmbDeviceType.Text = "TFT"
        FrmSaveDevice.TxtIP.Text = Nothing
        FrmSaveDevice.TxtPort.Text = "4370"
        FrmSaveDevice.LblColor.BackColor = System.Drawing.Color.Transparent
        FrmSaveDevice.AutoConnCheckBox.Checked = False
        FrmSaveDevice.AutoLogDataCheckBox.Checked = False
        FrmSaveDevice.LblCodSoc.Text = "01"
        FrmSaveDevice.Text = "Ajouter"
        FrmSaveDevice.ShowDialog()
    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        FrmSaveDevice.Icon = New Icon(Application.StartupPath & "\editico.ico")
        With TblDevicesDataGridView
            ' The fields are taken by their position in SelectedCells, so the form is filled from
            ' index 0 for the code through index 9 for COD_SOC. Index 6, the coloured display
            ' cell, is skipped.
            FrmSaveDevice.TxtCodDev.Text = .SelectedCells.Item(0).Value
            FrmSaveDevice.TxtNameDev.Text = .SelectedCells.Item(1).Value
            FrmSaveDevice.CmbDeviceType.Text = .SelectedCells.Item(2).Value
            FrmSaveDevice.TxtIP.Text = .SelectedCells.Item(3).Value
            FrmSaveDevice.TxtPort.Text = .SelectedCells.Item(4).Value
            ' This reverses the nine-digit format of Action_Save. For example "000128255" gives
            ' FromArgb(0, 128, 255), with each three-character substring converted to an integer.
            FrmSaveDevice.LblColor.BackColor = System.Drawing.Color.FromArgb(.SelectedCells.Item(5).Value.Substring(0, 3), .SelectedCells.Item(5).Value.Substring(3, 3), .SelectedCells.Item(5).Value.Substring(6, 3))
            FrmSaveDevice.AutoConnCheckBox.Checked = .SelectedCells.Item(7).Value
            FrmSaveDevice.AutoLogDataCheckBox.Checked = .SelectedCells.Item(8).Value
            FrmSaveDevice.LblCodSoc.Text = .SelectedCells.Item(9).Value
        End With
        FrmSaveDevice.CmdSave.Tag = "EDIT"
        FrmSaveDevice.Text = "Modifier"
        FrmSaveDevice.ShowDialog()
    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Try
            ' Choosing No leaves through Exit Sub without touching the database.
            If MsgBox("Êtes-vous sûr que vous voulez supprimer la machine ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Machines") = MsgBoxResult.Yes Then
                With ClassCon.mycommand
                    .Connection = ClassCon.sqlcon
                    ' The row to delete is identified by the first selected cell, converted with
                    ' CInt.
                    .CommandText = "Delete from TblDevices where ID_DEV=" & CInt(TblDevicesDataGridView.SelectedCells.Item(0).Value) & ""
                    .ExecuteNonQuery()
                End With
                MsgBox("Machine supprimée avec succès", MsgBoxStyle.Information, "Machines")
                Load_Data()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub TblDevicesDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TblDevicesDataGridView.CellDoubleClick
        ' "de 0" is the navigator's count text when no rows are shown. Checking it keeps a
        ' double-click on an empty grid from opening the edit dialog.
        If BindingNavigatorCountItem.Text <> "de 0" Then
            CmdEdit_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub AnimationPendu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        ' Refresh raises EtiPendu.Paint at once. The angle, kept on ClassCon, then grows by one
        ' degree per tick, so each repaint turns the gradient a little further.
        EtiPendu.Refresh()
        ClassCon.GradientAngle = ClassCon.GradientAngle + 1
    End Sub

    Private Sub Rafraichisement(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        ' This is a vertical white-to-red gradient over the label's area. Rotating it by
        ' ClassCon.GradientAngle makes the colour sweep across the "Machines" text. The brush is
        ' created on every paint and disposed at the end.
        Dim mygradientbrush As New LinearGradientBrush(New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height), System.Drawing.Color.White, System.Drawing.Color.Red, LinearGradientMode.Vertical)
        mygradientbrush.RotateTransform(ClassCon.GradientAngle)
        Using myfont As New Font("Calibri", 38, FontStyle.Bold)
            e.Graphics.DrawString("Machines", myfont, mygradientbrush, 0, 0)
        End Using
        e.Graphics.RotateTransform(-90)
        mygradientbrush.Dispose()
    End Sub

    Private Sub BindingNavigatorCountItem_TextChanged(sender As System.Object, e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        ' Edit, delete and the case menu depend on there being a row, so they are enabled only
        ' when the count text is not "de 0".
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

    Private Sub FrmDevice_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape

                Me.Close()

        End Select
    End Sub

    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        FrmFilterRptService.ShowDialog()

    End Sub
    Private Sub Form_Activated_Deactivate(sender As Object, e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate

        Try

            ' Any exception here is swallowed, so a failure in SaveMemory never reaches the user
            ' on activation or deactivation.
            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception

        End Try

    End Sub


    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim Libelle As String
        ' Each grid row is updated on its own, one statement per row, using cell 0 as the ID and
        ' cell 1 as the name.
        For i = 0 To TblDevicesDataGridView.Rows.Count - 1
            Libelle = TblDevicesDataGridView.Rows(i).Cells(1).Value
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "Update TblDevices set LIB_DEV=@LIB_DEV where ID_DEV=" & CInt(TblDevicesDataGridView.Rows(i).Cells(0).Value) & ""
                .Parameters.Clear()
                Try
                    ' VbStrConv.ProperCase capitalises the first letter of each word and lowers
                    ' the rest. For example "MACHINE un" becomes "Machine Un".
                    .Parameters.AddWithValue("@LIB_DEV", StrConv(Libelle, VbStrConv.ProperCase))
                    .ExecuteNonQuery()
                Finally
                    .Parameters.Clear()
                End Try
            End With
        Next
        Threading.Thread.Sleep(500)
        Load_Data()
        ' Clearing TxtSearch raises TextChanged, which reloads again through Load_Data. It also
        ' leaves the search in its initial, field-less state.
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim Libelle As String
        For i = 0 To TblDevicesDataGridView.Rows.Count - 1
            Libelle = TblDevicesDataGridView.Rows(i).Cells(1).Value
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                .CommandText = "Update TblDevices set LIB_DEV=@LIB_DEV where ID_DEV=" & CInt(TblDevicesDataGridView.Rows(i).Cells(0).Value) & ""
                .Parameters.Clear()
                Try
                    ' Same loop as the proper-case variant, except that each name is written fully
                    ' in upper case.
                    .Parameters.AddWithValue("@LIB_DEV", Libelle.ToUpper)
                    .ExecuteNonQuery()
                Finally
                    .Parameters.Clear()
                End Try
            End With
        Next
        Threading.Thread.Sleep(500)
        Load_Data()
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TblDevicesDataGridView_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles TblDevicesDataGridView.CellFormatting
        Try
            Dim i As Integer
            ' Every row is recoloured on each formatting event. Cell 6 gets the colour parsed from
            ' the nine-digit string in cell 5.
            For i = 0 To TblDevicesDataGridView.Rows.Count - 1
                Try
                    TblDevicesDataGridView.Rows(i).Cells(6).Style.BackColor = System.Drawing.Color.FromArgb(TblDevicesDataGridView.Rows(i).Cells(5).Value.Substring(0, 3), TblDevicesDataGridView.Rows(i).Cells(5).Value.Substring(3, 3), TblDevicesDataGridView.Rows(i).Cells(5).Value.Substring(6, 3))
                Catch rowEx As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' An empty string selects the default icon set. FrmDevice_Load maps any unrecognised value
        ' back to RadioButton1.
        My.Settings.str_icons = ""
        My.Settings.Save()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' CheckedChanged fires on both checking and unchecking, and each handler writes and saves
        ' its value either way.
        My.Settings.str_icons = "1"
        My.Settings.Save()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        My.Settings.str_icons = "2"
        My.Settings.Save()
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        My.Settings.str_icons = "3"
        My.Settings.Save()
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton5.CheckedChanged
        My.Settings.str_icons = "4"
        My.Settings.Save()
    End Sub
End Class
