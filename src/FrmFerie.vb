Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Public Class FrmFerie
    'load
    Private Sub FrmFerie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'populate data
        Load_Data()
        'clear
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub
    'load data
    Private Sub Load_Data()
        TblFeriesBindingSource.Filter = Nothing
        Me.TblFeriesTableAdapter.Fill(Me.EnrollPntDataSet.TblFeries)
    End Sub
    'save
    Public Sub Action_Save()
        Try
            Dim Jour As Date = FrmSaveFerie.DTP1.Value.Date
            ' cod_jour is the year followed by the day of the year on three digits (2024-02-05 gives
            ' 2024036), the code the calendar looks up in TblFeries.
            Dim Cod_Jour As Integer = CInt(Jour.Year & Jour.DayOfYear.ToString.PadLeft(3, "0"))
            'Enr
            Select Case FrmSaveFerie.CmdSave.Tag
                Case "ADD"
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblFeries(COD_FERIE,ANNEE,LIB_FERIE,JOUR,cod_jour)values(?,?,?,?,?)"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@COD_FERIE", Trim(FrmSaveFerie.TxtCodeFerie.Text))
                        .Parameters.AddWithValue("@ANNEE", Trim(FrmSaveFerie.TxtYear.Text))
                        .Parameters.AddWithValue("@LIB_FERIE", Trim(FrmSaveFerie.TxtJour.Text))
                        .Parameters.AddWithValue("@JOUR", Jour.ToShortDateString)
                        .Parameters.AddWithValue("@cod_jour", Cod_Jour)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Jour férié ajouté avec succès", "Jours Fériés", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveFerie.Close()
                Case "EDIT"
                    With mycommand
                        .Connection = sqlcon
                        ' The key is the code and the year, both locked in the dialog while editing.
                        .CommandText = "Update TblFeries set LIB_FERIE=?,JOUR=?,cod_jour=? where COD_FERIE=? and ANNEE=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@LIB_FERIE", Trim(FrmSaveFerie.TxtJour.Text))
                        .Parameters.AddWithValue("@JOUR", Jour.ToShortDateString)
                        .Parameters.AddWithValue("@cod_jour", Cod_Jour)
                        .Parameters.AddWithValue("@COD_FERIE", Trim(FrmSaveFerie.TxtCodeFerie.Text))
                        .Parameters.AddWithValue("@ANNEE", Trim(FrmSaveFerie.TxtYear.Text))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    MessageBox.Show("Jour férié modifié avec succès", "Jours Fériés", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Load_Data()
                    FrmSaveFerie.Close()
            End Select
        Catch ex As Exception
            mycommand.Parameters.Clear()
            MsgBox(ex.Message, vbCritical, My.Application.Info.Title)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------------
    '--------------------------------------------Search--------------------------------------------------
    '----------------------------------------------------------------------------------------------------

    'search
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            If TxtSearch.Text <> Nothing Then
                Dim SearchText As String = Regex.Replace(TxtSearch.Text, "'", "''")
                SearchText = Regex.Replace(SearchText, "[\[\]*%]", "[$0]")
                If CmbSearchBy.Text <> Nothing Then
                    If StartWithRadioButton.Checked = True Then
                        TblFeriesBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "%'"
                    ElseIf ContainsRadioButton.Checked = True Then
                        TblFeriesBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "%'"
                    ElseIf ContainsExactRadioButton.Checked = True Then
                        TblFeriesBindingSource.Filter = CmbSearchBy.Tag & " like '" & SearchText & "'"
                    ElseIf EndWithRadioButton.Checked = True Then
                        TblFeriesBindingSource.Filter = CmbSearchBy.Tag & " like '%" & SearchText & "'"
                    End If
                Else
                    MessageBox.Show("Sélectionner un champ de recherche", "Jours Fériés", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
        ' Same order as the designer's item list: Code Jour, Année, Jour férié.
        Select Case CmbSearchBy.SelectedIndex
            Case 0
                CmbSearchBy.Tag = "COD_FERIE"
            Case 1
                CmbSearchBy.Tag = "ANNEE"
            Case 2
                CmbSearchBy.Tag = "LIB_FERIE"
        End Select
        ContainsRadioButton.Checked = True
        StartWithRadioButton.Enabled = True
        ContainsRadioButton.Enabled = True
        EndWithRadioButton.Enabled = True
    End Sub
    '----------------------------------------------------------------------------------------------------
    '----------------------------------------Button------------------------------------------------------
    '----------------------------------------------------------------------------------------------------
    'add
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        ' Action_Save reads this tag to choose between INSERT and UPDATE.
        FrmSaveFerie.CmdSave.Tag = "ADD"
        FrmSaveFerie.Icon = New System.Drawing.Icon(Application.StartupPath & "\addico.ico")
        FrmSaveFerie.TxtCodeFerie.Text = Nothing
        FrmSaveFerie.TxtYear.Text = CStr(Today.Year)
        FrmSaveFerie.TxtJour.Text = Nothing
        FrmSaveFerie.DTP1.Value = Today
        FrmSaveFerie.Text = "Ajouter"
        FrmSaveFerie.ShowDialog()
    End Sub
    'edit
    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If TblFeriesDataGridView.CurrentRow Is Nothing Then Exit Sub
        FrmSaveFerie.Icon = New System.Drawing.Icon(Application.StartupPath & "\editico.ico")
        'Populate local
        With TblFeriesDataGridView.CurrentRow
            ' Columns 0 to 3: code, year, label, date.
            FrmSaveFerie.TxtCodeFerie.Text = CStr(.Cells(0).Value)
            FrmSaveFerie.TxtYear.Text = CStr(.Cells(1).Value)
            FrmSaveFerie.TxtJour.Text = CStr(.Cells(2).Value & "")
            If IsDate(.Cells(3).Value) Then FrmSaveFerie.DTP1.Value = CDate(.Cells(3).Value)
        End With
        'edit
        FrmSaveFerie.CmdSave.Tag = "EDIT"
        FrmSaveFerie.Text = "Modifier"
        FrmSaveFerie.ShowDialog()
    End Sub
    'delete
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Try
            If TblFeriesDataGridView.CurrentRow Is Nothing Then Exit Sub
            Dim ResultBox = MsgBox("Êtes-vous sûr que vous voulez supprimer le jour férié ?", vbYesNo + vbQuestion, "Jours Fériés")
            If ResultBox = vbYes Then
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Delete from TblFeries where COD_FERIE=? and ANNEE=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@COD_FERIE", CStr(TblFeriesDataGridView.CurrentRow.Cells(0).Value))
                    .Parameters.AddWithValue("@ANNEE", CStr(TblFeriesDataGridView.CurrentRow.Cells(1).Value))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                MsgBox("Jour férié supprimé avec succès", MsgBoxStyle.Information, "Jours Fériés")
                Load_Data()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            mycommand.Parameters.Clear()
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
    'print
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        FrmFilterRptFerie.ShowDialog()
    End Sub
    '----------------------------------------------Particular---------------------------------------
    'datagridview cell double click
    Private Sub TblFeriesDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TblFeriesDataGridView.CellDoubleClick
        If BindingNavigatorCountItem.Text <> "de 0" Then CmdEdit_Click(Nothing, Nothing)
    End Sub

    '----------------------------------------------------------------------------------------------------
    '------------------------------------------Animation-------------------------------------------------
    '----------------------------------------------------------------------------------------------------
    'Pendu
    Private Sub AnimationPendu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        EtiPendu.Refresh()
        GradientAngle = GradientAngle + 1
    End Sub
    Private Sub Rafraichisement(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        Using LePinceau As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height), Color.White, Color.Red, Drawing2D.LinearGradientMode.Vertical), LaPolice As New Font("Calibri", 36, FontStyle.Bold)
            LePinceau.RotateTransform(GradientAngle)
            e.Graphics.DrawString("Fériés", LaPolice, LePinceau, 0, 0)
        End Using

        e.Graphics.RotateTransform(-90)
    End Sub
    'change
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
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
    Private Sub FrmFerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub
    'Premier caractère
    Private Sub LePremierCaractèreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LePremierCaractèreToolStripMenuItem.Click
        Update_Case(VbStrConv.ProperCase)
    End Sub
    'Totalité
    Private Sub TotalitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalitéToolStripMenuItem.Click
        Update_Case(VbStrConv.Uppercase)
    End Sub
    ' Rewrites the label of every listed holiday (the current search filter applies) in the given case.
    Private Sub Update_Case(ByVal Conversion As VbStrConv)
        Me.Cursor = Cursors.WaitCursor
        Try
            For i As Integer = 0 To TblFeriesDataGridView.Rows.Count - 1
                Dim LibFerie As String = CStr(TblFeriesDataGridView.Rows.Item(i).Cells(2).Value & "")
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Update TblFeries set LIB_FERIE=? where COD_FERIE=? and ANNEE=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@LIB_FERIE", StrConv(LibFerie, Conversion))
                    .Parameters.AddWithValue("@COD_FERIE", CStr(TblFeriesDataGridView.Rows.Item(i).Cells(0).Value))
                    .Parameters.AddWithValue("@ANNEE", CStr(TblFeriesDataGridView.Rows.Item(i).Cells(1).Value))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            Next i
        Catch ex As Exception
            mycommand.Parameters.Clear()
            MsgBox(ex.Message, vbCritical, My.Application.Info.Title)
        End Try
        'reload
        Load_Data()
        'clear
        TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
        Me.Cursor = Cursors.Default
    End Sub

End Class
