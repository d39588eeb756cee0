' Reads every attendance record from the terminal in row 1 of ListDevicesConnection, looks up the
' person behind each enroll number, lists one row per record in lvLogs, then writes that
' terminal's rows to a table and colours each row's last cell green on success or salmon on
' failure. My.Settings.plat_form picks the table layout: 0 uses mycommand on sqlcon, while 1 and 2
' use ORAcommand on sqlORA, each read through the shared SQLread or SQLReadORA reader. The method
' has two nearly identical halves, chosen by the terminal's type text, and they differ mainly in
' how the device call returns the enroll number and time. The pass that writes to the database
' finds each value by its cell position in the lvLogs rows that the read pass built, so both
' passes must keep the same column order. SqlText and SqlNumber format values before they are
' placed inside the SQL strings.
Imports System.Net.WebClient
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Math
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Data.OracleClient

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole read, look-up, display and write sequence for the terminal in
    ''' ListDevicesConnection.Items(1), which is the second row of that list, and never any other
    ''' row. Both halves disable the terminal before reading and re-enable it in a Finally block.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker2_DoWork), sender, e) : Exit Sub

        ' A new BackgroundWorker instance is passed here, not sender or BackgroundWorker2.
        Dim bgWorker As New System.ComponentModel.BackgroundWorker
        Call BackgroundProcessLogicMethod(bgWorker)
        ' ReadCount counts the records read in this run and feeds both labels. CountWrite counts
        ' the rows sent to the database. idwErrorCode receives the device's last error only when
        ' no data was read.
        Dim ReadCount As Integer = 0
        Dim idwErrorCode As Integer
        Dim CountWrite As Integer

        ' The exact, case-sensitive texts "TFT" and "IFace" in the device row's column 3 take the
        ' string enroll-number path, which also reports seconds. Any other text takes the integer
        ' path further down.
        If ListDevicesConnection.Items(1).SubItems(3).Text = "TFT" OrElse ListDevicesConnection.Items(1).SubItems(3).Text = "IFace" Then

            ' The read call overwrites vEnrollNumber on every iteration, so the empty starting
            ' value is never looked up.
            Dim vEnrollNumber As String = ""
            Dim myDate As DateTime

            Dim newlvitem2 As New ListViewItem("Items", 0)

            ' Rows left from an earlier run of this terminal are dropped before reloading. The
            ' loop walks a copied array, so removing items does not disturb the enumeration. Rows
            ' from other terminals, matched by column 7, are kept.
            If lvLogs.Items.Count <> 0 Then
                For Each newlvitem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If newlvitem.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then
                        newlvitem.Remove()
                    End If
                Next
            End If

            ' The terminal is disabled (0) before the Try block opens. The Finally block
            ' re-enables it (1) even when a query or the colour parsing throws partway through.
            axCZKEM2.EnableDevice(iMachineNumber2, 0)
            Try

            ' When sReadLogData is False, nothing is listed or written, and the Else branch only
            ' reports why.
            If sReadLogData Then

                Dim vDay As Integer : Dim vMonth As Integer : Dim vYear As Integer
                Dim vHour As Integer : Dim vMin As Integer : Dim vSec As Integer
                Dim VerifyMode As Integer
                Dim InOutMode As Integer : Dim VWorkCode As Integer

                Dim vNomPERS As String : Dim vSEX As String : Dim vMATPERS As String
                Dim vLnSrv As String
                Dim CodReg As String : Dim vCodSoc As String

                ' Each call yields one record and the loop ends when the call returns False.
                ' VerifyMode, InOutMode, VWorkCode and vSec are filled on each call.
                While axCZKEM2.SSR_GetGeneralLogData(iMachineNumber2, vEnrollNumber, VerifyMode, InOutMode, vYear, vMonth, vDay, vHour, vMin, vSec, VWorkCode)

                    ' These are reset for every record so that a person the database does not know
                    ' gets Nothing, not the previous record's name, sex, service or company.
                    vNomPERS = Nothing
                    vSEX = Nothing
                    vMATPERS = Nothing
                    vLnSrv = Nothing
                    vCodSoc = Nothing
                    CodReg = Nothing

                    ' With plat_form 0, a single query on V_PERS supplies everything. Values 1 and
                    ' 2 query the Oracle tables, and any other value skips the lookup entirely.
                    If My.Settings.plat_form = 0 Then

                        With mycommand
                            .Connection = sqlcon
                            ' In single-company mode the company code comes from column 7 of the
                            ' device row. In multi-company mode the lookup uses enroll_id alone,
                            ' and the COD_SOC it returns is kept in vCodSoc and later fills
                            ' column 0.
                            If My.Settings.multi_cmp_mode = False Then
                                ' SqlText doubles embedded quotes, so an enroll number containing
                                ' ' cannot close the literal early.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & SqlText(ListDevicesConnection.Items(1).SubItems(7).Text) & "' and enroll_id ='" & SqlText(vEnrollNumber.ToString) & "'"
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & SqlText(vEnrollNumber.ToString) & "'"
                            End If
                        End With
                        SQLread = mycommand.ExecuteReader
                        ' If several rows match, the last one read wins. If none match, the
                        ' variables stay Nothing.
                        While SQLread.Read
                            vNomPERS = SQLread(0).ToString
                            vSEX = SQLread(1).ToString
                            vMATPERS = SQLread(2).ToString
                            vLnSrv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                vCodSoc = SQLread(4).ToString
                            End If
                        End While
                        ' The reader is closed here so the shared connection can run the next
                        ' lookup or insert.
                        SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then

                        ' Without correspondence, the enroll number padded with zeros to
                        ' matricule_length is used directly as MAT_PERS under the device's
                        ' company; for example, "42" with length 6 becomes "000042". With
                        ' correspondence, the card table is read first to find the company and
                        ' matricule.
                        If My.Settings.corresp_mat_pers = False Then

                            With ORAcommand
                                .Connection = sqlORA
                                ' The name comes back as family name, a space and first name. A
                                ' correlated subquery supplies the service label as SRV.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from " & _
                                "SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from " & _
                                "PERSONNEL where COD_SOC='" & SqlText(ListDevicesConnection.Items(1).SubItems(7).Text) & "' and MAT_PERS ='" & SqlText(vEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                vNomPERS = SQLReadORA(0).ToString
                                vSEX = SQLReadORA(1).ToString
                                vLnSrv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()

                        Else

                            With ORAcommand
                                .Connection = sqlORA
                                ' rownum=1 keeps at most one card row. With disabled_pers set, the
                                ' extra condition requires the person's ACTIVE flag to be 'O', so
                                ' a card belonging to an inactive person returns nothing and
                                ' vCodSoc and vMATPERS stay Nothing.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & SqlText(vEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "' And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & SqlText(vEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                vCodSoc = SQLReadORA(0).ToString
                                vMATPERS = SQLReadORA(1).ToString
                            End While
                            SQLReadORA.Close()

                            ' The second query uses the company and matricule found by the first.
                            ' If the first query found nothing, SqlText turns Nothing into "", and
                            ' the query compares against empty strings.
                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS," & _
                                "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & SqlText(vCodSoc) & "' and MAT_PERS ='" & SqlText(vMATPERS) & "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                vNomPERS = SQLReadORA(0).ToString
                                vSEX = SQLReadORA(1).ToString
                                vLnSrv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()

                        End If

                    ElseIf My.Settings.plat_form = 2 Then

                        With ORAcommand
                            .Connection = sqlORA
                            ' SqlNumber inserts the enroll number bare when it is all digits and
                            ' quoted otherwise: "1234" gives N_CARTE=1234, and "12A" gives
                            ' N_CARTE='12A'. This path does no zero-padding and adds no rownum
                            ' limit.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=" & SqlNumber(vEnrollNumber) & ""
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            vCodSoc = SQLReadORA(0).ToString
                            vMATPERS = SQLReadORA(1).ToString
                        End While
                        SQLReadORA.Close()

                        With ORAcommand
                            .Connection = sqlORA
                            ' This layout uses the column names PREN_PERS, SEXE, LIB_SERV and
                            ' COD_SERV. It is the only lookup that fills CodReg, which later
                            ' travels in the status cell's Tag.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE," & _
                            "(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & SqlText(vCodSoc) & "' and MAT_PERS ='" & SqlText(vMATPERS) & "'"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            vNomPERS = SQLReadORA(0).ToString
                            CodReg = SQLReadORA(1).ToString
                            vSEX = SQLReadORA(2).ToString
                            vLnSrv = SQLReadORA(3).ToString
                        End While
                        SQLReadORA.Close()

                    End If

                    With lvLogs
                        ' The company cell is chosen as follows. With plat_form 0 and
                        ' multi_cmp_mode off, it is the device's column 7. With plat_form 1 and
                        ' correspondence on, it is vCodSoc. With multi_cmp_mode on and plat_form 0
                        ' or 2, it is vCodSoc. With plat_form 2, multi_cmp_mode off and
                        ' corresp_mat_pers off, it is the device's company even though the lookup
                        ' found vCodSoc.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(1).SubItems(7).Text)
                            Else
                                .Items.Add(vCodSoc)
                            End If
                        Else
                            .Items.Add(vCodSoc)
                        End If

                        ' The cells after the item text are 1 matricule, 2 enroll number, 3 name,
                        ' 4 service, 5 date, 6 time, 7 device identifier and 8 status. The
                        ' colouring and insert code read them by these positions. A plat_form
                        ' outside 0 to 2 adds no matricule cell, which shifts every later cell one
                        ' place left.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(vMATPERS)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' In this mode the matricule shown is the padded enroll number
                                    ' used in the lookup, because no separate matricule was
                                    ' fetched.
                                    .Add(vEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(vMATPERS)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(vMATPERS)
                            End If

                            .Add(vEnrollNumber.ToString)
                            .Add(vNomPERS)

                            ' The counters are updated inside the loop so the labels follow
                            ' progress. The write label is reset to "0/N" until the write pass
                            ' starts.
                            ReadCount = ReadCount + 1
                            Me.LblReadCount.Text = ReadCount & " ligne(s)"
                            Me.LblWriteCount.Text = "0/" & ReadCount & " ligne(s)"

                            .Add(vLnSrv)
                            ' Day and month are zero-padded to two digits, so day 5 of month 3
                            ' gives "05/03/" followed by the four-digit year. The plat_form 2
                            ' insert depends on this fixed width.
                            .Add(vDay.ToString("00") & "/" & vMonth.ToString("00") & "/" & vYear.ToString)
                            ' Hour 7 and minute 5 give "07:05". Seconds are not shown.
                            .Add(vHour.ToString("00") & ":" & vMin.ToString("00"))
                            ' Column 7 holds the device row's column 2 text. Every later filter
                            ' for "rows of this terminal" compares against it.
                            .Add(ListDevicesConnection.Items(1).SubItems(2).Text)
                            .Add("")
                            ' The status cell starts empty. Its Tag carries CodReg, which is set
                            ' only by the plat_form 2 lookup and otherwise stays Nothing.
                            .Item(.Count - 1).Tag = CodReg
                        End With

                        ' Comparing Nothing with a string treats it as "", so a person who was not
                        ' found safely falls through to icon 2.
                        If vSEX = "Homme" Or vSEX = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf vSEX = "Femme" Or vSEX = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If

                    End With

                End While

                If lvLogs.Items.Count <> 0 Then
                    ' This pass runs over every row in the list, not only this terminal's rows.
                    ' UseItemStyleForSubItems must be False for per-cell colours to show.
                    For Each newlvitem As ListViewItem In lvLogs.Items
                        If newlvitem.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then

                            newlvitem.UseItemStyleForSubItems = False

                            ' The device's column 6 must hold at least nine digits, read as three
                            ' 3-digit components: "255128000" gives red 255, green 128 and blue 0.
                            ' Shorter or non-numeric text throws here, and no Catch exists at this
                            ' level.
                            newlvitem.SubItems(7).BackColor = Color.FromArgb _
                            (
                            CInt(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(0, 3)),
                            CInt(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(3, 3)),
                            CInt(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(6, 3))
                            )

                        End If

                        ' An empty name equals Nothing in this comparison, so only rows with a
                        ' name become bold.
                        If Not newlvitem.SubItems(3).Text = Nothing Then
                            newlvitem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If

                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                ' The list scrolls to the newest row.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' Every other row goes back to white, so only the newest row is highlighted in
                ' sky blue.
                For Each newlvitem As ListViewItem In lvLogs.Items
                    newlvitem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If


                ' Columns 0, 2, 4 and 6 of every row get a grey background, which produces
                ' alternating column shading.
                If lvLogs.Items.Count <> 0 Then
                    For Each newlvitem As ListViewItem In lvLogs.Items
                        newlvitem.UseItemStyleForSubItems = False
                        newlvitem.SubItems(0).BackColor = Color.Gainsboro
                        newlvitem.SubItems(2).BackColor = Color.Gainsboro
                        newlvitem.SubItems(4).BackColor = Color.Gainsboro
                        newlvitem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The step indicators show reading as done and writing as in progress.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24


                ' Only this terminal's rows are written. Each row has its own Try block, so one
                ' failed insert marks that row and the loop moves on to the next.
                For Each newlvitem As ListViewItem In lvLogs.Items
                    If newlvitem.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then

                        CountWrite += 1
                        Me.LblWriteCount.Text = CountWrite & "/" & ReadCount & " ligne(s)"

                        Try

                            If My.Settings.plat_form = 0 Then

                                ' CDate parses the "dd/MM/yyyy" text using the current culture, so
                                ' that culture must read the day first for the date to parse
                                ' correctly.
                                myDate = CDate(newlvitem.SubItems(5).Text)
                                Dim CodeJour As Integer
                                ' CodeJour is the year followed by the day of the year padded to three
                                ' digits; day-of-year 45 ends in "045", giving a seven-digit
                                ' number.
                                CodeJour = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")

                                With mycommand
                                    .Connection = sqlcon
                                    ' Each plat_form 0 row is inserted with mouchard set to 'A'.
                                    ' The jour and heure columns receive the cell texts exactly as
                                    ' displayed.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & _
                                                    SqlText(newlvitem.SubItems(0).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(2).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(5).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(6).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(7).Text) & "','" & _
                                                    CodeJour & "','A')"
                                    .ExecuteNonQuery()
                                End With

                            ElseIf My.Settings.plat_form = 1 Then

                                With ORAcommand
                                    .Connection = sqlORA
                                    ' NUM_CARTE receives the unpadded enroll number from cell 2,
                                    ' while cell 1 may hold the padded form. REF and IND are both
                                    ' written as '0'.
                                    .CommandText = "Insert into POINT_BRUT(" & _
                                    "COD_SOC,NUM_CARTE," & _
                                    "JOUR,HEURE," & _
                                    "NUM_POINT,REF,IND" & _
                                    ")values('" & _
                                    SqlText(newlvitem.SubItems(0).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(2).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(6).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(7).Text) & "','0','0')"

                                    .ExecuteNonQuery()

                                End With

                            ElseIf My.Settings.plat_form = 2 Then

                                With ORAcommand
                                    .Connection = sqlORA
                                    ' Fixed character positions split the display text: time
                                    ' "07:05" gives H_POINT "07" and MIN_POINT "05". The date
                                    ' gives DAYS from characters 0–1, MONTHS from 3–4, and YEARS
                                    ' from 8–9, which are the year's last two digits. CStr of a
                                    ' Nothing Tag yields "", so COD_REG is written empty.
                                    .CommandText = "Insert into POINTER_IND(" & _
                                    "COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID" & _
                                    ")values('" & _
                                    SqlText(newlvitem.SubItems(0).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(1).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(6).Text.Substring(0, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(6).Text.Substring(3, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text.Substring(0, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text.Substring(3, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text.Substring(8, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(2).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(7).Text) & "','" & _
                                    "" & "','" & _
                                    SqlText(CStr(newlvitem.SubItems(8).Tag)) & "','" & _
                                    "I" & "','" & _
                                    "" & "','" & _
                                    "M" & "')"

                                    .ExecuteNonQuery()

                                End With

                            End If

                            ' The green colour is reached only if the insert did not throw.
                            newlvitem.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception

                            ' Any failure in the date parse, the substrings or the insert lands
                            ' here. When back_report has its enabling value, one line with the
                            ' date, time and message is appended to strPath plus ".log" under the
                            ' startup path. StreamWriter with True creates the file or appends to
                            ' it.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & Me.strPath & ".log"
                                Dim oSW As New IO.StreamWriter(myExportFile, True)
                                oSW.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                oSW.Close()
                            End If

                            ' Salmon marks the failed row. The row stays in the list.
                            newlvitem.SubItems(8).BackColor = Color.Salmon

                        End Try

                    End If


                Next

                ' The done icon appears once every row has been attempted, whatever the individual
                ' results.
                Pic2B.Image = My.Resources.ok24

            Else
                ' A non-zero last error means the read failed and its code is shown. Zero means
                ' the terminal simply held no records. Both messages appear only when
                ' GetMessageBox is True.
                axCZKEM2.GetLastError(idwErrorCode)
                If Not idwErrorCode = 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ' The toolbar and loading panel are restored here only on the no-data path.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If

            Finally
                ' This runs after success, after any exception, and on the no-data path, so the
                ' readers are closed and the terminal is re-enabled in all three cases.
                CloseReaders()
                axCZKEM2.EnableDevice(iMachineNumber2, 1)
            End Try

        Else

            Dim newlvitem2 As New ListViewItem("Items", 0)

            If lvLogs.Items.Count <> 0 Then
                ' As in the first half, this terminal's earlier rows are removed through a copied
                ' array.
                For Each newlvitem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If newlvitem.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then
                        newlvitem.Remove()
                    End If
                Next
            End If

            axCZKEM2.EnableDevice(iMachineNumber2, 0)
            Try

            If sReadLogData Then

                ' The enroll number is an Integer here, so its text never has leading zeros: 42
                ' becomes "42".
                Dim dwTMachineNumber As Integer : Dim dwEnrollNumber As Integer : Dim dwEMachineNumber As Integer : Dim dwYear As Integer : Dim dwMonth As Integer : Dim dwDay As Integer
                Dim dwHour As Integer : Dim dwMinute As Integer : Dim dwVerifyMode As Integer : Dim dwInOutMode As Integer
                Dim myDate As DateTime

                Dim vNomPERS As String : Dim vSEX As String : Dim vMATPERS As String
                Dim vLnSrv As String
                Dim CodReg As String : Dim vCodSoc As String

                ' This read call returns hour and minute but no seconds.
                While axCZKEM2.GetGeneralLogData(iMachineNumber2, dwTMachineNumber, dwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute)

                    vNomPERS = Nothing
                    vSEX = Nothing
                    vMATPERS = Nothing
                    vLnSrv = Nothing
                    vCodSoc = Nothing
                    CodReg = Nothing

                    If My.Settings.plat_form = 0 Then

                        With mycommand
                            .Connection = sqlcon
                            If My.Settings.multi_cmp_mode = False Then
                                ' The integer's digits are placed directly into the literal, so
                                ' they need no quote escaping.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & SqlText(ListDevicesConnection.Items(1).SubItems(7).Text) & "' and enroll_id ='" & dwEnrollNumber.ToString & "'"
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" & dwEnrollNumber.ToString & "'"
                            End If
                        End With
                        SQLread = mycommand.ExecuteReader
                        While SQLread.Read
                            vNomPERS = SQLread(0).ToString
                            vSEX = SQLread(1).ToString
                            vMATPERS = SQLread(2).ToString
                            vLnSrv = SQLread(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                vCodSoc = SQLread(4).ToString
                            End If
                        End While
                        SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then

                        If My.Settings.corresp_mat_pers = False Then

                            With ORAcommand
                                .Connection = sqlORA
                                ' Under plat_form 1 without correspondence, this runs the same
                                ' padded-matricule lookup as the first half.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from " & _
                                "SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from " & _
                                "PERSONNEL where COD_SOC='" & SqlText(ListDevicesConnection.Items(1).SubItems(7).Text) & "' and MAT_PERS ='" & SqlText(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                vNomPERS = SQLReadORA(0).ToString
                                vSEX = SQLReadORA(1).ToString
                                vLnSrv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()

                        Else

                            With ORAcommand
                                .Connection = sqlORA
                                If My.Settings.disabled_pers = False Then
                                    ' Under plat_form 1 with correspondence, the card-table step
                                    ' matches the first half, including the ACTIVE filter when
                                    ' disabled_pers is set.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                vCodSoc = SQLReadORA(0).ToString
                                vMATPERS = SQLReadORA(1).ToString
                            End While
                            SQLReadORA.Close()

                            With ORAcommand
                                .Connection = sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS," & _
                                "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & SqlText(vCodSoc) & "' and MAT_PERS ='" & SqlText(vMATPERS) & "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                vNomPERS = SQLReadORA(0).ToString
                                vSEX = SQLReadORA(1).ToString
                                vLnSrv = SQLReadORA(2).ToString
                            End While
                            SQLReadORA.Close()

                        End If

                    ElseIf My.Settings.plat_form = 2 Then

                        With ORAcommand
                            .Connection = sqlORA
                            ' Unlike the first half, the card number here is zero-padded and
                            ' quoted, and rownum=1 limits the result to one row: 42 with length 5
                            ' gives N_CARTE='00042'.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE='" & dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            vCodSoc = SQLReadORA(0).ToString
                            vMATPERS = SQLReadORA(1).ToString
                        End While
                        SQLReadORA.Close()

                        With ORAcommand
                            .Connection = sqlORA
                            ' As before, this plat_form 2 query is the only lookup in this half
                            ' that fills CodReg.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE," & _
                            "(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & SqlText(vCodSoc) & "' and MAT_PERS ='" & SqlText(vMATPERS) & "'"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            vNomPERS = SQLReadORA(0).ToString
                            CodReg = SQLReadORA(1).ToString
                            vSEX = SQLReadORA(2).ToString
                            vLnSrv = SQLReadORA(3).ToString
                        End While
                        SQLReadORA.Close()

                    End If

                    With lvLogs
                        ' The company cell follows the same selection rules as the first half.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(1).SubItems(7).Text)
                            Else
                                .Items.Add(vCodSoc)
                            End If
                        Else
                            .Items.Add(vCodSoc)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(vMATPERS)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' The padded integer enroll number is shown as the matricule,
                                    ' matching the value used in the lookup.
                                    .Add(dwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(vMATPERS)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(vMATPERS)
                            End If
                            .Add(dwEnrollNumber.ToString)
                            .Add(vNomPERS)

                            ' The labels are updated per record, in the same way as the first
                            ' half.
                            ReadCount = ReadCount + 1
                            Me.LblReadCount.Text = ReadCount & " ligne(s)"
                            Me.LblWriteCount.Text = "0/" & ReadCount & " ligne(s)"

                            .Add(vLnSrv)
                            ' The date and time cells use the same fixed-width formats, which the
                            ' later inserts slice by position.
                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(1).SubItems(2).Text)
                            .Add("")
                            ' The Tag keeps CodReg for the plat_form 2 insert.
                            .Item(.Count - 1).Tag = CodReg
                        End With

                        ' A sex value that is missing or not recognised falls through to icon 2.
                        If vSEX = "Homme" Or vSEX = "M" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf vSEX = "Femme" Or vSEX = "F" Then
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If

                    End With

                End While

                If lvLogs.Items.Count <> 0 Then
                    For Each newlvitem As ListViewItem In lvLogs.Items
                        If newlvitem.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then

                            newlvitem.UseItemStyleForSubItems = False

                            ' The same nine-digit colour parse is applied, and it throws on short
                            ' or non-numeric text.
                            newlvitem.SubItems(7).BackColor = Color.FromArgb _
                            (
                            CInt(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(0, 3)),
                            CInt(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(3, 3)),
                            CInt(ListDevicesConnection.Items(1).SubItems(6).Text.Substring(6, 3))
                            )

                        End If

                        If Not newlvitem.SubItems(3).Text = Nothing Then
                            newlvitem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If

                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                ' The list scrolls to the newest row, resets cell 3 of every row to white and
                ' highlights it only on the last row.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each newlvitem As ListViewItem In lvLogs.Items
                    newlvitem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If


                ' The alternating column shading is applied again to every row.
                If lvLogs.Items.Count <> 0 Then
                    For Each newlvitem As ListViewItem In lvLogs.Items
                        newlvitem.UseItemStyleForSubItems = False
                        newlvitem.SubItems(0).BackColor = Color.Gainsboro
                        newlvitem.SubItems(2).BackColor = Color.Gainsboro
                        newlvitem.SubItems(4).BackColor = Color.Gainsboro
                        newlvitem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Only this terminal's rows are written. Each row is isolated in its own Try
                ' block, as in the first half.
                For Each newlvitem As ListViewItem In lvLogs.Items
                    If newlvitem.SubItems(7).Text = ListDevicesConnection.Items(1).SubItems(2).Text Then


                        CountWrite += 1
                        Me.LblWriteCount.Text = CountWrite & "/" & ReadCount & " ligne(s)"


                        Try

                            If My.Settings.plat_form = 0 Then

                                myDate = CDate(newlvitem.SubItems(5).Text)
                                Dim CodeJour As Integer
                                ' The day code is the year followed by the three-digit day of
                                ' year; day 45 contributes "045".
                                CodeJour = myDate.Year & myDate.DayOfYear.ToString.PadLeft(3, "0")

                                With mycommand
                                    .Connection = sqlcon
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values('" & _
                                                    SqlText(newlvitem.SubItems(0).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(2).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(5).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(6).Text) & "','" & _
                                                    SqlText(newlvitem.SubItems(7).Text) & "','" & _
                                                    CodeJour & "','A')"
                                    .ExecuteNonQuery()
                                End With

                            ElseIf My.Settings.plat_form = 1 Then

                                With ORAcommand
                                    .Connection = sqlORA
                                    ' The POINT_BRUT row takes its values from cells 0, 2, 5, 6
                                    ' and 7, with REF and IND fixed at '0'.
                                    .CommandText = "Insert into POINT_BRUT(" & _
                                    "COD_SOC,NUM_CARTE," & _
                                    "JOUR,HEURE," & _
                                    "NUM_POINT,REF,IND" & _
                                    ")values('" & _
                                    SqlText(newlvitem.SubItems(0).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(2).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(6).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(7).Text) & "','0','0')"

                                    .ExecuteNonQuery()

                                End With

                            ElseIf My.Settings.plat_form = 2 Then

                                With ORAcommand
                                    .Connection = sqlORA
                                    ' The substrings rely on the "HH:mm" and "dd/MM/yyyy" widths
                                    ' produced by the read pass.
                                    .CommandText = "Insert into POINTER_IND(" & _
                                    "COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID" & _
                                    ")values('" & _
                                    SqlText(newlvitem.SubItems(0).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(1).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(6).Text.Substring(0, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(6).Text.Substring(3, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text.Substring(0, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text.Substring(3, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(5).Text.Substring(8, 2)) & "','" & _
                                    SqlText(newlvitem.SubItems(2).Text) & "','" & _
                                    SqlText(newlvitem.SubItems(7).Text) & "','" & _
                                    "" & "','" & _
                                    SqlText(CStr(newlvitem.SubItems(8).Tag)) & "','" & _
                                    "I" & "','" & _
                                    "" & "','" & _
                                    "M" & "')"

                                    .ExecuteNonQuery()

                                End With

                            End If

                            newlvitem.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception

                            ' The error is logged to the same file, under the same condition, as
                            ' in the first half.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & Me.strPath & ".log"
                                Dim oSW As New IO.StreamWriter(myExportFile, True)
                                oSW.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                oSW.Close()
                            End If

                            newlvitem.SubItems(8).BackColor = Color.Salmon

                        End Try

                    End If

                Next

                ' The done icon appears once every row has been attempted.
                Pic2B.Image = My.Resources.ok24

            Else
                ' A non-zero error code reports a read failure, while zero reports an empty
                ' terminal.
                axCZKEM2.GetLastError(idwErrorCode)
                If Not idwErrorCode = 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If

            Finally
                ' Readers are closed and the terminal is re-enabled on every exit from the Try
                ' block.
                CloseReaders()
                axCZKEM2.EnableDevice(iMachineNumber2, 1)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing and otherwise doubles each single quote, so "D'Or" becomes "D''Or".
    ''' Callers supply the surrounding quotes themselves.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the value bare only when it is non-empty and every character lies between '0' and
    ''' '9': "0042" stays 0042, which the database reads as the number 42. Anything else is quoted
    ''' through SqlText, so "-5" becomes '-5', and both Nothing and "" become ''.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        If Not String.IsNullOrEmpty(value) Then
            Dim digitsOnly As Boolean = True
            For Each c As Char In value
                If c < "0"c OrElse c > "9"c Then
                    digitsOnly = False
                    Exit For
                End If
            Next
            If digitsOnly Then Return value
        End If
        Return "'" & SqlText(value) & "'"
    End Function

End Class
