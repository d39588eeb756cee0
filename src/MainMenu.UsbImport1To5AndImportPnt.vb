' Handles importing attendance punch files (.dat) into MainMenu. Five link handlers each take one
' row (0 to 4) of ListDevicesConnection and copy its company, device and count columns into the
' shared fields strIdCmp, strIdDev and strCountDev. Each then runs the activation check, lets the
' user pick a file into strUSBFile, and starts ImportUSBBackgroundWorker behind the loading panel.
' Import_PNT does a whole import on the UI thread: it parses each fixed-width line, looks up the
' person in the database chosen by plat_form, fills lvLogs, styles the rows and inserts each row
' into a punch table. BackgroundWorker5's completion handler restores the UI, logs, and can open
' the export file.
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.IO
Imports Microsoft.WindowsAPICodePack.Shell
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread after BackgroundWorker5 finishes. The toolbar and loading panel are
    ''' restored before the error check, so the form is usable again even when the work failed. On
    ''' error, only the base exception's message is shown, and Auto_Log_Data and the report opening
    ''' are skipped.
    ''' </summary>
    Private Sub BackgroundWorker5_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker5.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()

        ' The export file opens only when the back_report setting holds exactly the text
        ' "back_report" and myExportFile exists on disk; otherwise nothing is opened.
        If My.MySettings.Default.back_report = "back_report" Then
            If IO.File.Exists(myExportFile) Then
                Process.Start(myExportFile)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works on device row 0: column 7 goes to strIdCmp, column 2 to strIdDev and column 8 to
    ''' strCountDev. These are read before the activation check, so they keep row 0's values even
    ''' when the handler stops early. It throws if the list has no row 0.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        strIdCmp = ListDevicesConnection.Items(0).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(0).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(0).SubItems(8).Text

        Me.Refresh()
        ' Product_Activation leaves its verdict in ClassCon.BlCheck; when that is True, the
        ' handler returns before the decrement, the file dialog and the worker start.
        Call Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        ' Converts the column-8 text to a number and lowers it by one, so it can serve as a row
        ' index into ListDevicesConnection (Import_PNT reads the colour column of that row). For
        ' example, "1" becomes 0.
        strCountDev = strCountDev - 1

        Dim myFileUSB As New OpenFileDialog
        myFileUSB.Title = "Ajouter un fichier dat"
        myFileUSB.FileName = ""
        myFileUSB.Filter = "Fichiers dat (*.dat)|*.dat"
        myFileUSB.RestoreDirectory = True
        If myFileUSB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = myFileUSB.FileName
            ' Reads the whole file only to count its lines for the balloon tip, so blank lines are
            ' counted too. The import itself is done by the worker.
            Dim allLines As Integer = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & allLines, ToolTipIcon.Info)

            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            ' RunWorkerAsync raises InvalidOperationException if the worker is still busy. In that
            ' case the toolbar and loading panel lines below are not reached.
            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the row-0 handler, but it reads device row 1 of ListDevicesConnection.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(1).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(1).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(1).SubItems(8).Text
        Me.Refresh()
        Call Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        strCountDev = strCountDev - 1

        Dim myFileUSB As New OpenFileDialog
        myFileUSB.Title = "Ajouter un fichier dat"
        myFileUSB.FileName = ""
        myFileUSB.Filter = "Fichiers dat (*.dat)|*.dat"
        myFileUSB.RestoreDirectory = True
        If myFileUSB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = myFileUSB.FileName
            Dim allLines As Integer = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & allLines, ToolTipIcon.Info)

            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If

    End Sub
    ''' <summary>
    ''' Same flow as the row-0 handler, but it reads device row 2 of ListDevicesConnection.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB3_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(2).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(2).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(2).SubItems(8).Text

        Me.Refresh()
        Call Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        strCountDev = strCountDev - 1

        Dim myFileUSB As New OpenFileDialog
        myFileUSB.Title = "Ajouter un fichier dat"
        myFileUSB.FileName = ""
        myFileUSB.Filter = "Fichiers dat (*.dat)|*.dat"
        myFileUSB.RestoreDirectory = True
        If myFileUSB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = myFileUSB.FileName
            Dim allLines As Integer = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & allLines, ToolTipIcon.Info)
            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If

    End Sub
    ''' <summary>
    ''' Same flow as the row-0 handler, but it reads device row 3 of ListDevicesConnection.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB4_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(3).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(3).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(3).SubItems(8).Text
        Me.Refresh()
        Call Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        strCountDev = strCountDev - 1

        Dim myFileUSB As New OpenFileDialog
        myFileUSB.Title = "Ajouter un fichier dat"
        myFileUSB.FileName = ""
        myFileUSB.Filter = "Fichiers dat (*.dat)|*.dat"
        myFileUSB.RestoreDirectory = True
        If myFileUSB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = myFileUSB.FileName
            Dim allLines As Integer = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & allLines, ToolTipIcon.Info)

            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If


    End Sub
    ''' <summary>
    ''' Same flow as the row-0 handler, but it reads device row 4 of ListDevicesConnection.
    ''' </summary>
    Private Sub LinkGeneralLogDataFromUSB5_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        strIdCmp = ListDevicesConnection.Items(4).SubItems(7).Text
        strIdDev = ListDevicesConnection.Items(4).SubItems(2).Text
        strCountDev = ListDevicesConnection.Items(4).SubItems(8).Text
        Me.Refresh()
        Call Product_Activation()
        If ClassCon.BlCheck = True Then
            Exit Sub
        End If

        strCountDev = strCountDev - 1

        Dim myFileUSB As New OpenFileDialog
        myFileUSB.Title = "Ajouter un fichier dat"
        myFileUSB.FileName = ""
        myFileUSB.Filter = "Fichiers dat (*.dat)|*.dat"
        myFileUSB.RestoreDirectory = True
        If myFileUSB.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strUSBFile = myFileUSB.FileName
            Dim allLines As Integer = IO.File.ReadAllLines(strUSBFile).Length
            NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans le fichier est " & allLines, ToolTipIcon.Info)

            Pic1Loading.Image = My.Resources.arrowright24
            Pic2Loading.Image = Nothing
            Pic1A.Image = My.Resources.waitgif24
            Pic2B.Image = Nothing
            Me.LblReadCount.Text = "0 ligne(s)"
            Me.LblWriteCount.Text = "0/0 ligne(s)"

            ImportUSBBackgroundWorker.RunWorkerAsync(0)
            ToolStrip2.Enabled = False
            PnlLoading.Show()
        End If

    End Sub
    ''' <summary>
    ''' Imports a chosen .dat file on the UI thread, in two passes. The first pass fills lvLogs, one
    ''' row per line, with the person looked up in the database. The second pass inserts every row
    ''' and marks its status column. It relies on strIdCmp, strIdDev and a numeric strCountDev being
    ''' set before the call, and it decrements strCountDev itself.
    ''' </summary>
    Private Sub Import_PNT()
        ' Lowers the count by one so that it indexes a row of ListDevicesConnection in the
        ' colouring step below.
        strCountDev = strCountDev - 1
        Dim MyBrowse_pointage As New OpenFileDialog
        MyBrowse_pointage.Title = "Ajouter un fichier dat"
        MyBrowse_pointage.FileName = ""
        MyBrowse_pointage.Filter = "Fichiers dat (*.dat)|*.dat"
        MyBrowse_pointage.RestoreDirectory = True
        If MyBrowse_pointage.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                myImportFile = MyBrowse_pointage.FileName
                Me.Refresh()
                Me.Cursor = Cursors.WaitCursor
                ' The activation check runs only after a file has been chosen; when
                ' ClassCon.BlCheck is True, the sub returns before lvLogs is cleared.
                Call Product_Activation()
                If ClassCon.BlCheck = True Then
                    Exit Sub
                End If
                Dim countLine, count As Integer
                Dim PointageRow As ListViewItem
                Dim myEnroll As String = ""
                Dim nbr_jour_change As Integer = 0
                Dim nbr_jour_unchange As Integer = 0
                Dim Date_jour_avant As Integer
                Dim Nom, [Class], Srv, matpers, cod_soc_result As String
                Dim Datejour As Date
                Dim datejourHeure As Date
                Dim It, Itmm, Itm As ListViewItem
                Dim day, month, year As Integer
                Dim hour, minute, second As Integer
                Dim pointage_jour As Integer

                year = Date.Today().Year()
                month = Date.Today().Month()
                day = Date.Today().Day()

                hour = TimeOfDay.Hour()
                minute = TimeOfDay.Minute()
                second = TimeOfDay.Second()
                count = 0
                countLine = 0
                PointageRow = New ListViewItem("Items", 0)

                ' The list is cleared first, so every later loop sees only the rows of this file.
                lvLogs.Items.Clear()
                If File.Exists(myImportFile) = True Then
                    Dim tab() As String = File.ReadAllLines(myImportFile)

                    For Each line As String In tab
                        ' Each line is fixed width. Characters 0 to 8 are the enroll id, 10 to 19
                        ' the date and 21 to 25 the time, each with spaces removed; a line
                        ' starting "      123" gives "123". A shorter line makes Substring throw,
                        ' and the outer Catch then ends the import with the rows added so far left
                        ' in place and nothing inserted.
                        myEnroll = Replace(line.Substring(0, 9), " ", "")
                        ' Resets the lookup results for each line, so a person who is not found
                        ' leaves empty columns instead of the previous line's values.
                        Nom = Nothing
                        [Class] = Nothing
                        matpers = Nothing
                        Srv = Nothing
                        cod_soc_result = Nothing
                        ' plat_form 0 reads V_PERS through mycommand. In single-company mode it
                        ' filters on strIdCmp; in multi-company mode it matches the enroll id
                        ' alone and also returns cod_soc. Single quotes are doubled inside the
                        ' literals, and if several rows match, the last row read wins.
                        If (My.MySettings.Default.plat_form = 0) Then
                            mycommand.Connection = sqlcon
                            If My.MySettings.Default.multi_cmp_mode = False Then
                                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & Replace(strIdCmp, "'", "''") & "' and enroll_id ='" & Replace(myEnroll.ToString, "'", "''") + "'"
                            Else
                                mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,cod_soc from V_PERS where enroll_id ='" & Replace(myEnroll.ToString, "'", "''") + "'"
                            End If
                            ' The reader is closed before the next line's query or the inserts,
                            ' which reuse the same command and connection.
                            SQLread = mycommand.ExecuteReader
                            Do While SQLread.Read
                                Nom = SQLread(0).ToString
                                [Class] = SQLread(1).ToString
                                matpers = SQLread(2).ToString
                                Srv = SQLread(3).ToString
                                If My.MySettings.Default.multi_cmp_mode = True Then
                                    cod_soc_result = SQLread(4).ToString
                                End If
                            Loop
                            SQLread.Close()


                        ElseIf (My.MySettings.Default.plat_form = 1) Then
                            ' Without card correspondence, the enroll id is left-padded with zeros
                            ' to matricule_length and treated as MAT_PERS within strIdCmp; for
                            ' example, "123" with a length of 6 becomes "000123".
                            If My.MySettings.Default.corresp_mat_pers = False Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(strIdCmp, "'", "''") & "' and MAT_PERS ='" & Replace(myEnroll.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"c), "'", "''") & "'"

                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    Nom = SQLReadORA(0).ToString
                                    [Class] = SQLReadORA(1).ToString
                                    Srv = SQLReadORA(2).ToString
                                Loop
                                SQLReadORA.Close()
                            Else
                                ' With correspondence, the padded id is first looked up as
                                ' NUM_CARTE in point_personnel to get a company and MAT_PERS, with
                                ' rownum=1 keeping one match. When disabled_pers is True, the
                                ' person must also have ACTIVE='O'. The second query then fetches
                                ' the name, sex and service for that pair.
                                ORAcommand.Connection = sqlORA
                                If My.MySettings.Default.disabled_pers = False Then
                                    ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & Replace(myEnroll.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"c), "'", "''") & "' And rownum=1"
                                Else
                                    ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & Replace(myEnroll.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"c), "'", "''") & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    cod_soc_result = SQLReadORA(0).ToString
                                    matpers = SQLReadORA(1).ToString
                                Loop
                                SQLReadORA.Close()

                                ORAcommand.Connection = sqlORA
                                ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(cod_soc_result, "'", "''") & "' and MAT_PERS ='" & Replace(matpers, "'", "''") & "'"

                                SQLReadORA = ORAcommand.ExecuteReader
                                Do While SQLReadORA.Read
                                    Nom = SQLReadORA(0).ToString
                                    [Class] = SQLReadORA(1).ToString
                                    Srv = SQLReadORA(2).ToString
                                Loop
                                SQLReadORA.Close()
                            End If

                        ElseIf (My.MySettings.Default.plat_form = 2) Then

                        End If


                        ' plat_form 1 without card correspondence looks up no company, so it keeps the
                        ' device's, as in single-company mode.
                        If My.MySettings.Default.multi_cmp_mode = False Or (My.MySettings.Default.plat_form = 1 And My.MySettings.Default.corresp_mat_pers = False) Then
                            lvLogs.Items.Add(strIdCmp)
                        Else
                            lvLogs.Items.Add(cod_soc_result)
                        End If
                        ' Columns are added in a fixed order that later steps address by index: 0
                        ' company, 1 matricule, 2 enroll id, 3 name, 4 service, 5 date, 6 time, 7
                        ' device, 8 status. Column 1 is filled only for plat_form 0 and 1.
                        With lvLogs.Items(lvLogs.Items.Count - 1)
                            If (My.MySettings.Default.plat_form = 0) Then
                                .SubItems.Add(matpers)
                            ElseIf (My.MySettings.Default.plat_form = 1) Then
                                .SubItems.Add(myEnroll.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"c))
                            ElseIf (My.MySettings.Default.plat_form = 2) Then

                            End If
                            .SubItems.Add(myEnroll.ToString)
                            .SubItems.Add(Nom)
                            countLine += 1
                            .SubItems.Add(Srv)
                            ' The date text is converted to Date with the current culture, and
                            ' text that cannot be converted throws into the outer Catch. Column 5
                            ' then stores the culture's short date, which the insert pass parses
                            ' back and sends as text.
                            Datejour = Replace(line.Substring(10, 10), " ", "")
                            .SubItems.Add(Datejour.ToShortDateString)
                            ' The time is kept as the raw five characters with spaces removed; it
                            ' is never parsed.
                            .SubItems.Add(Replace(line.Substring(21, 5), " ", ""))
                            .SubItems.Add(strIdDev)
                            ' An empty status column is added here; the insert pass later colours
                            ' it to show whether that row's insert succeeded.
                            .SubItems.Add("")
                        End With

                        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                        ' Picks the row icon from the sex value: index 0 for "Homme" or "M", 1 for
                        ' "Femme" or "F", and 2 for anything else, including a person who was not
                        ' found.
                        If [Class] = "Homme" Or [Class] = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf [Class] = "Femme" Or [Class] = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    Next
                End If
                ' Every row gets strIdDev in column 7, so each device cell is tinted. The colour
                ' comes from column 6 of device row strCountDev, which must hold at least nine
                ' digits, three per channel: "255128000" gives RGB(255,128,0). Non-numeric text or
                ' a value above 255 throws into the outer Catch.
                If lvLogs.Items.Count <> 0 Then
                    For Each It In lvLogs.Items
                        If It.SubItems(7).Text = strIdDev Then
                            It.UseItemStyleForSubItems = False
                            It.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(strCountDev).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(strCountDev).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(strCountDev).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' A name that is Nothing compares equal to "" here, so only rows whose
                        ' person was found get the bold name.
                        If It.SubItems(3).Text <> Nothing Then
                            It.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' With an empty file, lvLogs has no rows and Items(-1) throws, so the outer Catch
                ' shows the message and no inserts run.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

                ' Only the last row's name cell ends up SkyBlue; the row before it is set back to
                ' white.
                If lvLogs.Items.Count >= 2 Then
                    lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
                End If

                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue

                ' Columns 0, 2, 4 and 6 are greyed on every row. UseItemStyleForSubItems must be
                ' False for these per-cell colours to show.
                If lvLogs.Items.Count <> 0 Then
                    For Each Itmm In lvLogs.Items
                        Itmm.UseItemStyleForSubItems = False
                        Itmm.SubItems(0).BackColor = Color.Gainsboro
                        Itmm.SubItems(2).BackColor = Color.Gainsboro
                        Itmm.SubItems(4).BackColor = Color.Gainsboro
                        Itmm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' Each insert has its own Try, so a failed row is marked Salmon and the loop goes
                ' on, while successful rows turn DarkSeaGreen. No transaction is used, so a
                ' partial import stays in the database.
                For Each Itm In lvLogs.Items
                    Try
                        If (My.MySettings.Default.plat_form = 0) Then
                            datejourHeure = Itm.SubItems(5).Text
                            ' The day code is the year followed by the day-of-year padded to three
                            ' digits, then converted to Integer; for example, day 33 gives the
                            ' four-digit year followed by "033".
                            pointage_jour = (datejourHeure.Year & datejourHeure.DayOfYear.ToString.PadLeft(3, "0"c))

                            mycommand.Connection = sqlcon
                            ' plat_form 0 writes to TblPointages with the enroll id, the date and
                            ' time text, the device number, the day code and a fixed mouchard of
                            ' 'I'.
                            mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & Replace(Itm.SubItems(0).Text, "'", "''") & "','" & Replace(Itm.SubItems(2).Text, "'", "''") & "','" & Replace(Itm.SubItems(5).Text, "'", "''") & "','" & Replace(Itm.SubItems(6).Text, "'", "''") & "','" & Replace(Itm.SubItems(7).Text, "'", "''") & "','" & pointage_jour & "','I')"

                            mycommand.ExecuteNonQuery()

                        ElseIf (My.MySettings.Default.plat_form = 1) Then

                            ORAcommand.Connection = sqlORA
                            ' plat_form 1 writes to POINT_BRUT with column 2, the unpadded enroll
                            ' id, as NUM_CARTE, and with REF and IND fixed at '0'.
                            ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values('" & Replace(Itm.SubItems(0).Text, "'", "''") & "','" & Replace(Itm.SubItems(2).Text, "'", "''") & "','" & Replace(Itm.SubItems(5).Text, "'", "''") & "','" & Replace(Itm.SubItems(6).Text, "'", "''") & "','" & Replace(Itm.SubItems(7).Text, "'", "''") & "','0','0')"
                            ORAcommand.ExecuteNonQuery()
                        ElseIf (My.MySettings.Default.plat_form = 2) Then

                        End If
                        Itm.SubItems(8).BackColor = Color.DarkSeaGreen
                    Catch ex As Exception
                        Itm.SubItems(8).BackColor = Color.Salmon
                    End Try
                Next
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Opens FrmTransferFingerPrint modally; the menu click returns only after that form closes.
    ''' </summary>
    Private Sub TransfertDesEmpreintesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransfertDesEmpreintesToolStripMenuItem.Click
        FrmTransferFingerPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens FrmExportPointagesBrutToDB modally, blocking MainMenu until it closes.
    ''' </summary>
    Private Sub CmdTransferToDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTransferToDB.Click
        FrmExportPointagesBrutToDB.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens FrmWarning modally, blocking MainMenu until it closes.
    ''' </summary>
    Private Sub AvertissementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvertissementToolStripMenuItem.Click
        FrmWarning.ShowDialog()
    End Sub
End Class
