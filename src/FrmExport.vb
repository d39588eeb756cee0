''' <summary>
''' Exports the rows of MainMenu.lvLogs either as a '#'-separated text file in a chosen folder or as
''' an Excel workbook built through COM interop. The export folder is kept in
''' My.Settings.str_path_export. It is loaded into the text box when the form loads, and every edit
''' to the box saves it and toggles the validate button. Both exports write the same six source
''' columns (0, 1, 2, 5, 6, 7) of each row, in list order. The Excel export copies the rows first,
''' reports progress for each row, and releases its COM objects after quitting Excel.
''' </summary>
Public Class FrmExport

    Private Sub TxtExportEmplacement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtExportEmplacement.TextChanged
        ' The path is saved on every keystroke, so the last typed value persists even without
        ' exporting. An empty box compares equal to Nothing here, which disables validation.
        My.Settings.str_path_export = TxtExportEmplacement.Text
        My.Settings.Save()
        If TxtExportEmplacement.Text = Nothing Then
            BtnValider.Enabled = False
        Else
            BtnValider.Enabled = True
        End If
    End Sub

    Private Sub BtnEmplacement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmplacement.Click
        Dim fbd As New FolderBrowserDialog
        ' Only an OK result changes the path, and assigning it raises TextChanged, which saves it.
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            TxtExportEmplacement.Text = fbd.SelectedPath
        End If
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        ' Nothing is written when the list is empty, which also keeps the last-item index below
        ' from being -1.
        If MainMenu.lvLogs.Items.Count = 0 Then
            MessageBox.Show("Pas de pointages", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Me.Cursor = Cursors.WaitCursor

            Try
                ' The name follows this layout: folder\PNT-company label-year.MM.DD-last row's
                ' first column padded to 2-row count padded to 5-HH.MM.SS.log. For example, 7 rows
                ' whose last row text is "3" give "-03-00007-" in the middle. The full path is
                ' also stored in ClassCon.myExportFile.
                ClassCon.myExportFile = TxtExportEmplacement.Text & "\" & "PNT" & "-" & MainMenu.LblCompany.Text & "-" & Today.Year & "." & Today.Month.ToString.PadLeft(2, "0") & "." & Today.Day.ToString.PadLeft(2, "0") & "-" & MainMenu.lvLogs.Items(MainMenu.lvLogs.Items.Count - 1).Text.PadLeft(2, "0") & "-" & MainMenu.lvLogs.Items.Count.ToString.PadLeft(5, "0") & "-" & TimeOfDay.Hour.ToString.PadLeft(2, "0") & "." & TimeOfDay.Minute.ToString.PadLeft(2, "0") & "." & TimeOfDay.Second.ToString.PadLeft(2, "0") & ".log"
                Dim fic As New IO.StreamWriter(ClassCon.myExportFile)
                For Each lvw As ListViewItem In MainMenu.lvLogs.Items
                    ' Uses the same six columns as the Excel export's ColNumbers, joined by '#'. A
                    ' row with fewer than eight subitems raises an exception that ends in the
                    ' Catch.
                    fic.WriteLine(lvw.Text & "#" & lvw.SubItems(1).Text & "#" & lvw.SubItems(2).Text & "#" & lvw.SubItems(5).Text & "#" & lvw.SubItems(6).Text & "#" & lvw.SubItems(7).Text)
                Next
                fic.Close()
                Me.Cursor = Cursors.Default
                MessageBox.Show("Pointages exportés avec succès", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
            ' Resets the cursor after both success and failure, since the Catch does not.
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            ' Errors from SaveMemory are ignored, so activating or leaving the form never shows
            ' one.
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Releases the runtime's COM reference to obj and then forces a garbage collection. A failing
    ''' release is ignored.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub LinkExportToExcel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkExportToExcel.LinkClicked
        If MainMenu.lvLogs.Items.Count = 0 Then
            MessageBox.Show("Pas de pointages", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim lvw As New ListView
            Dim fichier As New SaveFileDialog
            fichier.Title = "Save Excel File"
            fichier.Filter = "Excel files (*.xlsx)|*.xlsx|Excel Files (*.xls)|*.xls"
            fichier.InitialDirectory = TxtExportEmplacement.Text
            fichier.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so the export stops before any control is
            ' disabled.
            If fichier.FileName = "" Then
                Exit Sub 'On a même pas rentré une entrée (ou cliqué sur annuler)
            End If

            Me.Cursor = Cursors.WaitCursor
            ' These controls stay disabled during the export and are re-enabled in both the
            ' success and Catch branches.
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            LinkExportToExcel.Enabled = False

            Try
                For Each lv As ListViewItem In MainMenu.lvLogs.Items
                    ' Rows are cloned into a detached ListView, so the export reads copies rather
                    ' than MainMenu's items.
                    lvw.Items.Add(lv.Clone)
                Next

                LblProgressCalendar.Text = "0" & "/" & lvw.Items.Count & " " & "Ligne(s)"

                Dim app As New Microsoft.Office.Interop.Excel.ApplicationClass
                app.Workbooks.Add()
                Dim Workbook As Microsoft.Office.Interop.Excel.Workbook = app.ActiveWorkbook
                Dim Worksheet As Microsoft.Office.Interop.Excel.Worksheet = Workbook.ActiveSheet
                Dim Ligne As Integer = 1
                Dim Cols As Integer = 1
                Dim ColNumbers As Integer() = New Integer() _
                                         {0, _
                                          1, _
                                          2, _
                                          5, _
                                          6, _
                                          7}

                ' Ligne is the 1-based worksheet row, and Cols walks 1 to 6 across ColNumbers,
                ' resetting after each row.
                For Each lv As ListViewItem In lvw.Items
                    For Each Colon As Integer In ColNumbers
                        Worksheet.Cells(Ligne, Cols) = lv.SubItems(Colon).Text
                        Cols = Cols + 1
                    Next
                    LblProgressCalendar.Text = Ligne & "/" & lvw.Items.Count & " " & "Ligne(s)"
                    ' Gives the percentage of rows done. For example, row 3 of 8 gives 37.5, which
                    ' CInt rounds to 38.
                    ProgressExcel.Value = CInt(Ligne / lvw.Items.Count * 100)
                    LblPercentProgress.Text = CStr(ProgressExcel.Value) & "%"
                    Ligne = Ligne + 1
                    Cols = 1
                Next

                'Ecriture du Workbook
                Workbook.SaveAs(Filename:=fichier.FileName)
                'Fermeture de tout
                app.Workbooks.Close()
                app.Quit()
                ' The worksheet and workbook are released before the application object that owns
                ' them.
                releaseObject(Worksheet)
                releaseObject(Workbook)
                releaseObject(app)

                GroupBox1.Enabled = True
                GroupBox2.Enabled = True
                LinkExportToExcel.Enabled = True
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                GroupBox1.Enabled = True
                GroupBox2.Enabled = True
                LinkExportToExcel.Enabled = True
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub FrmExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the text raises TextChanged, which saves the same value again and sets
        ' BtnValider's enabled state.
        TxtExportEmplacement.Text = My.Settings.str_path_export
    End Sub

End Class
