' Imports a '#'-separated punch file on a background worker, one line at a time. For each line it
' looks up the employee in SQL Server or Oracle, chosen by My.Settings.plat_form, shows the record
' as a row in lvLogs and inserts it into that platform's punch table. Lookups and inserts run on
' the worker, and every change to the list or labels goes through Invoke. The insert reads its
' values back from the row just added, so the row must be built first. After the loop, one UI pass
' restyles the whole list, and RunWorkerCompleted gives the toolbar back.
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.IO
Imports System.Net.Sockets
Imports zkemkeeper
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.ComponentModel
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------
    Private Sub ImportFromFileBackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ImportFromFileBackgroundWorker.DoWork
        ' Runs one import of ClassCon.myImportFile. If the file is missing, the loop is skipped
        ' and only the final UI pass runs, on the list that was just cleared.
        Dim ErrCount As Integer
        Dim x As Integer
        Dim bckg_Import_Process As New BackgroundWorker
        Dim DateAction As Date
        Dim CodSoc As String = ""
        Dim Matricule As String = ""
        Dim MatSoc As String = ""
        Dim NomPers As String = ""
        Dim SexPers As String = ""
        Dim SrvPers As String = ""
        Dim Args As String
        Dim Table As String
        Dim JourPoint As String
        Dim HeurePoint As String
        Dim Num_Point As String
        Dim Cod_Journee As Integer
        Dim dateer As String
        Dim NumMouchard As String
        Dim Index, Index_mois, Index_annee, Index_absc, Index_h, Index_mn, Index_s, Jour_absc, Cpt_absc As Integer
        Dim Idx(10) As Integer
        Dim reqStr As String
        Dim FileText As String
        Dim StrWrite As Integer
        Dim testFic As Boolean
        Dim StrReadFile, strSplit() As String
        Dim StrWriteFile As IO.StreamWriter
        Dim StrLine As ListViewItem
        Dim EnrollId As String
        Dim j As Integer

        BackgroundProcessLogicMethod(bckg_Import_Process)

        ' StrWrite counts rows that were inserted and ErrCount counts rows whose insert threw.
        ' Both are changed only inside Invoke lambdas, so only the UI thread updates them.
        StrWrite = 0
        ErrCount = 0

        ' check variables containers
        Dim cod_sc, mat_sc, nom_sc, sx, srv, cod_reg, p_joindre As String
        Dim nb_g, Numb, Index_Valid, Cnt As Integer
        Dim SystemKey, DateT, Valid, verify As String

        Index_annee = Today.Year()
        Index_mois = Today.Month()
        Index_absc = Today.Day()
        Index_h = TimeOfDay.Hour()
        Index_mn = TimeOfDay.Minute()
        Index_s = TimeOfDay.Second()
        Cpt_absc = 0
        ' x counts the rows shown in the list. It is incremented inside the UI lambda that builds
        ' each row.
        x = 0
        Dim RTItems As New ListViewItem("Items", 0)
        ' Clearing the list first means Items.Count - 1 always points at the row for the current
        ' file line, and the later inserts depend on that.
        Invoke(New Action(Sub() lvLogs.Items.Clear()))

        '-----------------------------------------------------------------------------------------
        If IO.File.Exists(ClassCon.myImportFile) Then
            ' Each line is one record. Its fields by index are: 0 company, 1 matricule, 2 enroll
            ' id or card number, 3 date, 4 time, 5 clock point. A line with fewer than three
            ' fields throws at strSplit(2), which is outside the Try, so it ends the whole DoWork.
            Dim LineText() As String = IO.File.ReadAllLines(ClassCon.myImportFile)
            For Each FileText In LineText
                ' Cancellation is checked only between lines, so a line already started always
                ' finishes. Setting e.Cancel lets RunWorkerCompleted see a cancelled run.
                If ImportFromFileBackgroundWorker.CancellationPending Then
                    Invoke(New Action(Sub()
                    Me.LinkCancelAsync.Enabled = False
                    Me.PnlStat.Hide()
                    End Sub))
                    e.Cancel = True
                    Exit For
                End If

                strSplit = FileText.Split("#")
                EnrollId = strSplit(2)
                ' The lookup results are reset for every line, so a lookup that finds no row
                ' leaves Nothing instead of the previous employee's values.
                nom_sc = Nothing
                mat_sc = Nothing
                sx = Nothing
                cod_reg = Nothing
                srv = Nothing
                cod_sc = Nothing

                '-------------------------------------------------------------------------------------------------
                If My.Settings.plat_form = 1 Then
                    ' This test is true only when both the company field and the matricule field
                    ' are empty. In that case, on platform 1 with corresp_mat_pers set, company
                    ' and matricule are found from the card number.
                    If Not (strSplit(0).ToString <> "" OrElse strSplit(1).ToString <> "") Then

                        If My.Settings.corresp_mat_pers Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                If Not My.Settings.disabled_pers Then
                                    ' The card number is left-padded with zeros to
                                    ' matricule_length; for example, "123" with a length of 6
                                    ' becomes "000123". rownum=1 limits the result to one row.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & SqlQuote(EnrollId.ToString().PadLeft(My.Settings.matricule_length, "0"c)) & "' And rownum=1"
                                Else
                                    ' With disabled_pers set, a card only matches if its PERSONNEL
                                    ' row has ACTIVE = 'O', so inactive staff are left unresolved.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & SqlQuote(EnrollId.ToString().PadLeft(My.Settings.matricule_length, "0"c)) & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If

                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ' Each row read overwrites the values, so the last row read wins.
                            ' Because of rownum=1, at most one row comes back.
                            While ClassCon.SQLReadORA.Read = True
                                cod_sc = ClassCon.SQLReadORA.Item(0).ToString
                                mat_sc = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                        End If

                    End If
                End If

                        ' A second lookup fills the name, sex and service. Platform 0 also gets
                        ' the matricule here from V_PERS, by company field and enroll id, and
                        ' platform 2 also gets COD_REG.
                        If My.Settings.plat_form = 0 Then
                            With ClassCon.mycommand
                                .Connection = ClassCon.sqlcon
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & SqlQuote(strSplit(0)) & "' and enroll_id ='" & SqlQuote(EnrollId.ToString) & "'"
                            End With
                            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                            While ClassCon.SQLread.Read = True
                                nom_sc = ClassCon.SQLread.Item(0).ToString
                                sx = ClassCon.SQLread.Item(1).ToString
                                mat_sc = ClassCon.SQLread.Item(2).ToString
                                srv = ClassCon.SQLread.Item(3).ToString
                            End While
                            ClassCon.SQLread.Close()
                        ElseIf My.Settings.plat_form = 1 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' When the file gave neither company nor matricule, the values
                                ' from the card lookup are used. On platform 2 that card lookup
                                ' never runs, so cod_sc and mat_sc are still Nothing, and SqlQuote
                                ' turns them into empty literals.
                                If Not (strSplit(0).ToString <> "" OrElse strSplit(1).ToString <> "") Then
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & SqlQuote(cod_sc) & "' and MAT_PERS ='" & SqlQuote(mat_sc) & "'"
                                Else
                                    .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & SqlQuote(strSplit(0)) & "' and MAT_PERS ='" & SqlQuote(strSplit(1)) & "'"
                                End If
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                nom_sc = ClassCon.SQLReadORA.Item(0).ToString
                                sx = ClassCon.SQLReadORA.Item(1).ToString
                                srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                        ElseIf My.Settings.plat_form = 2 Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                If Not (strSplit(0).ToString <> "" OrElse strSplit(1).ToString <> "") Then
                                    ' Platform 2's schema uses different columns (PREN_PERS, SEXE,
                                    ' COD_SERV, LIB_SERV) and also returns COD_REG, which is read
                                    ' as column 1.
                                    .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & SqlQuote(cod_sc) & "' and MAT_PERS ='" & SqlQuote(mat_sc) & "'"
                                Else
                                    .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & SqlQuote(strSplit(0)) & "' and MAT_PERS ='" & SqlQuote(strSplit(1)) & "'"
                                End If
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read = True
                                nom_sc = ClassCon.SQLReadORA.Item(0).ToString
                                cod_reg = ClassCon.SQLReadORA.Item(1).ToString
                                sx = ClassCon.SQLReadORA.Item(2).ToString
                                srv = ClassCon.SQLReadORA.Item(3).ToString
                            End While
                            ClassCon.SQLReadORA.Close()
                        End If

                ' The list and the labels belong to the UI thread: only their changes go there; the
                ' lookups above and the insert below stay on the worker (Mono's UI thread, given each
                ' line's whole work, painted nothing, the cancel's question included).
                Invoke(New Action(Sub()
                With lvLogs
                    ' The first cell is the file's company code, or cod_sc from the card lookup
                    ' when that field is empty.
                    If strSplit(0).ToString = "" Then .Items.Add(cod_sc) Else .Items.Add(strSplit(0))
                    ' The sub-item order here is fixed, and the inserts read it by index. 0
                    ' company, 1 matricule, 2 enroll id, 3 name, 4 service, 5 date, 6 time, 7
                    ' clock point, 8 COD_REG (platform 2; also the status cell).
                    With .Items.Item(.Items.Count - 1).SubItems
                        '----------------------------------------------------------------------------------
                        If My.Settings.plat_form = 0 Then
                            ' Platform 0 always shows the matricule from V_PERS. Platforms 1 and 2
                            ' prefer the file's matricule, zero-padded, so "42" with a length of 6
                            ' becomes "000042".
                            .Add(mat_sc)
                        ElseIf My.Settings.plat_form = 1 Then
                            If strSplit(1).ToString = "" Then
                                .Add(mat_sc)
                            Else
                                .Add(strSplit(1).ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            If strSplit(1).ToString = "" Then
                                .Add(mat_sc)
                            Else
                                .Add(strSplit(1).ToString.PadLeft(My.Settings.matricule_length, "0"c))
                            End If
                        End If
                        '----------------------------------------------------------------------------------

                        .Add(EnrollId.ToString)
                        .Add(nom_sc)
                        ' x is a captured local, so each Invoke adds one to the same counter.
                        x += 1
                        Me.LblReadCount.Text = (x).ToString + " ligne(s)"
                        .Add(srv)
                        .Add(strSplit(3))
                        .Add(strSplit(4))
                        .Add(strSplit(5))
                        ' For platforms 0 and 1, cod_reg is Nothing, but a cell is still added.
                        ' Index 8 must exist because the status colouring below uses it.
                        .Add(cod_reg)
                        Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).EnsureVisible()

                        '-------------------------------------------------------------------------------------------------
                        If sx = "Homme" Or sx = "M" Then
                            Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf sx = "Femme" Or sx = "F" Then
                            Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                End With
                ' Since the list was cleared first, the last row's Index + 1 equals x, so after
                ' five lines this label reads "5/5 ligne(s)".
                Me.LblWriteCount.Text = (Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).Index + 1).ToString + "/" + x.ToString + " ligne(s)"
                End Sub))

                '----------------------------------------------------------
                Try
                    ' The insert sits inside a Try, so a failed insert or an unreadable date only
                    ' marks this row, and the loop goes on to the next line.
                    If My.Settings.plat_form = 0 Then
                        DateAction = CDate(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(5).Text)
                        ' The year text and the day of year padded to three digits are joined as
                        ' strings, then stored as an integer. The 36th day of the year gives the
                        ' year's digits followed by 036.
                        Cod_Journee = CStr(DateAction.Year) + (DateAction.DayOfYear).ToString.PadLeft(3, "0")
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            ' The values come from row cells 0, 2, 5, 6 and 7, plus the computed
                            ' day code and a fixed 'I' in mouchard.
                            .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" + "values('" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(0).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(2).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(5).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(6).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(7).Text) + "','" + CStr(Cod_Journee) + "','I')"
                            .ExecuteNonQuery()
                        End With
                        Invoke(New Action(Sub()
                        Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
                        StrWrite = StrWrite + 1
                        Me.LblOnPnt.Text = (StrWrite).ToString + " ligne(s)"
                        End Sub))
                    ElseIf My.Settings.plat_form = 1 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' POINT_BRUT takes the same five cells as platform 0, with REF and IND
                            ' both fixed at '0'.
                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" + "values('" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(0).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(2).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(5).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(6).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(7).Text) + "','0','0')"
                            .ExecuteNonQuery()
                        End With
                        Invoke(New Action(Sub()
                        Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
                        StrWrite = StrWrite + 1
                        Me.LblOnPnt.Text = (StrWrite).ToString + " ligne(s)"
                        End Sub))

                    ElseIf My.Settings.plat_form = 2 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' Date and time are cut by position. For time "08:15:00", hour is
                            ' chars 0-1 ("08") and minute is chars 3-4 ("15"). For a dd/MM/yyyy
                            ' date, day is chars 0-1, month is chars 3-4 and year is chars 8-9.
                            ' Shorter text throws and is counted as a failure.
                            .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" + "values('" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(0).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(1).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(6).Text.Substring(0, 2)) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(6).Text.Substring(3, 2)) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(5).Text.Substring(0, 2)) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(5).Text.Substring(3, 2)) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(5).Text.Substring(8, 2)) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(2).Text) + "','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(7).Text) + "','','" + SqlQuote(Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(8).Text) + "','I','','M')"
                            .ExecuteNonQuery()
                        End With
                        Invoke(New Action(Sub()
                        Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
                        StrWrite = StrWrite + 1
                        Me.LblOnPnt.Text = (StrWrite).ToString + " ligne(s)"
                        End Sub))
                    End If

                Catch ex As Exception
                    ' Only when back_report holds the text "back_report" is the error appended to
                    ' "<strPath>.log" under str_startup_path. The file is opened in append mode
                    ' and closed for each error.
                    If My.Settings.back_report = "back_report" Then
                        ClassCon.myExportFile = My.Settings.str_startup_path + "\" + Me.strPath + ".log"
                        StrWriteFile = New StreamWriter(ClassCon.myExportFile, True)
                        StrWriteFile.WriteLine(Today.ToLongDateString + " " + TimeOfDay.ToShortTimeString + " " + ex.Message)
                        StrWriteFile.Close()
                    End If
                    Invoke(New Action(Sub()
                    ' Salmon in cell 8 marks a failed insert, while DarkSeaGreen marks a
                    ' successful one.
                    Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
                    ErrCount = ErrCount + 1
                    Me.LblOffPnt.Text = (ErrCount).ToString + " ligne(s)"
                    End Sub))
                End Try
                ' Mono paints only when the UI thread finds no message waiting: the worker leaves it
                ' a moment between two lines, so the counters and the cancel's question are drawn.
                Threading.Thread.Sleep(1)
            Next
        End If

        ' The final pass runs once after the loop, including after a cancel. It does not run if a
        ' line threw outside the Try.
        Invoke(New Action(Sub()
        If Not (Me.lvLogs.Items.Count = 0) Then
            For Each StrLine In Me.lvLogs.Items
                ' Rows whose clock point equals the third cell of the first entry in
                ' ListDevicesConnection are highlighted. That list needs at least one item
                ' whenever lvLogs has rows.
                If StrLine.SubItems(7).Text = Me.ListDevicesConnection.Items(0).SubItems(2).Text Then
                    StrLine.UseItemStyleForSubItems = False
                    StrLine.SubItems(7).BackColor = Color.PaleGoldenrod
                End If
                ' In VB, comparing a string with Nothing treats it as empty, so only rows with a
                ' name get a bold name cell.
                If Not (StrLine.SubItems(3).Text = Nothing) Then
                    StrLine.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                End If
            Next
        End If

        If Not (Me.lvLogs.Items.Count = 0) Then
            Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).EnsureVisible()
        End If

        ' Only the newest row keeps a sky-blue name cell. The row before it is set back to white.
        If Me.lvLogs.Items.Count >= 2 Then
            Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
        End If

        If Not (Me.lvLogs.Items.Count = 0) Then
            Me.lvLogs.Items.Item(Me.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        End If
        If Not (Me.lvLogs.Items.Count = 0) Then
            For Each StrLine In Me.lvLogs.Items
                ' Per-cell BackColor is ignored while UseItemStyleForSubItems is true. Until this
                ' is set, the status colours set during the loop do not show.
                StrLine.UseItemStyleForSubItems = False
                StrLine.SubItems(0).BackColor = Color.Gainsboro
                StrLine.SubItems(2).BackColor = Color.Gainsboro
                StrLine.SubItems(4).BackColor = Color.Gainsboro
                StrLine.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If

        ' The step icons change to show step 1 done and step 2 waiting.
        Pic1A.Image = My.Resources.ok24
        Pic1Loading.Image = Nothing
        Pic2Loading.Image = My.Resources.arrowright24
        Pic2B.Image = My.Resources.waitgif24
        End Sub))
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, whether it completed, was cancelled or threw, and
    ''' returns the form to its idle state.
    ''' </summary>
    Private Sub ImportFromFileBackgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ImportFromFileBackgroundWorker.RunWorkerCompleted

        Me.LinkCancelAsync.Enabled = False
        Me.PnlStat.Hide()

        Me.ToolStrip2.Enabled = True
        Me.PnlLoading.Hide()
    End Sub

    '----------------------------------------------------------------------------------------------------

    Private Sub AxCZKEM1_OnFinger()
        ' Records in lbRTShow that the device raised its finger event.
        Me.lbRTShow.Items.Add("RTEvent OnFinger Has been Triggered")
    End Sub

    Private Sub AxCZKEM1_OnVerify(ByVal iUserID As Integer)
        Me.lbRTShow.Items.Add("RTEvent OnVerify Has been Triggered,Verifying...")
        ' An iUserID of -1 means the verification failed. Any other value is the matched user's
        ' id.
        If (iUserID <> -1) Then
            Me.lbRTShow.Items.Add("Verified OK,the UserID is " + iUserID.ToString())
        Else
            Me.lbRTShow.Items.Add("Verified Failed... ")
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside one SQL string literal; for example,
    ''' O'Neil becomes O''Neil. Nothing gives an empty string, so the query text can still be built.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
