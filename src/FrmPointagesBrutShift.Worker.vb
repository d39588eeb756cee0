' Handles the end of the background fetch of raw time records for the shift form and the two
' bulk-update buttons. DoWork runs on the worker thread. It makes a short pause, calls
' Get_Pointages, then waits half a second. RunWorkerCompleted then sorts and filters
' V_PointBrutBindingSource from the combo boxes and, unless the worker failed, refills V_PointBrut
' from its table adapter. It then unlocks the inputs again. Both update buttons refuse to open
' their dialog while the grid is empty.
Partial Public Class FrmPointagesBrutShift
    Inherits System.Windows.Forms.Form

    ''************************************************************************************************
    '''PROCEDURE PERMETTANT DE LANCER LA RECUPERATION DES POINTAGES EN ARRIERE PLAN DU PROGRAMME
    '''
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Do a time-consuming piece of work on a separate thread here...
        Dim worker As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        BackgroundProcessLogicMethod(worker)

        ' Get_Pointages runs on the worker thread, so any exception it throws ends DoWork and
        ' reaches RunWorkerCompleted as e.Error instead of crashing the form.
        Call Get_Pointages()
        ' This pause delays the completion handler, and so the unlocking of the inputs, by half a
        ' second after the fetch returns.
        System.Threading.Thread.Sleep(500)
    End Sub
    Public Function BackgroundProcessLogicMethod(ByVal bw As System.ComponentModel.BackgroundWorker) As Short

        System.Threading.Thread.Sleep(1)
        Return 0
    End Function
    ''*
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim str_sort As String
        Dim str_order As String

        ''AFFICHER CHOIX TRIAGE
        If CmbSort.SelectedIndex = 0 Then
            ' Each named column is followed by jour, so rows for the same key stay in day order.
            ' The fallback sorts on jour alone.
            str_sort = "mat_pers,jour"
        ElseIf CmbSort.SelectedIndex = 1 Then
            str_sort = "nom_pers,jour"
        ElseIf CmbSort.SelectedIndex = 2 Then
            str_sort = "lib_dep,jour"
        ElseIf CmbSort.SelectedIndex = 3 Then
            str_sort = "lib_srv,jour"
        Else
            str_sort = "jour"
        End If
        ''AFFICHER ORDRE TRIAGE
        If CmbSortType.SelectedIndex = 0 Then
            str_order = "ASC"
        Else
            str_order = "DESC"
        End If

        ' Example: index 1 with descending gives "nom_pers DESC,jour DESC"; the direction word
        ' applies to every sort column.
        V_PointBrutBindingSource.Sort = str_sort.Replace(",", " " & str_order & ",") & " " & str_order
        ' The selected company value is placed between single quotes, so cod_soc is compared as
        ' text.
        V_PointBrutBindingSource.Filter = "cod_soc='" & CmbCompany.SelectedValue & "'"

        ' On failure the table is emptied so the grid shows no leftover rows, and Fill is skipped
        ' so the error is reported only once.
        If e.Error IsNot Nothing Then
            Me.EnrollPntDataSet.V_PointBrut.Clear()
            MsgBox(e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.Title)
        Else
            Me.V_PointBrutTableAdapter.Fill(Me.EnrollPntDataSet.V_PointBrut)      'remplir tableau
        End If


        ' RowCount is read after the filter and fill, so printing is allowed only when at least
        ' one row is visible.
        If Me.V_PointBrutDataGridView.RowCount <= 0 Then
            Me.CmdPrint.Enabled = False
        Else
            Me.CmdPrint.Enabled = True
        End If

        Me.DTP1.Enabled = True
        Me.DTP2.Enabled = True
        Me.CmbSort.Enabled = True
        Me.CmbSortType.Enabled = True

        ''
        If CheckBox1.Checked = False Then
            Me.CmbDepartement.Enabled = True
        End If
        If CheckBox3.Checked = False Then
            Me.CmbPersonnel.Enabled = True
        End If

        Me.Pnl1.Enabled = True
        Me.BtnTotalUpdateMotif.Enabled = True
        Me.BtnTotalUpdateShift.Enabled = True

        Me.ProgressBar1.Style = ProgressBarStyle.Blocks

    End Sub


    Private Sub BtnTotalUpdateMotif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTotalUpdateMotif.Click
        ' Both update dialogs are opened only when the grid holds rows. Otherwise a warning is
        ' shown and nothing opens.
        If Me.V_PointBrutDataGridView.Rows.Count = 0 Then
            MsgBox("Pas de données à modifier", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmTotalUpdateMotif.ShowDialog()
    End Sub
    Private Sub BtnTotalUpdateShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTotalUpdateShift.Click
        If Me.V_PointBrutDataGridView.Rows.Count = 0 Then
            MsgBox("Pas de données à modifier", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            Exit Sub
        End If
        FrmTotalUpdateShift.ShowDialog()
    End Sub
End Class
