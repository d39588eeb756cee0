' Imports a clock-data text file, one punch per line, into the attendance database on a background
' thread, and shows each row in lvLogs as it goes. DoWork reads the whole file and cuts each
' fixed-width line into badge, date and time. It looks the badge up in one of three schemas chosen
' by My.Settings.plat_form and adds a list row on the UI thread through Invoke. A second pass
' walks the list rows, inserts each into that platform's punch table and colours its status cell.
' The list is the only hand-off between the two passes, and the completed handler restores the
' toolbar once DoWork returns.
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Xml.XPath

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "USB"
    ''' <summary>
    ''' Runs on the worker thread and makes its control changes through Invoke. Invoke blocks until
    ''' the UI thread has run the delegate, so the locals the lambdas capture still hold the current
    ''' line's values.
    ''' </summary>
    Private Sub ImportUSBBackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ImportUSBBackgroundWorker.DoWork
        Dim CallBackW As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker()

        ' A new BackgroundWorker, separate from the one raising this event, is handed to
        ' BackgroundProcessLogicMethod before any file work starts.
        Call BackgroundProcessLogicMethod(CallBackW)

        Try
            myImportFile = strUSBFile
            Product_Activation()
            ' When BlCheck is set after Product_Activation, nothing is read or written; the
            ' completed handler still runs and restores the toolbar.
            If ClassCon.BlCheck = True Then Exit Sub

            Dim i As Integer
            Dim strMatricule As String = ""
            Dim mYr As Integer, mM As Integer, mD As Integer, mH As Integer, mMi As Integer, mS As Integer
            Dim iy As Integer, im As Integer
            'get the date and the time of day
            mYr = Date.Today.Year
            mM = Date.Today.Month
            mD = Date.Today.Day
            mH = TimeOfDay.Hour
            mMi = TimeOfDay.Minute
            mS = TimeOfDay.Second
            iy = 0 : im = 0
            Dim lvwitem As New ListViewItem("Items", 0)
            ' The write pass inserts every list row, so rows left from an earlier import must be
            ' cleared first or they would be inserted again.
            Invoke(New Action(Sub() lvLogs.Items.Clear()))
            Dim strExig As String = ""
            If System.IO.File.Exists(myImportFile) Then
                ' The whole file is read into memory at once; each array entry is one line without
                ' its line break.
                Dim FileReadCount As String() = System.IO.File.ReadAllLines(myImportFile)
                For Each LineFromFile As String In FileReadCount 'Each line in text file

                    ' strExig is set once, from the first line, and holds the offset for every
                    ' later line. Lines of 33 characters or fewer use a short layout whose badge
                    ' field is 4 characters narrower, shifting date and time 4 to the left. It is
                    ' a String used in arithmetic, so "4" converts to 4 in 9 - strExig.
                    If strExig = "" Then
                        If LineFromFile.Length <= 33 Then strExig = 4 Else strExig = 0
                    End If
                    If Not LineFromFile.ToString = "" Then
                        ' A 42-character line that starts with five spaces is cut to 37
                        ' characters, so its fields land on the offsets of the long layout.
                        If LineFromFile.Length = 42 Then
                            If LineFromFile.Substring(0, 5) = "     " Then
                                LineFromFile = LineFromFile.Remove(0, 5)
                            End If
                        End If
                    End If

                    ' The badge is the first 9 characters (5 in the short layout) with all spaces
                    ' removed, e.g. "   004521" gives "004521". An empty line has no 9 characters,
                    ' so Substring throws and the outer Catch ends the whole import.
                    strMatricule = Replace(LineFromFile.Substring(0, 9 - strExig), " ", "")

                    ' Reset for each line, so a badge with no match leaves Nothing rather than the
                    ' previous employee's values.
                    Dim strSurname As String = Nothing, strGender As String = Nothing, strMat As String = Nothing, strService As String = Nothing
                    Dim strCodoci As String = Nothing, strSex As String = Nothing

                    ' Platform 0 queries V_PERS through mycommand with positional ? markers, so
                    ' values bind in the order they are added, not by name.
                    If My.Settings.plat_form = 0 Then
                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' Single-company mode restricts the match to strIdCmp, or an empty
                            ' code when it is Nothing. Multi-company mode matches the badge alone
                            ' and takes the company from the row.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", If(strIdCmp, ""))
                                .Parameters.AddWithValue("@enroll_id", strMatricule.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,cod_soc from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", strMatricule.ToString)
                            End If
                        End With
                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the last one read wins; with no rows, all fields
                        ' stay Nothing.
                        While SQLread.Read
                            'with personnel infomation
                            strSurname = SQLread(0).ToString
                            strGender = SQLread(1).ToString
                            strMat = SQLread(2).ToString
                            strService = SQLread(3).ToString
                            'if multi company activated
                            If My.Settings.multi_cmp_mode = True Then
                                strCodoci = SQLread(4).ToString
                            End If
                        End While
                        ' Closing the shared reader frees mycommand and its connection for the
                        ' next line's query.
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                    Else
                        If My.Settings.plat_form = 1 Then
                            ' Platform 1 direct mode treats the badge as the matricule,
                            ' left-padded with zeros to matricule_length, e.g. length 8 turns
                            ' "4521" into "00004521". The name joins surname and first name with a
                            ' space, the service comes from a scalar subquery, and strMat is not
                            ' filled.
                            If My.Settings.corresp_mat_pers = False Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", If(strIdCmp, ""))
                                    .Parameters.AddWithValue("p_mat_pers", strMatricule.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                While SQLReadORA.Read
                                    'with personnel infomation
                                    strSurname = SQLReadORA(0).ToString
                                    strGender = SQLReadORA(1).ToString
                                    strService = SQLReadORA(2).ToString
                                End While
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            Else
                                'with point_personnel table
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    ' Card mode maps the padded card number to a company and
                                    ' matricule through point_personnel and keeps only the first
                                    ' row. With disabled_pers on, a card whose person is not
                                    ' ACTIVE = 'O' matches nothing.
                                    If My.Settings.disabled_pers = False Then
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                    Else 'special cheking with active personnel
                                        .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                    End If
                                    .Parameters.AddWithValue("p_num_carte", strMatricule.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                While SQLReadORA.Read
                                    'with personnel infomation
                                    strCodoci = SQLReadORA(0).ToString
                                    strMat = SQLReadORA(1).ToString
                                End While
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                                ' The second query uses what the first one found; for an unknown
                                ' card both values are empty strings, so no employee row is read.
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", If(strCodoci, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(strMat, ""))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                While SQLReadORA.Read
                                    'with personnel infomation
                                    strSurname = SQLReadORA(0).ToString
                                    strGender = SQLReadORA(1).ToString
                                    strService = SQLReadORA(2).ToString
                                End While
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            End If
                        Else
                            ' Platform 2 matches the raw, unpadded badge against PERS_CARTE, then
                            ' reads PERSONNEL using that schema's column names.
                            If My.Settings.plat_form = 2 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                                    .Parameters.AddWithValue("p_n_carte", strMatricule)
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                While SQLReadORA.Read
                                    'with personnel infomation
                                    strCodoci = SQLReadORA(0).ToString
                                    strMat = SQLReadORA(1).ToString
                                End While
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                    .Parameters.AddWithValue("p_cod_soc", If(strCodoci, ""))
                                    .Parameters.AddWithValue("p_mat_pers", If(strMat, ""))
                                End With
                                SQLReadORA = ORAcommand.ExecuteReader
                                While SQLReadORA.Read
                                    'with personnel infomation
                                    strSurname = SQLReadORA(0).ToString
                                    ' Here COD_REG goes into strSex and SEXE into strGender;
                                    ' strSex becomes list column 8, which is written as COD_REG.
                                    strSex = SQLReadORA(1).ToString
                                    strGender = SQLReadORA(2).ToString
                                    strService = SQLReadORA(3).ToString
                                End While
                                SQLReadORA.Close()
                                ORAcommand.Parameters.Clear()
                            End If
                        End If
                    End If

                    ' The write pass reads these columns by index, so their order must stay: 0
                    ' company, 1 matricule, 2 raw badge, 3 name, 4 service, 5 date, 6 time, 7
                    ' device, 8 COD_REG (platform 2; also the status cell). The list and the labels
                    ' belong to the UI thread: they are changed there.
                    Invoke(New Action(Sub()
                    With lvLogs
                        ' Column 0 is the configured strIdCmp whenever multi-company mode is off
                        ' or the platform is 1, even when platform 1 card mode found another
                        ' company.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            ' In multi-company mode (but for platform 1), column 0 is the company
                            ' found by the lookup and stays Nothing when no employee matched.
                            .Items.Add(strIdCmp)
                        Else
                            .Items.Add(strCodoci)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            ' Column 1 is the V_PERS matricule on platform 0 and the zero-padded
                            ' badge on platforms 1 and 2; the badge as read is added after it.
                            If My.Settings.plat_form = 0 Then
                                .Add(strMat)
                            Else
                                If My.Settings.plat_form = 1 Then
                                    .Add(strMatricule.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    If My.Settings.plat_form = 2 Then
                                        .Add(strMatricule.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                    End If
                                End If
                            End If
                            .Add(strMatricule.ToString)
                            .Add(strSurname)
                            ' i counts the rows added and is the total in both counters; the write
                            ' pass reuses it as the denominator.
                            i += 1
                            LblReadCount.Text = i & " ligne(s)"
                            LblWriteCount.Text = "0/" & i & " ligne(s)"
                            .Add(strService)
                            Dim ligne As Date
                            ' The date field is the 10 characters after the badge and a separator,
                            ' with spaces removed. CDate parses it under the current culture and
                            ' it is shown again as a short date. An unparsable date throws into
                            ' the outer Catch and stops the import.
                            ligne = CDate(Replace(LineFromFile.Substring(10 - strExig, 10), " ", ""))
                            .Add(ligne.ToShortDateString)
                            ' The time is the 5 characters after the date, with spaces removed,
                            ' e.g. "08:30".
                            .Add(Replace(LineFromFile.Substring(21 - strExig, 5), " ", ""))
                            .Add(strIdDev)
                            ' Column 8 holds COD_REG on platform 2 and Nothing otherwise; the
                            ' write pass also colours it as the row's status.
                            .Add(strSex)

                        End With
                        'listviews scrolltolast line
                        .Items(.Items.Count - 1).EnsureVisible()

                        ' Image 0 or 1 for the two recognised gender codes in either spelling, and
                        ' 2 for anything else, including a badge with no match.
                        If strGender = "Homme" Or strGender = "M" Then
                            .Items(.Items.Count - 1).ImageIndex = 0
                        ElseIf strGender = "Femme" Or strGender = "F" Then
                            .Items(.Items.Count - 1).ImageIndex = 1
                        Else
                            .Items(.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                    End Sub))
                Next
            End If

            ' Runs on the UI thread after every line is listed. The last-item indexing below needs
            ' at least one row: with no file or an empty file the index is -1. The throw comes
            ' back through Invoke, the outer Catch shows it, and the write pass never runs.
            Invoke(New Action(Sub()
            ' An Integer compared with Nothing compares with 0, so this checks that the list is
            ' not empty.
            If Not lvLogs.Items.Count = Nothing Then
                For Each itemColor As Windows.Forms.ListViewItem In lvLogs.Items
                    If itemColor.SubItems(7).Text = strIdDev Then
                        ' Per-cell colours and fonts are ignored unless UseItemStyleForSubItems is
                        ' False.
                        itemColor.UseItemStyleForSubItems = False
                        ' SubItems(6) of the device's row in ListDevicesConnection is read as nine
                        ' digits, three each for red, green and blue, e.g. "255128000" gives (255,
                        ' 128, 0). CInt fails on any other text.
                        itemColor.SubItems(7).BackColor = Color.FromArgb(CInt((ListDevicesConnection.Items(strCountDev).SubItems(6).Text).Substring(0, 3)), CInt((ListDevicesConnection.Items(strCountDev).SubItems(6).Text).Substring(3, 3)), CInt((ListDevicesConnection.Items(strCountDev).SubItems(6).Text).Substring(6, 3)))
                    End If
                    ' Rows with a name found are shown in bold; an empty name equals Nothing in VB
                    ' string comparison, so it stays plain.
                    If Not itemColor.SubItems(3).Text = Nothing Then
                        itemColor.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    End If
                Next
            End If
            'scrolltolast line of listview
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
            'change background color
            If lvLogs.Items.Count >= 2 Then lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
            ' Only the last row's name cell is highlighted; the one before it is reset to white.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue

            If Not lvLogs.Items.Count = Nothing Then
                For Each itemtxt As Windows.Forms.ListViewItem In lvLogs.Items
                    itemtxt.UseItemStyleForSubItems = False
                    ' Columns 0, 2, 4 and 6 get a grey band on every row.
                    itemtxt.SubItems(0).BackColor = Color.Gainsboro
                    itemtxt.SubItems(2).BackColor = Color.Gainsboro
                    itemtxt.SubItems(4).BackColor = Color.Gainsboro
                    itemtxt.SubItems(6).BackColor = Color.Gainsboro
                Next
            End If

            ' Step 1 is marked done and step 2 is shown as waiting.
            Pic1A.Image = My.Resources.ok24
            Pic1Loading.Image = Nothing
            'Next step
            Pic2Loading.Image = My.Resources.arrowright24
            Pic2B.Image = My.Resources.waitgif24
            End Sub))

            ' Each list row is inserted on its own inside its own Try, so a failing row is marked
            ' and the rest go on.
            For Each ligneItem As ListViewItem In lvLogs.Items
                Invoke(New Action(Sub() LblWriteCount.Text = ligneItem.Index + 1 & "/" & i & " ligne(s)"))
                Try
                    If My.Settings.plat_form = 0 Then
                        Dim adt As Date = CDate(ligneItem.SubItems(5).Text)
                        ' cod_jour is the year followed by the three-digit day of the year, e.g.
                        ' day 45 gives the year then "045". The joined text is converted into the
                        ' Integer im.
                        im = (adt.Year & adt.DayOfYear.ToString.PadLeft(3, "0"))
                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            ' Positional markers: the six values must be added in this order.
                            ' mouchard is fixed to 'I'.
                            .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'I')"
                            .Parameters.AddWithValue("@cod_soc", ligneItem.SubItems(0).Text)
                            .Parameters.AddWithValue("@enroll_id", ligneItem.SubItems(2).Text)
                            .Parameters.AddWithValue("@jour", ligneItem.SubItems(5).Text)
                            .Parameters.AddWithValue("@heure", ligneItem.SubItems(6).Text)
                            .Parameters.AddWithValue("@num_point", ligneItem.SubItems(7).Text)
                            .Parameters.AddWithValue("@cod_jour", CStr(im))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    Else
                        ' Platform 1 stores the raw badge as NUM_CARTE and the date and time as
                        ' the listed text; REF and IND are fixed at '0'.
                        If My.Settings.plat_form = 1 Then
                            With ORAcommand
                                .Connection = sqlORA
                                .Parameters.Clear()
                                .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                .Parameters.AddWithValue("p_cod_soc", ligneItem.SubItems(0).Text)
                                .Parameters.AddWithValue("p_num_carte", ligneItem.SubItems(2).Text)
                                .Parameters.AddWithValue("p_jour", ligneItem.SubItems(5).Text)
                                .Parameters.AddWithValue("p_heure", ligneItem.SubItems(6).Text)
                                .Parameters.AddWithValue("p_num_point", ligneItem.SubItems(7).Text)
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        Else
                            If My.Settings.plat_form = 2 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .Parameters.Clear()
                                    ' Platform 2 splits date and time by position, so it relies on
                                    ' a dd/MM/yyyy short date and an HH:mm time. It takes days
                                    ' from 0-1, months from 3-4, the last two year digits from
                                    ' 8-9, the hour from 0-1 and the minutes from 3-4.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" &
                                                   "values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.AddWithValue("p_cod_soc", ligneItem.SubItems(0).Text)
                                    ' MAT_PERS takes column 1, the zero-padded badge, not the
                                    ' matricule found through PERS_CARTE.
                                    .Parameters.AddWithValue("p_mat_pers", ligneItem.SubItems(1).Text)
                                    .Parameters.AddWithValue("p_h_point", ligneItem.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", ligneItem.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_days", ligneItem.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", ligneItem.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_years", ligneItem.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", ligneItem.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", ligneItem.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", ligneItem.SubItems(8).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With
                            End If
                        End If
                    End If
                    ' A green status cell means the insert went through.
                    Invoke(New Action(Sub() ligneItem.SubItems(8).BackColor = Color.DarkSeaGreen))
                Catch ex As Exception
                    ' A failed insert skips its own Parameters.Clear, so both commands are cleared
                    ' here before the next row adds its values.
                    mycommand.Parameters.Clear()
                    ORAcommand.Parameters.Clear()
                    ' The error is appended to strPath.log under str_startup_path only when
                    ' back_report holds exactly that text; the file is opened and closed for each
                    ' error.
                    If My.Settings.back_report = "back_report" Then
                        myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                        Dim sr As New System.IO.StreamWriter(myExportFile, True)
                        sr.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                        sr.Close()
                    End If
                    ' A salmon status cell marks a row that was not inserted, and the loop moves
                    ' on.
                    Invoke(New Action(Sub() ligneItem.SubItems(8).BackColor = Color.Salmon))
                End Try
            Next
            ' Reached only when no error escaped the per-row Try blocks.
            Invoke(New Action(Sub() Pic2B.Image = My.Resources.ok24))
        Catch ex As Exception
            ' An error outside the per-row Try stops everything, and Pic2B keeps its waiting
            ' image. An error raised on the UI thread comes back wrapped: its own message is shown.
            MsgBox(ex.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork returns by any path, including the early Exit Sub and
    ''' the outer Catch, so controls are changed here directly.
    ''' </summary>
    Private Sub ImportUSBBackgroundWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ImportUSBBackgroundWorker.RunWorkerCompleted
        ToolStrip2.Enabled = True
        PnlLoading.Hide()
    End Sub

#End Region

End Class
