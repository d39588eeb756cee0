' Lets the user pick an .mdb file and a date range before an import. The file path is kept in
' application settings, and the two dates are exposed as short-date strings in shared fields.
' Validate sets MainMenu.blCheck to True and Exit sets it to False; both then close the form.
' Because FormClosing rewrites both date strings, callers can read sDate1 and sDate2 after the
' dialog closes, whichever way it was closed.
Imports System.IO

Public Class FrmImportFromMdb

    ''' <summary>
    ''' Shared, so the values stay readable after the form instance is closed. Their format follows
    ''' the current culture's short date pattern.
    ''' </summary>
    Public Shared sDate1 As String
    Public Shared sDate2 As String

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        MainMenu.blCheck = True
        sDate1 = DTP1.Value.ToShortDateString
        sDate2 = DTP2.Value.ToShortDateString
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        MainMenu.blCheck = False
        sDate1 = DTP1.Value.ToShortDateString
        sDate2 = DTP2.Value.ToShortDateString
        Me.Close()
    End Sub

    Private Sub FrmImportFromMdb_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        sDate1 = DTP1.Value.ToShortDateString
        sDate2 = DTP2.Value.ToShortDateString
    End Sub

    Private Sub FrmImportFromMdb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtFilename.Text = My.Settings.str_mdb_att
        ' The default range spans four calendar days; opened on the 10th, it runs from the 7th to
        ' the 10th.
        DTP1.Value = Today.AddDays(-3)
        DTP2.Value = Today
        DeletePntCheckBox.Checked = False
    End Sub

    Private Sub BtnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFile.Click
        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog
        If Not TxtFilename.Text = Nothing Then OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(TxtFilename.Text)
        OpenFileDialog1.Title = "Ajouter un fichier mdb"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Fichiers mdb (*.mdb)|*.mdb"
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                ' ClassCon.myImportFile is updated only when a file is picked here, not when the
                ' path is restored from settings at load.
                ClassCon.myImportFile = OpenFileDialog1.FileName
                Dim myFile As New FileInfo(OpenFileDialog1.FileName)
                TxtFilename.Text = OpenFileDialog1.FileName
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            End Try
        End If

    End Sub

    Private Sub TxtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilename.TextChanged
        ' Runs on every keystroke and on the assignment in Load, saving the settings each time.
        My.Settings.str_mdb_att = TxtFilename.Text
        My.Settings.Save()
    End Sub

End Class
