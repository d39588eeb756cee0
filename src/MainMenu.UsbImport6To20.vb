' Lets the user import a .dat punch-log file for any one of rows six to twenty of
' ListDevicesConnection, and puts the form back when BackgroundWorker20 finishes. Each
' LinkGeneralLogDataFromUSBn_LinkClicked handler copies row n-1 into the shared fields strIdCmp,
' strIdDev and strCountDev. It then runs ClassCon.Product_Activation and stops if ClassCon.BlCheck
' is True. Otherwise it asks for a file, stores its path in strUSBFile, resets the progress
' pictures and counters, and starts ImportUSBBackgroundWorker with argument 0.
' BackgroundWorker20_RunWorkerCompleted enables ToolStrip2 again, hides PnlLoading, and then
' either shows the error or calls Auto_Log_Data and may open ClassCon.myExportFile.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.IO.Ports
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread once the background work ends. The toolbar and panel come back however
    ''' the import ended; a failure is shown and stops the log and report.
    ''' </summary>
    Private Sub BackgroundWorker20_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker20.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            ' e.Error is set when the DoWork code threw. GetBaseException follows the
            ' InnerException chain to its end, so the box shows the deepest exception's message
            ' under the application title, not a wrapper's.
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        ' This call comes before the report check and is synchronous here, so it has returned
        ' before the export file is looked for.
        Auto_Log_Data()
        'Go to the choosen report
        If My.Settings.back_report = "back_report" Then
            ' Opens the report only when the setting matches and the export file is on disk, so a
            ' run that wrote no file opens nothing.
            If System.IO.File.Exists(ClassCon.myExportFile) Then Process.Start(ClassCon.myExportFile)
        End If
    End Sub

    ''' <summary>
    ''' Handles the sixth row, index 5. The fourteen handlers below differ from this one only in
    ''' that row index, so a change made here usually belongs in all fifteen.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB6_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Column 7 feeds strIdCmp, column 2 feeds strIdDev and column 8 feeds strCountDev. With
        ' fewer than six rows, Items(5) throws ArgumentOutOfRangeException here, before any field
        ' is set.
        strIdCmp = ListDevicesConnection.Items(5).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(5).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(5).SubItems(8).Text
        ' Repaints the form synchronously, so the window is redrawn before the activation check
        ' and the modal dialog take over.
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        ' When BlCheck is True the handler leaves here. The three fields already hold this row's
        ' values, but strCountDev has not been reduced yet.
        If ClassCon.BlCheck = True Then Exit Sub
        ' Lowers the count read from the cell by one, so a cell reading 10 leaves 9. The decrement
        ' comes before the dialog, so cancelling the dialog still leaves the reduced value in the
        ' field.
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        ' Lists only .dat files. RestoreDirectory puts the process's current directory back after
        ' the dialog closes, so picking a file elsewhere does not move relative paths.
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        ' Nothing below runs unless a file is confirmed. On Cancel, strUSBFile, the pictures and
        ' the labels keep their earlier values.
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            ' Reads the whole file on the UI thread only to count its lines, and blank lines count
            ' too, so a 250-line file reports 250. A file that cannot be read throws here, before
            ' the worker starts or the toolbar is disabled.
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            ' Pic1Loading and Pic1A receive the arrow and wait images while the second pair is
            ' cleared, so no state from an earlier run stays on screen.
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            ' Both counters restart at zero. The write counter keeps its done/total form as 0/0.
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            ' The 0 passed to RunWorkerAsync reaches DoWork as e.Argument. The toolbar is disabled
            ' and the panel shown only after RunWorkerAsync returns. If the worker is still busy,
            ' RunWorkerAsync throws InvalidOperationException and neither step happens.
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Seventh row, index 6, with the same steps as the sixth-row handler.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB7_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(6).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(6).SubItems(2).Text
        ' The count reaches the subtraction below as text from the cell. A non-numeric cell makes
        ' this assignment or the decrement throw InvalidCastException.
        strCountDev = ListDevicesConnection.Items(6).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            ' L is used only for the balloon message. The worker is started with 0, not with this
            ' count.
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Eighth row, index 7.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB8_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(7).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(7).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(7).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            ' The 100 is the timeout in milliseconds given to ShowBalloonTip. CStr turns the line
            ' count into text for the French message.
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Ninth row, index 8.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB9_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(8).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(8).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(8).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        ' Clearing FileName stops the dialog from pre-filling a name left over from an earlier use
        ' of the same settings.
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Tenth row, index 9.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB10_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(9).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(9).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(9).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        ' Worked case: a column-8 cell reading 1 leaves 0 in strCountDev at this point.
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Eleventh row, index 10.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB11_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(10).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(10).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(10).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        ' ShowDialog blocks this handler until the dialog closes, so the fields set above cannot
        ' change while it is open.
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Twelfth row, index 11.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB12_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(11).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(11).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(11).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The path is stored in the shared field before RunWorkerAsync, so it is already set
            ' when the worker starts.
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Thirteenth row, index 12.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB13_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(12).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(12).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(12).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        ' Only DialogResult.OK continues. Closing the dialog any other way ends the handler with
        ' no import started.
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Fourteenth row, index 13.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB14_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(13).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(13).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(13).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            ' The count is taken before the worker starts, so the balloon shows the file's line
            ' count as read at this moment.
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Fifteenth row, index 14.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB15_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(14).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(14).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(14).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        ' Product_Activation runs on every click, and its BlCheck result is read right after it,
        ' so a previous click's result does not decide this one.
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Sixteenth row, index 15.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB16_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(15).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(15).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(15).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' FileName holds the full path chosen in the dialog, not just the file name.
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Seventeenth row, index 16.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB17_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(16).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(16).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(16).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            ' PnlLoading stays visible until a RunWorkerCompleted handler hides it. In this
            ' document, only BackgroundWorker20's handler does.
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Eighteenth row, index 17.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB18_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(17).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(17).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(17).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            ' The entire file is loaded into memory as a string array to get Length, so very large
            ' files delay the UI before the import begins.
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Nineteenth row, index 18.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB19_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(18).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(18).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(18).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            ' The balloon is shown before the pictures and counters are reset, so the count is
            ' visible before the loading panel appears.
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub

    ''' <summary>
    ''' Twentieth row, index 19, the highest row any handler here reads. With fewer than twenty
    ''' rows, Items(19) throws before anything else runs.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB20_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(19).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(19).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(19).SubItems(8).Text
        Me.Refresh()
        'Check Compatibility
        ClassCon.Product_Activation()
        ' As in every handler here, an activation failure returns before the file dialog, so no
        ' import can start without passing this check.
        If ClassCon.BlCheck = True Then Exit Sub
        strCountDev -= 1
        'Browse File
        Dim Aq As New OpenFileDialog
        Aq.Title = "Ajouter un fichier dat"
        Aq.FileName = ""
        Aq.Filter = "Fichiers dat (*.dat)|*.dat"
        Aq.RestoreDirectory = True
        If Aq.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = Aq.FileName
            Dim L = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & CStr(L), ToolTipIcon.Info)
            'Arrange Minimize
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            LblReadCount.Text = "0 ligne(s)"
            LblWriteCount.Text = "0/0 ligne(s)"
            'Invoke Import Log Data From USB
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            'Arrange Loading
            ToolStrip2.Enabled = False
            ' Showing the panel is the last step. Any exception earlier in the handler leaves the
            ' form with the toolbar still enabled and no panel.
            PnlLoading.Show()
        End If
    End Sub

End Class
