' Handles the main window's menu clicks, link clicks and a few window events by opening other
' forms as modal dialogs, starting external programs or web pages, or printing PrintDocument1.
' Several handlers use My.Settings.plat_form (0, 1 or 2), and sometimes
' My.Settings.upgrade_reports, to choose which version of a time-record or report form to open.
' ShowDialog blocks until the opened form closes, so anything after it, such as restoring the
' cursor or reading Checker, runs only after the user is done. Handlers that start processes or
' print catch exceptions and show the message in a critical box titled with the application title.
Imports System
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Text.RegularExpressions.MatchCollection
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        FrmMotif.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        FrmFerie.ShowDialog()
    End Sub


    Private Sub LinkActivate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkActivate.LinkClicked
        FrmActivation.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem42.Click
        Try
            ' The form-level PrintDialog1 is bound to the shared PrintDocument1, so the printer
            ' chosen in the dialog applies to that document. Printing starts only when the user
            ' confirms with OK. Exceptions from the dialog or from printing are shown rather than
            ' thrown.
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub ToolStripMenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem43.Click
        Try
            Dim dlgRes As DialogResult
            ' A local PrintDialog hides the form-level PrintDialog1 inside this method. Its result
            ' is stored in dlgRes before the test, and the same shared PrintDocument1 is printed
            ' on OK.
            Dim PrintDialog1 As New PrintDialog
            PrintDialog1.Document = PrintDocument1
            dlgRes = PrintDialog1.ShowDialog

            If dlgRes = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub ToolStripMenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem50.Click


        ' The window caption is compared with the application title. An exact match opens
        ' FrmCheckUpdates, and any other caption, including the title with extra text added, opens
        ' FrmDownloader.
        If Me.Text = My.Application.Info.Title Then
            FrmCheckUpdates.ShowDialog()
        Else
            FrmDownloader.ShowDialog()
        End If


    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        FrmChangePass.ShowDialog()
    End Sub

    Private Sub AdministrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministrationToolStripMenuItem.Click


        FrmConnectionAdmin.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem51.Click
        Try
            ' The address is handed to the shell, which opens it with the default handler. If no
            ' handler can start it, the exception message is shown.
            Process.Start("https://files.example/redir?resid=000000")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Try
            ' The online guide is opened only when a network is available and a ping to a public
            ' search host answers. AndAlso skips the ping entirely when no network is present. In
            ' every other case the guide is opened from the PDF in the application's base
            ' directory.
            If My.Computer.Network.IsAvailable AndAlso My.Computer.Network.Ping("www.bing.com") Then
                Dim strURL As String = "http://docs.example/backapp/Documents/StaffManager-GUIDE.pdf"
                Process.Start(strURL)
            Else
                Dim strURL As String = AppDomain.CurrentDomain.BaseDirectory & "PRITENO.StaffManager-GUIDE.pdf"
                Process.Start(strURL)
            End If
        Catch ex As Exception
        End Try


    End Sub

    Private Sub MicrosoftOfficeWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftOfficeWordToolStripMenuItem.Click
        Try
            ' The program is started by its executable name alone, so the shell must be able to
            ' resolve it. If it cannot, the error text is shown. The other Office, Notepad and
            ' command-prompt launchers below follow the same pattern.
            Process.Start("winword.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub MicrosoftOfficeExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftOfficeExcelToolStripMenuItem.Click
        Try
            Process.Start("excel.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub MicrosoftOfficeAccessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftOfficeAccessToolStripMenuItem.Click
        Try
            Process.Start("msaccess.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub MicrosoftOfficePowerPointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftOfficePowerPointToolStripMenuItem.Click
        Try
            Process.Start("Powerpnt.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub MicrosoftOfficeOutLookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicrosoftOfficeOutLookToolStripMenuItem.Click
        Try
            Process.Start("outlook.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BlocnoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlocnoteToolStripMenuItem.Click
        Try
            Process.Start("notepad.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub InviteDeCommandeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InviteDeCommandeToolStripMenuItem.Click
        Try
            Process.Start("cmd.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        calculatrices.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        FrmCalendar.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Try
            Process.Start("http://www.bing.com/")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CPUInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPUInformationToolStripMenuItem.Click
        ' The wait cursor is set before the modal dialog opens and is restored only after it
        ' closes, because ShowDialog blocks. Refresh then repaints the main window once the dialog
        ' is gone.
        Me.Cursor = Cursors.WaitCursor
        CPUInfos.ShowDialog()
        Me.Cursor = Cursors.Default
        Me.Refresh()

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        FrmGeneralSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler serves both the menu item and LinkLabel1, so either one opens FrmAlimentationDB
    ''' with the same cursor handling.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click, LinkLabel1.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        FrmAlimentationDB.ShowDialog()
        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        FrmInitialCalendar.ShowDialog()
    End Sub

    ''' <summary>
    ''' Because this handles both Activated and Deactivate, Reduce_RAM_Memory.SaveMemory runs each
    ''' time the main window gains or loses focus. Any exception from it is ignored, so a focus
    ''' change never shows an error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Call Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub lvLogs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLogs.DoubleClick
        ' Only platform 0 responds to a double-click on the log list. On any other plat_form value
        ' nothing happens.
        If My.Settings.plat_form = 0 Then
            Try
                If lvLogs.Items.Count <> 0 Then
                    ' The row used is the first selected index. If nothing is selected,
                    ' SelectedIndices(0) throws and the empty Catch ignores the click.
                    ' ClassCon.bl_pers is already True while FrmPersonnel loads, because it is set
                    ' before the dialog is shown.
                    If lvLogs.Items(lvLogs.SelectedIndices(0)).SubItems(1).Text() <> vbNullString Then
                        ClassCon.bl_pers = True
                        FrmPersonnel.ShowDialog()
                    Else
                    End If

                End If
            Catch ex As Exception

            End Try

        End If

    End Sub
    Private Sub ÀProposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÀProposToolStripMenuItem.Click
        FrmAbout.ShowDialog()
    End Sub

    Private Sub ShiftsDeTravailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftsDeTravailToolStripMenuItem.Click
        FrmShift.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        FrmPrivilege.ShowDialog()
    End Sub
    Private Sub CmdPointages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPointages.Click
        ' The branches cover plat_form values 0, 1 and 2 only. Any other value opens nothing.
        If My.Settings.plat_form = 0 Then
            ' On platform 0, any text in upgrade_reports selects the shift form. For example, an
            ' empty upgrade_reports opens FrmPointagesBrut, while any non-empty value opens
            ' FrmPointagesBrutShift.
            If My.Settings.upgrade_reports = "" Then
                FrmPointagesBrut.ShowDialog()
            Else
                FrmPointagesBrutShift.ShowDialog()
            End If
        ElseIf My.Settings.plat_form = 1 Then
            ' Opening the platform 1 form can raise a database error. When the message contains
            ' the Oracle code ORA-00942, a fixed French text replaces it. Any other error shows
            ' its own message.
            Try
                'pointage priteno
                FrmPointagesBrutPriteno.ShowDialog()
            Catch ex As Exception
                If ex.Message.Contains("ORA-00942") Then
                    MsgBox("Table ou vue inexistante,Il ne faut pas hésiter à demander de l'aide technique,Merci", MsgBoxStyle.Critical, My.Application.Info.Title)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                End If
            End Try
        ElseIf My.Settings.plat_form = 2 Then
            ' Platform 2 uses the same error handling as platform 1, but opens
            ' FrmPointagesBrutSolleRel instead.
            Try
                FrmPointagesBrutSolleRel.ShowDialog()
            Catch ex As Exception
                If ex.Message.Contains("ORA-00942") Then
                    MsgBox("Table ou vue inexistante,Il ne faut pas hésiter à demander de l'aide technique,Merci", MsgBoxStyle.Critical, My.Application.Info.Title)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                End If
            End Try
        End If


    End Sub

    Private Sub CmdPointagesBrut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPointagesBrut.Click
        ' Unlike CmdPointages, this handler ignores upgrade_reports, and on platform 2 it opens
        ' nothing.
        If My.Settings.plat_form = 0 Then
            FrmPointagesBrut.ShowDialog()
        ElseIf My.Settings.plat_form = 1 Then
            Try
                'pointage priteno
                FrmPointagesBrutPriteno.ShowDialog()
            Catch ex As Exception
                If ex.Message.Contains("ORA-00942") Then
                    MsgBox("Table ou vue inexistante,Il ne faut pas hésiter à demander de l'aide technique,Merci", MsgBoxStyle.Critical, My.Application.Info.Title)
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                End If
            End Try
        ElseIf My.Settings.plat_form = 2 Then
        End If


    End Sub

    Private Sub MainMenu_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Columns 3 and 4 split any extra list width equally. The halved difference is a Double,
        ' and it is rounded to even when stored in the Integer width. Example: strLvWidth 600,
        ' lvLogs width 801, strWidthNomPers 150 and strWidthSrv 120 give 250.5 and 220.5, which
        ' are stored as 250 and 220.
        If lvLogs.Width > strLvWidth Then
            lvLogs.Columns(3).Width = strWidthNomPers + (lvLogs.Width - strLvWidth) / 2
            lvLogs.Columns(4).Width = strWidthSrv + (lvLogs.Width - strLvWidth) / 2
        ElseIf lvLogs.Width = strLvWidth Then
            lvLogs.Columns(3).Width = strWidthNomPers
            lvLogs.Columns(4).Width = strWidthSrv
        End If
    End Sub
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        FrmUpdatePresence.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        FrmValidationPnt.ShowDialog()
    End Sub
    Private Sub ExporterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExporterToolStripMenuItem.Click
        FrmExport.ShowDialog()
    End Sub

    Private Sub ImporterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImporterToolStripMenuItem.Click
        FrmImport.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click


        FrmConnection.ShowDialog()
        ' Checker is read only after FrmConnection closes, so its value at that moment decides the
        ' outcome. FrmManualPnt opens only when Checker is True; otherwise nothing more is shown.
        If Checker = False Then

        Else
            FrmManualPnt.ShowDialog()
        End If

    End Sub

    Private Sub FicheIndividuelleDePointageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FicheIndividuelleDePointageToolStripMenuItem.Click
        ' The individual sheet uses the same choice as CmdPointages: on platform 0,
        ' upgrade_reports picks the basic or shift filter form, and platform 1 has its own form.
        ' Platform 2 and any other value open nothing.
        If My.Settings.plat_form = 0 Then
            If My.Settings.upgrade_reports = "" Then
                FrmFilterReportIndivPnt.ShowDialog()
            Else
                FrmFilterReportIndivPntShift.ShowDialog()
            End If
        ElseIf My.Settings.plat_form = 1 Then
            FrmFilterReportIndivPntPriteno.ShowDialog()
        ElseIf My.Settings.plat_form = 2 Then
        End If

    End Sub
    Private Sub FichecollectivedepointageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichecollectivedepointageToolStripMenuItem.Click
        ' The collective sheet always opens the shift filter form, whatever plat_form or
        ' upgrade_reports hold.
        FrmFilterReportCollectPntShift.ShowDialog()
    End Sub

    Private Sub BordereauMensuelDePrésenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BordereauMensuelDePrésenceToolStripMenuItem.Click
        FrmFilterReportBordereauMensuel.ShowDialog()

    End Sub
    Private Sub RécapitulatifMensuelDePrésenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RécapitulatifMensuelDePrésenceToolStripMenuItem.Click
        FrmFilterReportRecapMensuel.ShowDialog()
    End Sub

    Private Sub RapportDétailléDePonctualitéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RapportDétailléDePonctualitéToolStripMenuItem.Click
        FrmPointagesPunctuality.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        FrmDatabase.ShowDialog()

    End Sub
End Class
