' Builds, for one company and year, a day-by-day work calendar for active personnel and writes it
' to TblCalendar. BtnCheck_Click loads the active staff through Read_Personnel and keeps only
' those with no 1 January row for the chosen year. BtnInitial_Click then starts BackgroundWorker1,
' whose DoWork runs Init_Calendar off the UI thread. Init_Calendar expands each listed employee
' into one row per day, inserts all rows, and reports progress to the labels, bars and taskbar
' through Invoke. All queries share mycommand, sqlcon and SQLread, so each reader is closed before
' the command is reused.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Threading
Imports System.Threading.Thread
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Dialogs

Public Class FrmInitialCalendar

    ''' <summary>
    ''' Read once when the form is created. Every taskbar call below is guarded by Major &gt; 6, or
    ''' 6.1 and up, which is Windows 7 or later.
    ''' </summary>
    Dim osVer As Version = System.Environment.OSVersion.Version
    ''' <summary>
    ''' cntCount1 counts the employees expanded and cntCount2 the rows inserted. Init_Calendar
    ''' resets both at its start, so a second run begins at 0.
    ''' </summary>
    Dim cntCount1, cntCount2 As Integer
    ''' <summary>
    ''' Company code written as the first column of every calendar row. It is kept equal to
    ''' LblCodSoc.Text by the Shown and TextChanged handlers.
    ''' </summary>
    Dim strCompany As String = Nothing

    ''' <summary>
    ''' Refills LVPers with the company's active staff, one item per row. The five columns become
    ''' sub-items 0 to 4 (matricule, name, service, day off, shift), the indexes Init_Calendar
    ''' reads. It leaves SQLread closed and mycommand's parameters cleared.
    ''' </summary>
    Public Sub Read_Personnel()

        With mycommand
            .Connection = sqlcon
            .CommandText = "select MAT_PERS,NOM_PERS,LIB_SRV,DAYOFF,COD_SHIFT from V_PERS where COD_SOC=? and activ_prv='Oui'"
            .Parameters.Clear()
            ' OleDb binds ? markers by position, so the order of the AddWithValue calls must match
            ' the order of the markers in the text.
            .Parameters.AddWithValue("?", LblCodSoc.Text)
        End With

        SQLread = mycommand.ExecuteReader
        mycommand.Parameters.Clear()
        LVPers.Items.Clear()

        While SQLread.Read
            With Me.LVPers
                .Items.Add(SQLread(0).ToString)
                With .Items(.Items.Count - 1).SubItems
                    .Add(SQLread(1).ToString)
                    .Add(SQLread(2).ToString)
                    .Add(SQLread(3).ToString)
                    .Add(SQLread(4).ToString)
                End With
            End With
        End While
        SQLread.Close()

    End Sub

    ''' <summary>
    ''' Keeps in LVPers only the employees who have no TblCalendar row for 1 January of TxtYear. It
    ''' enables BtnInitial only when at least one employee is left.
    ''' </summary>
    Private Sub BtnCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCheck.Click

        Read_Personnel()

        ' A copy of the list is walked, as item.Remove() below changes LVPers.Items (Mono's
        ' enumerator would skip the item after a removed one).
        For Each item As ListViewItem In LVPers.Items.Cast(Of ListViewItem).ToArray()

            With mycommand
                .Connection = sqlcon
                ' COD_JOUR is the year followed by the three-digit day of the year, so 2024 gives
                ' 2024001, the 1 January row. The year is joined into the text, not bound.
                .CommandText = "select COUNT(MAT_PERS) from TblCalendar where COD_SOC=? and MAT_PERS=? AND COD_JOUR=" & TxtYear.Text & "001"
                .Parameters.Clear()
                .Parameters.AddWithValue("?", LblCodSoc.Text)
                .Parameters.AddWithValue("?", item.SubItems(0).Text)
            End With

            SQLread = mycommand.ExecuteReader
            mycommand.Parameters.Clear()
            While SQLread.Read

                ' COUNT returns a single row. Any count other than 0 means the employee already
                ' has that row, so the employee is dropped from the list.
                If Not SQLread(0).ToString = "0" Then
                    item.Remove()
                End If
            End While

            SQLread.Close()
        Next

        GroupBox1.Text = "Liste des personnels sans calendrier en " & TxtYear.Text & " (" & LVPers.Items.Count & ")"

        If LVPers.Items.Count = 0 Then
            BtnInitial.Enabled = False
        Else
            BtnInitial.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Resets the form to its idle state: empty list, loading panel hidden, and BtnInitial disabled
    ''' until BtnCheck_Click finds employees to process.
    ''' </summary>
    Private Sub FrmInitialCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        TxtYear.Value = Today.Year
        LVPers.Items.Clear()
        LblProgressPers.Hide()
        PnlLoading.Hide()
        BtnDeleteCalender.Show()
        BtnCheck.Show()
        BtnInitial.Show()

        PicLoading.Image = Nothing
        GroupBox1.Text = "Liste des personnels sans calendrier"
        BtnInitial.Enabled = False

        ' Index 0 is January. Init_Calendar turns SelectedIndex + 1 into the first month to fill.
        CmbMonth.SelectedIndex = 0

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim bworker As New BackgroundWorker
        BackgroundProcessLogicMethod(bworker)
        ' The whole initialisation runs on the worker thread. RunWorkerCompleted then switches the
        ' animation to the done image, or shows the error that ended the run.
        Init_Calendar()
    End Sub

    Function BackgroundProcessLogicMethod(ByVal bw As BackgroundWorker) As Short
        Thread.Sleep(1)
        Return 0
    End Function

    ''' <summary>
    ''' Runs on the UI thread after Init_Calendar returns or throws. GetBaseException shows the
    ''' innermost exception's message.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            PicLoading.Image = Nothing
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        PicLoading.Image = My.Resources.ok_img
    End Sub

    ''' <summary>
    ''' Runs on the worker thread in two phases. First, every employee in LVPers is expanded into
    ''' day rows in LVTemp, with one TblFeries query per row; then each row is inserted into
    ''' TblCalendar. The taskbar shows 0 to 50 for the first phase and 50 to 100 for the second.
    ''' </summary>
    Sub Init_Calendar()

        If osVer.Major > 6 OrElse (osVer.Major = 6 AndAlso osVer.Minor >= 1) Then
            TaskbarManager.Instance.SetOverlayIcon(Me.Icon, "Alimentation de la base de données")
        End If

        ' LVTemp holds every row to insert, and nothing is written until all employees have been
        ' expanded. The insert count is therefore known before the first insert.
        ' A plain list (named .Items as the code below reads it), not a ListView: Mono's ListView
        ' laid itself out again at each Add, measuring every row's text through GDI+ on this thread,
        ' slower with each row.
        Dim LVTemp = New With {.Items = New List(Of ListViewItem)}

        ' The form's controls belong to the UI thread (Mono's GDI+ and X are not thread safe: set
        ' from here while that thread painted them, they corrupted the heap): the worker hands only
        ' their changes over with Invoke; its own queries between two leave that thread time to paint.
        Invoke(New Action(Sub()
        BtnDeleteCalender.Hide()
        BtnCheck.Hide()
        BtnInitial.Hide()

        cntCount1 = 0
        cntCount2 = 0
        LblProgressCalendar.Text = "0/" & LVPers.Items.Count & " Personnel(s)"
        ' LVTemp was just created and is still empty, so this shows 0/0 until the first row is
        ' added.
        LblProgressInsert.Text = "0/" & LVTemp.Items.Count & " Ligne(s)"

        ProgressCalendar.Value = 0
        ProgressInsert.Value = 0
        LblPercentCalendar.Text = "0%"
        LblPercentInsert.Text = "0%"

        PicLoading.Image = My.Resources.animate_alimentation
        End Sub))

        LVTemp.Items.Clear()

        For Each Item As ListViewItem In Me.LVPers.Items

            ''''''''''''''''''''''''''''' Initialisation du calendar '''''''''''''''''''''''''''''

            ' Not DefaultWorkingsHours
            If Not Item.SubItems(0).Text = Nothing Then
                ' From the first day of the chosen month to 31 December of the year.
                Dim Start As Date = New Date(CInt(TxtYear.Text), CmbMonth.SelectedIndex + 1, 1)
                ' Example: year 2023 with March chosen (index 2) runs from 1 March to 31 December,
                ' 306 days, so 306 rows for that employee. January gives the whole year, 365 or
                ' 366 rows.
                Dim Last As Date = New Date(CInt(TxtYear.Text), 12, 31)
                While Start <= Last

                    With LVTemp
                        .Items.Add(New ListViewItem(strCompany))
                        With .Items(.Items.Count - 1).SubItems
                            ' The matricule is left-padded with zeros to
                            ' My.Settings.matricule_length, so with a length of 6, 42 becomes
                            ' 000042.
                            .Add(Item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0"))
                            ' The date is stored as text in the sub-item; the insert phase parses
                            ' it back with CDate.
                            .Add(Start.Date)

                            Dim Motif As String = "PR"
                            Dim Num_day_week As String = "0"

                            ' The French day-off name maps to the DayOfWeek number, Sunday 0 to
                            ' Saturday 6. A name that matches none leaves 0, so Sunday becomes the
                            ' rest day. Example: Vendredi gives 5, so every Friday gets RH instead
                            ' of PR.
                            If Item.SubItems(3).Text = "Dimanche" Then Num_day_week = "0"
                            If Item.SubItems(3).Text = "Lundi" Then Num_day_week = "1"
                            If Item.SubItems(3).Text = "Mardi" Then Num_day_week = "2"
                            If Item.SubItems(3).Text = "Mercredi" Then Num_day_week = "3"
                            If Item.SubItems(3).Text = "Jeudi" Then Num_day_week = "4"
                            If Item.SubItems(3).Text = "Vendredi" Then Num_day_week = "5"
                            If Item.SubItems(3).Text = "Samedi" Then Num_day_week = "6"
                            If Start.Date.DayOfWeek = Num_day_week Then Motif = "RH"

                            ' Same year-and-day code as in TblCalendar: 5 February 2024 is day 36,
                            ' giving 2024036.
                            Dim Cod_Jour As Integer = CInt(Start.Date.Year & Start.Date.DayOfYear.ToString.PadLeft(3, "0"))

                            ' Holidays
                            With mycommand
                                .Connection = sqlcon
                                ' Checked after the day-off test, so a holiday falling on the rest
                                ' day ends up as JF.
                                .CommandText = "select count('x') from TblFeries where cod_jour=" & Cod_Jour
                            End With

                            SQLread = mycommand.ExecuteReader
                            While SQLread.Read
                                If Not SQLread(0).ToString = 0 Then Motif = "JF"
                            End While
                            SQLread.Close()

                            .Add(Motif)
                            .Add(Item.SubItems(4).Text)

                        End With
                    End With

                    ' Invoke blocks until the UI thread has run the update, so Start and Item are
                    ' read before the loop changes them.
                    Invoke(New Action(Sub()
                    LblProgressInsert.Text = "0/" & LVTemp.Items.Count & " Ligne(s)"
                    LblProgressPers.Text = "Calendrier " & TxtYear.Text & " : " & Start.Date & " " & Item.SubItems(1).Text
                    End Sub))

                    Start = Start.AddDays(1)
                End While
                cntCount1 += 1
                Invoke(New Action(Sub()
                LblProgressCalendar.Text = cntCount1 & "/" & LVPers.Items.Count & " Personnel(s)"

                ' Example: 3 of 4 employees gives 75%, and the taskbar then gets 37.5 of 100.
                ProgressCalendar.Value = CInt((cntCount1 / (LVPers.Items.Count)) * 100)
                LblPercentCalendar.Text = ProgressCalendar.Value & "%"
                End Sub))

                If osVer.Major > 6 OrElse (osVer.Major = 6 AndAlso osVer.Minor >= 1) Then
                    TaskbarManager.Instance.SetProgressValue(ProgressCalendar.Value / 2, 100)
                End If

            End If

        Next

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Remplir les jours qui restent pour tout l'année après choisir un mois et aprés initialiser le calendrier 
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If CmbMonth.SelectedIndex <> 0 Then
            For Each Item As ListViewItem In Me.LVPers.Items

                ' Not DefaultWorkingsHours
                If Not Item.SubItems(0).Text = Nothing Then
                    Dim Start As Date = New Date(CInt(TxtYear.Text), 1, 1)
                    ' Start and Last are both 1 January. This pass therefore adds one row per
                    ' employee, dated 1 January, which is the row BtnCheck_Click looks for when
                    ' deciding who still needs a calendar.
                    Dim Last As Date = New Date(CInt(TxtYear.Text), 1, 1)
                    While Start <= Last

                        With LVTemp
                            .Items.Add(New ListViewItem(strCompany))
                            With .Items(.Items.Count - 1).SubItems
                                .Add(Item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0"))
                                .Add(Start.Date)

                                Dim Motif As String = "PR"
                                Dim Num_day_week As String = "0"

                                If Item.SubItems(3).Text = "Dimanche" Then Num_day_week = "0"
                                If Item.SubItems(3).Text = "Lundi" Then Num_day_week = "1"
                                If Item.SubItems(3).Text = "Mardi" Then Num_day_week = "2"
                                If Item.SubItems(3).Text = "Mercredi" Then Num_day_week = "3"
                                If Item.SubItems(3).Text = "Jeudi" Then Num_day_week = "4"
                                If Item.SubItems(3).Text = "Vendredi" Then Num_day_week = "5"
                                If Item.SubItems(3).Text = "Samedi" Then Num_day_week = "6"
                                If Start.Date.DayOfWeek = Num_day_week Then Motif = "RH"

                                Dim Cod_Jour As Integer = CInt(Start.Date.Year & Start.Date.DayOfYear.ToString.PadLeft(3, "0"))

                                ' Holidays
                                With mycommand
                                    .Connection = sqlcon
                                    .CommandText = "select count('x') from TblFeries where cod_jour=" & Cod_Jour
                                End With

                                SQLread = mycommand.ExecuteReader
                                While SQLread.Read
                                    If Not SQLread(0).ToString = 0 Then Motif = "JF"
                                End While
                                SQLread.Close()

                                .Add(Motif)
                                .Add(Item.SubItems(4).Text)

                            End With
                        End With

                        Invoke(New Action(Sub()
                        LblProgressInsert.Text = "0/" & LVTemp.Items.Count & " Ligne(s)"
                        LblProgressPers.Text = "Calendrier " & TxtYear.Text & " : " & Start.Date & " " & Item.SubItems(1).Text
                        End Sub))

                        Start = Start.AddDays(1)
                    End While

                End If

            Next

        End If

        ' Clears the per-day caption once both expansion passes are done, before the inserts
        ' start.
        Invoke(New Action(Sub() LblProgressPers.Text = Nothing))

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' insertion des données 
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Rows that fail and are not in the table are counted; the run then ends on an error giving their number.
        Dim cntFailed As Integer = 0
        ' Holds the message of the last counted failure only; it is appended to the final
        ' exception.
        Dim strFailed As String = Nothing
        For Each Item As ListViewItem In LVTemp.Items

            ' The row's date text is parsed back to build the cod_jour code joined into the
            ' insert, and to look the row up if the insert fails.
            Dim dd As Date = CDate(Item.SubItems(2).Text)

            Try

                With mycommand
                    .Connection = sqlcon
                    ' Only cod_jour is built into the SQL text. The other five values are bound in
                    ' the order of the column list: company, matricule, date, motif, shift.
                    .CommandText = "Insert into TblCalendar(cod_soc,mat_pers,JOUR,COD_MOTIF,COD_SHIFT,cod_jour)values(?,?,?,?,?,'" & dd.Year & dd.DayOfYear.ToString.PadLeft(3, "0") & "')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Item.SubItems(0).Text)
                    .Parameters.AddWithValue("?", Item.SubItems(1).Text)
                    .Parameters.AddWithValue("?", Item.SubItems(2).Text)
                    .Parameters.AddWithValue("?", Item.SubItems(3).Text)
                    .Parameters.AddWithValue("?", Item.SubItems(4).Text)
                    .ExecuteNonQuery()
                End With

                cntCount2 += 1
                Invoke(New Action(Sub()
                LblProgressInsert.Text = cntCount2 & "/" & LVTemp.Items.Count & " Ligne(s)"
                ProgressInsert.Value = CInt((cntCount2 / (LVTemp.Items.Count)) * 100)
                LblPercentInsert.Text = ProgressInsert.Value & "%"
                End Sub))

                If osVer.Major > 6 OrElse (osVer.Major = 6 AndAlso osVer.Minor >= 1) Then
                    TaskbarManager.Instance.SetProgressValue(50 + (ProgressInsert.Value / 2), 100)
                End If

            Catch ex As Exception
                ' A day the employee already has (Vérifier lists anyone without a 1 January row, so an
                ' earlier run that stopped early leaves such days) is kept as it is and not counted.
                With mycommand
                    ' mycommand still has sqlcon from the failed insert. This lookup binds dd as a
                    ' date, while the insert bound the date text.
                    .CommandText = "select count(mat_pers) from TblCalendar where cod_soc=? and mat_pers=? and JOUR=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Item.SubItems(0).Text)
                    .Parameters.AddWithValue("?", Item.SubItems(1).Text)
                    .Parameters.AddWithValue("?", dd)
                    ' A failure is counted only when no row exists for that employee and day. Rows
                    ' rejected as already present therefore do not end the run in error.
                    If CInt(.ExecuteScalar()) = 0 Then cntFailed += 1 : strFailed = ex.Message
                End With
                ' The row counts as processed either way, so the bar still reaches 100%.
                cntCount2 += 1
                Invoke(New Action(Sub()
                LblProgressInsert.Text = cntCount2 & "/" & LVTemp.Items.Count & " Ligne(s)"
                ProgressInsert.Value = CInt((cntCount2 / (LVTemp.Items.Count)) * 100)
                LblPercentInsert.Text = ProgressInsert.Value & "%"
                End Sub))

                If osVer.Major > 6 OrElse (osVer.Major = 6 AndAlso osVer.Minor >= 1) Then
                    TaskbarManager.Instance.SetProgressValue(50 + (ProgressInsert.Value / 2), 100)
                End If
            End Try

        Next

        ' Leaves the shared command without parameters for the next caller.
        mycommand.Parameters.Clear()

        ' Thrown only after all rows were tried, not at the first failure. Example: 2 failures out
        ' of 730 rows gives 2/730 followed by the last error text. RunWorkerCompleted receives it
        ' as e.Error.
        If cntFailed > 0 Then Throw New Exception("Calendrier incomplet : " & cntFailed & "/" & LVTemp.Items.Count & " ligne(s) non enregistrée(s)." & vbCrLf & strFailed)

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then shows the progress panel and caption before the worker starts
    ''' filling them.
    ''' </summary>
    Private Sub BtnInitial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInitial.Click

        If MsgBox("Êtes-vous sûr que vous voulez initialiser le calendrier ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title) = MsgBoxResult.Yes Then
            PnlLoading.Show()
            LblProgressPers.Show()
            BackgroundWorker1.RunWorkerAsync(0)
        End If

    End Sub

    Private Sub FrmInitialCalendar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing is refused while the worker is running. Before the run starts and after it ends,
        ' the form can close.
        If BackgroundWorker1.IsBusy Then
            ' The warning is shown through MainMenu's tray icon, and e.Cancel keeps the form open.
            MainMenu.NotifyIcon1.ShowBalloonTip( _
                           100, _
                           "Attention", _
                           "Vous pouvez pas annuler l'opération", _
                           ToolTipIcon.Warning _
                           )
            e.Cancel = True
        Else
            ' Clears the taskbar progress and overlay set by Init_Calendar once no run is active.
            If osVer.Major > 6 OrElse (osVer.Major = 6 AndAlso osVer.Minor >= 1) Then
                TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
                TaskbarManager.Instance.SetOverlayIcon(Nothing, Nothing)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs on both activation and deactivation. Any exception from SaveMemory is swallowed, so
    ''' switching windows shows no error.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate, Me.Activated

        Try

            ' save/reduce memory
            Reduce_RAM_Memory.SaveMemory()

        Catch ex As Exception
            ' reset error
        End Try

    End Sub

    ''' <summary>
    ''' Empties the list and disables BtnInitial, so a calendar can be initialised only for the year
    ''' BtnCheck_Click last listed.
    ''' </summary>
    Private Sub TxtYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtYear.ValueChanged
        LVPers.Items.Clear()
        BtnInitial.Enabled = False
        GroupBox1.Text = "Liste des personnels sans calendrier"
    End Sub

    ''' <summary>
    ''' multi_cmp_mode decides whether the company can be changed on this form.
    ''' </summary>
    Private Sub FrmInitialCalendar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        strCompany = LblCodSoc.Text
        If My.Settings.multi_cmp_mode = False Then
            CmbCompany.Enabled = False
        Else
            CmbCompany.Enabled = True
        End If
    End Sub

    Private Sub LblCodSoc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblCodSoc.TextChanged
        strCompany = LblCodSoc.Text
    End Sub

    ''' <summary>
    ''' Deletes every TblCalendar row of the company for TxtYear. cod_jour from year001 to year366
    ''' covers all days; for 2024 that is 2024001 to 2024366. The list is cleared afterwards, so
    ''' BtnCheck_Click must run again.
    ''' </summary>
    Private Sub BtnDeleteCalender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteCalender.Click

        Try
            If MsgBox("Êtes-vous sûr que vous voulez supprimer le calendrier ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Calendrier") = MsgBoxResult.Yes Then
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Delete from TblCalendar where COD_SOC=? and cod_jour between " & TxtYear.Text & "001 and " & TxtYear.Text & "366"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", LblCodSoc.Text)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

                LVPers.Items.Clear()
                MsgBox("Calendrier supprimé avec succès", MsgBoxStyle.Information, "Calendrier")
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' Any error from the delete is shown in a message box. The list is left as it was,
            ' because it is cleared only after ExecuteNonQuery succeeds.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

    End Sub

End Class
