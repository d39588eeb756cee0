' Imports one device's clock-in records for a chosen date range from the database reached through
' sqlconMdb. It adds personnel data to each record and writes it to the table of the configured
' platform. BackgroundWorkerImportMdb_DoWork reads the CHECKINOUT rows day by day into a scratch
' ListView and looks up each badge in the source selected by My.Settings.plat_form. It then
' appends the result rows to lvLogs on the UI thread, inserts this device's rows and colours each
' one by outcome. BackgroundWorkerImportMdb_RunWorkerCompleted restores the interface, calls
' Auto_Log_Data, may open the error log and may delete the imported range from the source. Both
' handlers share form-level connections, commands and readers, the codes strIdDev and strIdCmp,
' and the range held by FrmImportFromMdb, which must be set before the worker starts.
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.IO
Imports System.Data
Imports System.Environment
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Handles"
    ''' <summary>
    ''' Runs on the worker thread, so every change to lvLogs and the form's controls goes through
    ''' Invoke, which blocks until the UI thread has run the delegate; the closures therefore see
    ''' and update locals such as iRow in order. An exception outside the two Try blocks, such as a
    ''' failed lookup query or a failed CDec conversion, ends the worker and reaches
    ''' RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BackgroundWorkerImportMdb_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerImportMdb.DoWork
        ' Never shown on screen: it only holds the raw punches, one item per record, with the
        ' badge number as its text and the short date and short time as its two subitems.
        Dim myLvwAdd As New ListView
        ' Default form instances are per thread: the dialog's choice is read on the UI thread.
        Dim blCorrespondence As Boolean = Invoke(New Func(Of Boolean)(Function() FrmImportFromMdb.CorrespondenceCheckBox.Checked))
        Try
            'Check the DB Connection ==> OK
            If sqlconMdb.State <> ConnectionState.Closed Then sqlconMdb.Close()
            ' The connection is closed first so EstablishConnection_Mdb starts from a closed state
            ' whatever an earlier import left open; nothing here closes it afterwards, and
            ' RunWorkerCompleted reuses it for the delete.
            EstablishConnection_Mdb()
            Dim sDater1 As Date = FrmImportFromMdb.sDate1
            Dim sDater2 As Date = FrmImportFromMdb.sDate2
            ' Both ends are inclusive: with sDate1 on the 1st and sDate2 on the 3rd, the loop
            ' queries three days. Only sDay.Date is used in the query, so any time part carried by
            ' sDate1 does not matter.
            Dim sDay As Date = sDater1
            Do While sDay <= sDater2
                With mycommandMdb
                    .Connection = sqlconMdb
                    ' sDay.Date is joined as text in the current culture's short date form and
                    ' matched with LIKE against CHECKTIME formatted as dd/mm/yyyy, e.g.
                    ' '05/03/2024%'; a day only matches when both texts have the same shape. The
                    ' subquery puts the badge number into column 2, IDNUM.
                    .CommandText = "select USERID,CHECKTIME,(SELECT USERINFO.Badgenumber FROM USERINFO WHERE USERINFO.USERID=CHECKINOUT.USERID) AS IDNUM from CHECKINOUT WHERE USERID IS NOT NULL AND Format([CHECKTIME],'dd/mm/yyyy') LIKE '" & sDay.Date & "%'"
                End With
                ' SQLreadMdb is a shared field; it must be closed before the next day's
                ' ExecuteReader on the same command.
                SQLreadMdb = mycommandMdb.ExecuteReader
                Do While SQLreadMdb.Read
                    With myLvwAdd
                        ' Item(2) is IDNUM, the badge number, which later drives every personnel
                        ' lookup.
                        .Items.Add(SQLreadMdb.Item(2).ToString)
                        With .Items(.Items.Count - 1).SubItems
                            ' CHECKTIME goes to text and back to Date through VB's implicit
                            ' conversion with the current culture, then yields the short date and
                            ' short time texts that later fill columns 5 and 6 of lvLogs.
                            Dim ddate As Date = SQLreadMdb.Item(1).ToString
                            .Add(ddate.ToShortDateString)
                            Dim dTime As Date = SQLreadMdb.Item(1).ToString
                            .Add(dTime.ToShortTimeString)
                        End With
                    End With
                Loop
                SQLreadMdb.Close()
                sDay = sDay.AddDays(1)
            Loop
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
            ' The days after the failed one were not read: RunWorkerCompleted deletes nothing.
            e.Cancel = True
        End Try
        ' Also reached after a failed read, so rows read before the failure are still listed and
        ' written: if the second day fails, the first day's rows are imported.
        If myLvwAdd.Items.Count = 0 Then
            Exit Sub
        End If

        ' Rows from an earlier import of this device (column 7 equals strIdDev) are dropped first,
        ' so a re-import does not list them twice. A copy is walked, as removing shifts the list.
        ' The list and the labels belong to the UI thread: they are changed there.
        Invoke(New Action(Sub()
        If lvLogs.Items.Count <> 0 Then
            For Each item As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                If item.SubItems(7).Text = strIdDev Then
                    item.Remove()
                End If
            Next
        End If
        End Sub))

        ' Counts the rows added to lvLogs; it is updated inside the Invoke closures and is the
        ' total shown in both counters.
        Dim iRow As Integer = 0
        If myLvwAdd.Items.Count <> 0 Then
            ' On the UI thread: under Mono a balloon shown from the worker is never painted nor closed,
            ' and the next import can crash the program.
            Invoke(New Action(Sub() NotifyIcon1.ShowBalloonTip(100, "Information", "Le nombre des lignes de pointages dans la base de données est " & myLvwAdd.Items.Count, ToolTipIcon.Info)))


            For Each item As ListViewItem In myLvwAdd.Items

                ' These six values are reset to Nothing for each punch, so a badge with no match
                ' leaves them Nothing instead of carrying over the previous person's data.
                Dim nouveauNom As String = Nothing
                Dim nouveauSexe As String = Nothing
                Dim nouveauMatricule As String = Nothing
                Dim nouveauService As String = Nothing
                Dim NewCodSoc As String = Nothing
                Dim nouveauMatricule2 As String = Nothing


                If My.Settings.plat_form = 0 Then ' 0=>l'app v6 ou v7, 1=>CTP2 NC et 2=>CTP2 C
                    With mycommand
                        .Connection = sqlcon
                        .Parameters.Clear()
                        If My.Settings.multi_cmp_mode = False Then
                            ' Single-company mode restricts the match to strIdCmp, or to empty
                            ' text when strIdCmp is Nothing; the multi-company query returns
                            ' COD_SOC instead, and that becomes the row's company.
                            .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=@cod_soc and enroll_id =@enroll_id"
                            .Parameters.AddWithValue("@cod_soc", If(strIdCmp, ""))
                        Else
                            .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =@enroll_id"
                        End If
                        .Parameters.AddWithValue("@enroll_id", item.SubItems(0).Text)
                    End With
                    ' When several rows match, each Read overwrites the variables, so the last row
                    ' returned wins; when no row matches, they stay Nothing.
                    SQLread = mycommand.ExecuteReader
                    Do While SQLread.Read
                        nouveauNom = SQLread.Item(0).ToString
                        nouveauSexe = SQLread.Item(1).ToString
                        nouveauMatricule = SQLread.Item(2).ToString
                        nouveauService = SQLread.Item(3).ToString
                        If My.Settings.multi_cmp_mode = True Then
                            NewCodSoc = SQLread.Item(4).ToString
                        End If
                    Loop
                    SQLread.Close()
                ElseIf My.Settings.plat_form = 1 Then
                    If blCorrespondence = False Then
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' Without correspondence, the badge number itself is taken as the
                            ' personnel number within company strIdCmp. Name and first name are
                            ' joined with one space, and the service label comes from a subquery.
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("cod_soc", If(strIdCmp, ""))
                            ' The badge text is left-padded with zeros to matricule_length, e.g.
                            ' "42" with a length of 6 becomes "000042".
                            .Parameters.AddWithValue("mat_pers", item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            nouveauNom = SQLReadORA.Item(0).ToString
                            nouveauSexe = SQLReadORA.Item(1).ToString
                            nouveauService = SQLReadORA.Item(2).ToString
                        Loop
                        SQLReadORA.Close()
                    Else
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' With correspondence, the card number is first mapped to a company
                            ' and a personnel number, and a second query then reads the person
                            ' with that pair.
                            If My.Settings.disabled_pers = False Then
                                .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"
                            Else
                                ' When disabled_pers is on, a mapping is only accepted if the
                                ' mapped person's ACTIVE flag is 'O'; any other card leaves the
                                ' company and the number Nothing.
                                .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            .Parameters.AddWithValue("num_carte", item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            NewCodSoc = SQLReadORA.Item(0).ToString
                            nouveauMatricule = SQLReadORA.Item(1).ToString
                        Loop
                        SQLReadORA.Close()


                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            ' If the card was not mapped, both parameters are empty text and the
                            ' name, sex and service stay Nothing.
                            .Parameters.AddWithValue("cod_soc", If(NewCodSoc, ""))
                            .Parameters.AddWithValue("mat_pers", If(nouveauMatricule, ""))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            nouveauNom = SQLReadORA.Item(0).ToString
                            nouveauSexe = SQLReadORA.Item(1).ToString
                            nouveauService = SQLReadORA.Item(2).ToString
                        Loop
                        SQLReadORA.Close()
                    End If
                ElseIf My.Settings.plat_form = 2 Then
                    If blCorrespondence = False Then
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' Matched on the padded badge number alone, across all companies. This
                            ' query also returns COD_REG, which is kept in nouveauMatricule2 and
                            ' written later, and COD_SOC.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV,COD_SOC from PERSONNEL where MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("mat_pers", item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            nouveauNom = SQLReadORA.Item(0).ToString
                            nouveauMatricule2 = SQLReadORA.Item(1).ToString
                            nouveauSexe = SQLReadORA.Item(2).ToString
                            nouveauService = SQLReadORA.Item(3).ToString
                            NewCodSoc = SQLReadORA.Item(4).ToString
                        Loop
                        SQLReadORA.Close()
                    Else
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
                            ' CDec converts the raw, unpadded badge text to a number for N_CARTE;
                            ' a badge text that is not numeric throws here, outside any Try.
                            .Parameters.AddWithValue("n_carte", CDec(item.SubItems(0).Text))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            NewCodSoc = SQLReadORA.Item(0).ToString
                            nouveauMatricule = SQLReadORA.Item(1).ToString
                        Loop
                        SQLReadORA.Close()

                        ' The same person query as in the branch above, but filtered by the mapped
                        ' company and number, so COD_SOC is not read again.
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                            .Parameters.AddWithValue("cod_soc", If(NewCodSoc, ""))
                            .Parameters.AddWithValue("mat_pers", If(nouveauMatricule, ""))
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            nouveauNom = SQLReadORA.Item(0).ToString
                            nouveauMatricule2 = SQLReadORA.Item(1).ToString
                            nouveauSexe = SQLReadORA.Item(2).ToString
                            nouveauService = SQLReadORA.Item(3).ToString
                        Loop
                        SQLReadORA.Close()
                    End If
                End If


                ' Built on the UI thread. The rest of the file uses this row layout: 0 company, 1
                ' personnel number, 2 badge, 3 name, 4 service, 5 date, 6 time, 7 device code
                ' strIdDev, 8 COD_REG.
                Invoke(New Action(Sub()
                With lvLogs
                    ' In multi-company mode on platforms 0 and 2, the company column is NewCodSoc.
                    ' Otherwise it is strIdCmp, except when a platform 2 lookup without
                    ' correspondence found the person and so supplies that person's COD_SOC.
                    If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                        If FrmImportFromMdb.CorrespondenceCheckBox.Checked = False Then
                            .Items.Add(If(NewCodSoc, strIdCmp)) ' platforms 0 and 1 look up no company: the terminal's is kept
                        Else
                            .Items.Add(strIdCmp) 'ENTREPRISE
                        End If
                        'PERSONNEL
                    Else
                        .Items.Add(NewCodSoc)
                        'CORRESPONDENCE
                    End If

                    ' Subitem 0 already holds the company text, so each Add below appends the next
                    ' column in order; reordering them would shift every column index used later.
                    With .Items(.Items.Count - 1).SubItems
                        If My.Settings.plat_form = 0 Then
                            .Add(nouveauMatricule) 'PERSONNEL
                        ElseIf My.Settings.plat_form = 1 Then
                            'ORACLE
                            If FrmImportFromMdb.CorrespondenceCheckBox.Checked = False Then
                                ' Without correspondence, the personnel number shown is the padded
                                ' badge itself rather than a looked-up value.
                                .Add(item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0")) 'PERSONNEL
                            Else
                                .Add(nouveauMatricule) 'CORRESPONDENCE
                            End If
                        ElseIf My.Settings.plat_form = 2 Then
                            'ORACLE2006
                            If FrmImportFromMdb.CorrespondenceCheckBox.Checked = False Then
                                .Add(item.SubItems(0).Text.PadLeft(My.Settings.matricule_length, "0")) 'PERSONNEL
                            Else
                                .Add(nouveauMatricule) 'CORRESPONDENCE
                            End If
                        End If
                        .Add(item.SubItems(0).Text) 'SAGEM2
                        .Add(nouveauNom)

                        ' The read counter shows the rows added so far, and the write counter
                        ' restarts from zero of that total.
                        iRow += 1
                        LblReadCount.Text = iRow & " ligne(s)"
                        LblWriteCount.Text = "0/" & iRow & " ligne(s)"


                        .Add(nouveauService)
                        .Add(item.SubItems(1).Text)
                        .Add(item.SubItems(2).Text)
                        ' Later passes select, colour and write rows by comparing this column with
                        ' strIdDev.
                        .Add(strIdDev) 'mouchard
                        .Add(nouveauMatricule2)

                        ' Picks image 0, 1 or 2 of the list's image list from the sex text. Both
                        ' the word and the one-letter forms are accepted, and anything else,
                        ' including Nothing, gets image 2.
                        If nouveauSexe = "Homme" Or nouveauSexe = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf nouveauSexe = "Femme" Or nouveauSexe = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If
                    End With
                End With
                End Sub))
            Next
        Else
            Exit Sub
        End If

        ' Runs once, after all rows are added, over every row in lvLogs, including rows imported
        ' earlier from other devices.
        Invoke(New Action(Sub()
        If lvLogs.Items.Count <> 0 Then
            For Each oItm As ListViewItem In lvLogs.Items
                If oItm.SubItems(7).Text = strIdDev Then
                    ' Must be False for a subitem's own BackColor or Font to be painted instead of
                    ' the item's style.
                    oItm.UseItemStyleForSubItems = False
                    ' The device's colour is read from column 6 of its ListDevicesConnection row
                    ' as three 3-digit groups, e.g. "255128000" gives red 255, green 128 and blue
                    ' 0.
                    oItm.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(strCountDev).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(strCountDev).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(strCountDev).SubItems(6).Text.Substring(6, 3)))
                End If

                'identifier les matricules introuvable dans la base
                If oItm.SubItems(3).Text <> Nothing Then
                    ' VB compares a string with Nothing as with empty text, so every row with a
                    ' name is set bold and rows with no match keep the regular font.
                    oItm.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                End If
            Next
        End If

        ' lvLogs cannot be empty here, because at least one row was just added. Only the newest
        ' row's name is highlighted, and every other one goes back to white.
        lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

        For Each oRow As ListViewItem In lvLogs.Items
            oRow.SubItems(3).BackColor = Color.White
        Next
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue


        'Vider remplir les pointages a la base des données
        If lvLogs.Items.Count <> 0 Then
            For Each item As ListViewItem In lvLogs.Items
                ' Columns 0, 2, 4 and 6 are shaded on every row, so shaded and unshaded columns
                ' alternate across the list.
                item.UseItemStyleForSubItems = False
                item.SubItems(0).BackColor = Color.Gainsboro
                item.SubItems(2).BackColor = Color.Gainsboro
                item.SubItems(4).BackColor = Color.Gainsboro
                item.SubItems(6).BackColor = Color.Gainsboro
            Next
        End If

        ' Status images: the reading step is marked done and the writing step as in progress; the
        ' last Invoke of the method marks the writing step done.
        Pic1A.Image = My.Resources.Resources.ok24
        Pic1Loading.Image = Nothing
        Pic2Loading.Image = My.Resources.Resources.arrowright24
        Pic2B.Image = My.Resources.Resources.waitgif24
        End Sub))

        ' lvLogs is read here from the worker thread. Only rows tagged with this device are
        ' written, so rows left from other devices' imports are not written in this run.
        For Each item0 As ListViewItem In lvLogs.Items

            'Function TimeStamp *****************************************************************
            If item0.SubItems(7).Text = strIdDev Then
                ' In VB, a local declared without an initializer inside a loop keeps its value
                ' from the previous pass, so intRow2 counts 1, 2, 3 … across the written rows.
                Dim intRow2 As Integer
                intRow2 += 1
                Invoke(New Action(Sub() LblWriteCount.Text = intRow2 & "/" & iRow & " ligne(s)"))
                Try

                    If My.Settings.plat_form = 0 Then 'NON CTP2
                        ' The column 5 text is parsed back to Date with the current culture. For 5
                        ' February 2024, DayOfYear is 36, which is padded to "036", so cod_jour
                        ' becomes 2024036.
                        Dim dateHeures As Date = item0.SubItems(5).Text
                        Dim vcod_jour As Integer = dateHeures.Year & dateHeures.DayOfYear.ToString.PadLeft(3, "0")
                        With mycommand
                            .Connection = sqlcon
                            .Parameters.Clear()
                            .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(@cod_soc,@enroll_id,@jour,@heure,@num_point,@cod_jour,'A')"
                            .Parameters.AddWithValue("@cod_soc", item0.SubItems(0).Text)
                            .Parameters.AddWithValue("@enroll_id", item0.SubItems(2).Text)
                            ' jour and heure are sent as the list texts, not as Date values.
                            .Parameters.AddWithValue("@jour", item0.SubItems(5).Text)
                            .Parameters.AddWithValue("@heure", item0.SubItems(6).Text)
                            .Parameters.AddWithValue("@num_point", item0.SubItems(7).Text)
                            .Parameters.AddWithValue("@cod_jour", vcod_jour.ToString)
                            .ExecuteNonQuery()
                        End With
                    ElseIf My.Settings.plat_form = 1 Then 'CTP2
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                            .Parameters.AddWithValue("cod_soc", item0.SubItems(0).Text)
                            ' NUM_CARTE receives the unpadded badge from column 2, while the
                            ' lookup used the padded form.
                            .Parameters.AddWithValue("num_carte", item0.SubItems(2).Text)
                            .Parameters.AddWithValue("jour", item0.SubItems(5).Text)
                            .Parameters.AddWithValue("heure", item0.SubItems(6).Text)
                            .Parameters.AddWithValue("num_point", item0.SubItems(7).Text)
                            .ExecuteNonQuery()
                        End With
                    ElseIf My.Settings.plat_form = 2 Then 'CTP2.2
                        With ORAcommand
                            .Connection = sqlORA
                            .Parameters.Clear()
                            ' The date and time are cut out of their texts by position, which
                            ' assumes a short date shaped like "05/03/2024" and a short time
                            ' shaped like "08:07".
                            .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:days,:months,:years,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                            .Parameters.AddWithValue("cod_soc", item0.SubItems(0).Text)
                            .Parameters.AddWithValue("mat_pers", item0.SubItems(1).Text)
                            ' For "08:07", h_point is "08" and min_point is "07".
                            .Parameters.AddWithValue("h_point", item0.SubItems(6).Text.Substring(0, 2))
                            .Parameters.AddWithValue("min_point", item0.SubItems(6).Text.Substring(3, 2))
                            ' For "05/03/2024", days is "05", months is "03" and years is "24",
                            ' taken from characters 8 and 9.
                            .Parameters.AddWithValue("days", item0.SubItems(5).Text.Substring(0, 2))
                            .Parameters.AddWithValue("months", item0.SubItems(5).Text.Substring(3, 2))
                            .Parameters.AddWithValue("years", item0.SubItems(5).Text.Substring(8, 2))
                            .Parameters.AddWithValue("n_carte", item0.SubItems(2).Text)
                            .Parameters.AddWithValue("num_pointeuse", item0.SubItems(7).Text)
                            ' Column 8 holds the COD_REG read during the lookup; it is read here,
                            ' before the Invoke below clears it.
                            .Parameters.AddWithValue("cod_reg", item0.SubItems(8).Text)
                            .ExecuteNonQuery()
                        End With
                    End If

                    Invoke(New Action(Sub()
                    ' Column 8 turns green on success and its text is cleared, so from then on
                    ' only the colour shows the result.
                    item0.SubItems(8).BackColor = Color.DarkSeaGreen
                    If item0.SubItems(8).Text <> "" Then
                        item0.SubItems(8).Text = ""
                    End If
                    End Sub))
                Catch ex As Exception
                    ' A failed insert is logged only when back_report holds that exact text. The
                    ' row is still marked and the loop goes on with the next row.
                    If My.Settings.back_report = "back_report" Then
                        ' myExportFile is a form-level field, so RunWorkerCompleted later opens
                        ' this same file.
                        myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                        Dim sw As New IO.StreamWriter(myExportFile, True)
                        sw.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                        sw.Close()
                    End If

                    Invoke(New Action(Sub()
                    item0.SubItems(8).BackColor = Color.Salmon
                    If item0.SubItems(8).Text <> "" Then
                        item0.SubItems(8).Text = ""
                    End If
                    End Sub))
                End Try
            End If
            'Function TimeStamp *****************************************************************
        Next
        ' Set once the write loop ends, whatever the individual results were.
        Invoke(New Action(Sub() Pic2B.Image = My.Resources.Resources.ok24))
    End Sub

    ''' <summary>
    ''' Controls are changed directly here, which relies on the worker having been started from the
    ''' UI thread, where BackgroundWorker raises this event.
    ''' </summary>
    Private Sub BackgroundWorkerImportMdb_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerImportMdb.RunWorkerCompleted
        ToolStrip2.Enabled = True : PnlLoading.Hide()
        ' An exception thrown out of DoWork arrives here. The message of its innermost exception
        ' is shown, and neither Auto_Log_Data nor the delete runs.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.GetBaseException.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End If
        Auto_Log_Data()

        If My.Settings.back_report = "back_report" Then
            ' Process.Start with a file path opens the file in the program the shell associates
            ' with it. When myExportFile was never set, File.Exists returns False for Nothing and
            ' nothing is opened.
            If File.Exists(myExportFile) Then Process.Start(myExportFile)
        End If

        Try
            ' The delete uses the same day-by-day range and the same Format/LIKE filter as the
            ' read. It covers the whole range whatever the write results were, but only when every
            ' day was read (a failed read sets Cancelled).
            If FrmImportFromMdb.DeletePntCheckBox.Checked = True AndAlso Not e.Cancelled Then

                Dim sDater1 As Date = FrmImportFromMdb.sDate1
                Dim sDater2 As Date = FrmImportFromMdb.sDate2
                Dim sDay As Date = sDater1
                Do While sDay <= sDater2
                    With mycommandMdb
                        .Connection = sqlconMdb
                        ' Runs on sqlconMdb as DoWork left it. An exception on any day ends the
                        ' loop and the empty Catch drops it, so the later days of the range stay
                        ' in the source.
                        .CommandText = "Delete from CHECKINOUT WHERE USERID IS NOT NULL AND Format([CHECKTIME],'dd/mm/yyyy') LIKE '" & sDay.Date & "%'"
                        .ExecuteNonQuery()
                    End With
                    sDay = sDay.AddDays(1)
                Loop
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
