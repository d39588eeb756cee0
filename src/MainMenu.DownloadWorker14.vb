' Downloads attendance punches from one time-clock terminal through the zkemkeeper control
' AxCZKEM14. Each punch is matched to an employee in the configured database, shown in lvLogs, and
' then written to a punch table. The handler runs on the window's thread and takes all of this
' terminal's settings from row 13 of ListDevicesConnection. It uses the string-based SSR log call
' for TFT and IFace terminals and the integer-based call for all others. In each branch, the
' handler drops this terminal's old rows, locks the terminal, reads and looks up every record by
' plat_form, styles the list, and then inserts this terminal's rows one by one. The shared fields
' mycommand, ORAcommand, SQLread and SQLReadORA are reused for every statement, so each reader is
' closed before the next command runs.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.IO
Imports zkemkeeper


Imports System.Data.OleDb
Imports System.Data.OracleClient

Imports System.Net.Mail
Imports System.ComponentModel
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form


#Region "Pointer Data "

    ''' <summary>
    ''' Both branches below follow the same steps: clear this terminal's old rows, lock the
    ''' terminal, read and look up each record, style the list, insert the rows, and unlock the
    ''' terminal in a Finally. The branches differ in the log call, in the enroll number type
    ''' (String or Integer), and in how plat_form 2 finds the card.
    ''' </summary>
    Private Sub BackgroundWorker14_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker14.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker14_DoWork), sender, e) : Exit Sub
        Dim worker As BackgroundWorker = New BackgroundWorker()
        ' A new BackgroundWorker is created here and handed on, rather than the sender that raised
        ' this event.
        BackgroundProcessLogicMethod(worker)
        Dim recordcount As Integer = 0
        ' Row 13 of ListDevicesConnection holds this terminal's settings. Column 2 is the label
        ' copied into column 7 of each log row and inserted as the punch point. Column 3 is the
        ' connection type, column 6 is a nine-digit colour, and column 7 is the default company
        ' code.
        Dim ConnectionType As String = ListDevicesConnection.Items(13).SubItems(3).Text
        If ConnectionType = "TFT" OrElse ConnectionType = "IFace" Then
#Region "_pointByPayElem "
            Dim idwErrorCode, countimport As Integer

            Dim NumMat As String = ""
            Dim Year, Month, Day, Hour, sdwVerifyMode, Minute, Second, sdwWorkcode As Integer

            Dim sdwetat As Integer
            Dim Lvi As System.Windows.Forms.ListViewItem

            Dim NameEmp As String = Nothing
            Dim SrvEmp As String = Nothing
            Dim CodReg As String = Nothing
            Dim CodeSociete As String = Nothing
            Dim SexEmp As String = Nothing
            Dim RefPers As String = Nothing
            Lvi = New ListViewItem("Items", 0)

            ' This terminal's rows from an earlier download are removed first, so a repeated
            ' download does not list or insert the same punches twice. Rows from other terminals
            ' are kept.
            If lvLogs.Items.Count <> 0 Then
                ' The items are copied to an array first, so that removing rows does not change
                ' the sequence being walked.
                For Each Lvi In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If Lvi.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then
                        Lvi.Remove()
                    End If
                Next
            End If
            ' The terminal is locked while its log is read. The Finally at the end of this branch
            ' unlocks it, even when a lookup or a UI step throws.
            AxCZKEM14.EnableDevice(iMachineNumber14, False) 'disable the device
            Try
            If sReadLogData Then
                ' Each call fills the ByRef arguments with one record and returns False once no
                ' records remain. In this branch the enroll number arrives as the string NumMat.
                Do While AxCZKEM14.SSR_GetGeneralLogData(iMachineNumber14, NumMat, sdwVerifyMode, sdwetat, _
                                                       Year, Month, Day, Hour, Minute, Second, sdwWorkcode) 'get records from the device
                    ' The lookup results are reset for each record so that an employee who cannot
                    ' be matched does not inherit the previous record's name, company or regime.
                    NameEmp = Nothing
                    CodReg = Nothing
                    RefPers = Nothing
                    CodeSociete = Nothing

                    SexEmp = Nothing
                    SrvEmp = Nothing

                    If My.Settings.plat_form = 0 Then ' SQL access
                        With mycommand
                            .Connection = sqlcon
                            If My.Settings.multi_cmp_mode = False Then
                                ' Single quotes are doubled before being spliced into the SQL
                                ' text, so an enroll id such as 1'2 becomes 1''2 and stays inside
                                ' the literal. Without multi-company mode, the search is limited
                                ' to the terminal's own company from column 7.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & Replace(ListDevicesConnection.Items(13).SubItems(7).Text, "'", "''") & "' and enroll_id ='" + Replace(NumMat.ToString, "'", "''") + "'"
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" + Replace(NumMat.ToString, "'", "''") + "'"
                            End If
                        End With
                        ' SQLread is a shared reader field. It is closed below before the next
                        ' record's command reuses the same connection.
                        SQLread = mycommand.ExecuteReader

                        ' When several rows match, the last one read wins. When none match, the
                        ' variables stay Nothing and the row is still listed.
                        Do While SQLread.Read
                            NameEmp = SQLread.Item(0).ToString
                            SexEmp = SQLread.Item(1).ToString
                            RefPers = SQLread.Item(2).ToString
                            SrvEmp = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode Then
                                CodeSociete = SQLread.Item(4).ToString
                            End If
                        Loop
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then ' Oracle access
                        If My.Settings.corresp_mat_pers = False Then
                            With ORAcommand
                                .Connection = sqlORA
                                ' The matricule is the enroll number left-padded with zeros to
                                ' matricule_length. For example, enroll 123 with a length of 6 is
                                ' searched as 000123.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(ListDevicesConnection.Items(13).SubItems(7).Text, "'", "''") & "' and MAT_PERS ='" + Replace(NumMat.ToString.PadLeft(My.Settings.matricule_length, "0"), "'", "''") + "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                NameEmp = SQLReadORA.Item(0).ToString
                                SexEmp = SQLReadORA.Item(1).ToString
                                SrvEmp = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()
                        Else
                            With ORAcommand
                                .Connection = sqlORA
                                If My.Settings.disabled_pers = False Then
                                    ' Under card correspondence the card number is first mapped to
                                    ' a company and matricule. Only the first match is taken,
                                    ' because of rownum=1.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" + Replace(NumMat.ToString.PadLeft(My.Settings.matricule_length, "0"), "'", "''") + "' And rownum=1"
                                Else
                                    ' With disabled_pers set, a card whose holder is not ACTIVE =
                                    ' 'O' returns no row. CodeSociete and RefPers then stay
                                    ' Nothing for this record.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" + Replace(NumMat.ToString.PadLeft(My.Settings.matricule_length, "0"), "'", "''") + "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                CodeSociete = SQLReadORA.Item(0).ToString
                                RefPers = SQLReadORA.Item(1).ToString
                            Loop
                            SQLReadORA.Close()

                            With ORAcommand
                                .Connection = sqlORA
                                ' This second query depends on the pair found just above. If the
                                ' card lookup found nothing, it runs with the Nothing values left
                                ' by the reset.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(CodeSociete, "'", "''") & "' and MAT_PERS ='" + Replace(RefPers, "'", "''") + "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                NameEmp = SQLReadORA.Item(0).ToString
                                SexEmp = SQLReadORA.Item(1).ToString
                                SrvEmp = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()

                        End If
                    ElseIf My.Settings.plat_form = 2 Then ' Oracle access
                        With ORAcommand
                            .Connection = sqlORA
                            ' TO_NUMBER compares the card as a number, so a terminal id of 00123
                            ' and a stored 123 both match.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:N_CARTE)"
                            .Parameters.Clear()
                            ' The parameter is attached to the shared ORAcommand, which the later
                            ' statements also use.
                            .Parameters.AddWithValue("N_CARTE", NumMat)
                        End With
                        Try
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                CodeSociete = SQLReadORA.Item(0).ToString
                                RefPers = SQLReadORA.Item(1).ToString
                            Loop
                            SQLReadORA.Close()
                        Finally
                            ' Clearing the parameter in the Finally keeps it from staying attached
                            ' to the next statement run on ORAcommand, even when the reader
                            ' throws.
                            ORAcommand.Parameters.Clear()
                        End Try

                        With ORAcommand
                            .Connection = sqlORA
                            ' The column order differs from plat_form 1: the second column is
                            ' COD_REG, which goes into CodReg, and the sex code moves to the
                            ' third column.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & Replace(CodeSociete, "'", "''") & "' and MAT_PERS ='" + Replace(RefPers, "'", "''") + "'"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            NameEmp = SQLReadORA.Item(0).ToString
                            CodReg = SQLReadORA.Item(1).ToString
                            SexEmp = SQLReadORA.Item(2).ToString
                            SrvEmp = SQLReadORA.Item(3).ToString
                        Loop
                        SQLReadORA.Close()
                    End If

                    With lvLogs
                        ' For example, with plat_form 0 and multi_cmp_mode on, the first test is
                        ' False, so the row's company is the COD_SOC read from the fifth V_PERS
                        ' column.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                ' The company comes from the device row only when there is neither
                                ' multi-company mode (plat_form 1 aside) nor card correspondence (plat_form 0 maps no cards). Otherwise it is the
                                ' company found by the lookup.
                                .Items.Add(ListDevicesConnection.Items(13).SubItems(7).Text)
                            Else
                                .Items.Add(CodeSociete)
                            End If
                        Else
                            .Items.Add(CodeSociete)
                        End If

                        ' The finished row has nine cells. Cell 0 is the company, 1 the matricule,
                        ' 2 the raw enroll number, 3 the name, 4 the service, 5 the date as
                        ' dd/MM/yyyy, 6 the time as HH:mm, 7 the terminal label and 8 an empty
                        ' status cell. The insert step below reads these cells by index.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(RefPers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' Without card correspondence, the matricule is derived from
                                    ' the enroll number itself, using the same zero padding as the
                                    ' lookup query.
                                    .Add(NumMat.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(RefPers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(RefPers)
                            End If
                            .Add(NumMat.ToString)
                            .Add(NameEmp)
                            recordcount += 1
                            ' The read count grows with each record. The write count is reset to 0
                            ' of that total until the insert loop advances it.
                            LblReadCount.Text = recordcount & " ligne(s)"
                            LblWriteCount.Text = "0/" & recordcount & " ligne(s)"
                            .Add(SrvEmp)
                            ' Day and month are padded to two digits, so day 5 of month 3 is shown
                            ' as 05/03 followed by the four-digit year. The plat_form 2 insert
                            ' relies on these fixed positions.
                            .Add(Day.ToString("00") & "/" & Month.ToString("00") & "/" & Year.ToString())
                            .Add(Hour.ToString("00") & ":" & Minute.ToString("00"))
                            .Add(ListDevicesConnection.Items(13).SubItems(2).Text)
                            .Add("")
                        End With

                        ' Image 0 is male, 1 is female, and 2 covers an unknown code or an unmatched employee.
                        .Items(.Items.Count - 1).Tag = CodReg
                        If SexEmp = "Homme" Or SexEmp = "M" Then
                            .Items(.Items.Count - 1).ImageIndex = 0
                        ElseIf SexEmp = "Femme" Or SexEmp = "F" Then
                            .Items(.Items.Count - 1).ImageIndex = 1
                        Else
                            .Items(.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                Loop

                If lvLogs.Items.Count <> 0 Then
                    ' This loop visits every row, but only this terminal's rows get their label
                    ' cell coloured.
                    For Each Lvi In lvLogs.Items
                        If Lvi.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then
                            ' Sub-item colours and fonts only take effect once the row stops using
                            ' its item style for all of its sub-items.
                            Lvi.UseItemStyleForSubItems = False
                            ' The colour text is split into three three-digit groups for red,
                            ' green and blue. For example, 255128000 gives 255, 128 and 0. A group
                            ' above 255 makes FromArgb throw.
                            Lvi.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(6, 3)))
                        End If
                        ' For VB strings, Nothing and an empty string compare equal, so unmatched
                        ' employees with no name are not set in bold.
                        If Lvi.SubItems(3).Text <> Nothing Then
                            Lvi.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                ' The view scrolls to the newest row.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' Only the newest row's name cell stays sky blue. Every other row is set back to
                ' white.
                For Each Lvi In lvLogs.Items
                    Lvi.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Cells 0, 2, 4 and 6 of every row are shaded grey. This again needs
                ' UseItemStyleForSubItems switched off for each row.
                If lvLogs.Items.Count <> 0 Then
                    For Each l As ListViewItem In lvLogs.Items
                        l.UseItemStyleForSubItems = False
                        l.SubItems(0).BackColor = Color.Gainsboro
                        l.SubItems(2).BackColor = Color.Gainsboro
                        l.SubItems(4).BackColor = Color.Gainsboro
                        l.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The step pictures show the read as done and the write step as in progress.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                ' Only this terminal's rows are written. Rows kept from other terminals are
                ' skipped, so they are not inserted again.
                For Each Lvi In lvLogs.Items
                    If Lvi.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then

                        ' countimport counts attempted rows, whether or not the insert succeeds,
                        ' and is shown against the read total.
                        countimport += 1
                        LblWriteCount.Text = countimport & "/" & recordcount & " ligne(s)"
                        ' Each row has its own Try, so one failed insert marks that row and the
                        ' loop goes on with the next row.
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' The dd/MM/yyyy text is converted with the current culture, which
                                ' must read day first. CodeJour is the year followed by the day of
                                ' year padded to three digits; day 45 gives the year digits
                                ' followed by 045.
                                Dim dateselect As Date = Lvi.SubItems(5).Text
                                Dim CodeJour As Integer = CInt(dateselect.Year & dateselect.DayOfYear.ToString.PadLeft(3, "0"))

                                With mycommand
                                    .Connection = sqlcon
                                    ' Column 2, the raw enroll number, is written as enroll_id.
                                    ' The date and time cells are written as text, and the row is
                                    ' flagged with mouchard 'A'.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                                   "values('" & Replace(Lvi.SubItems(0).Text, "'", "''") & "','" & Replace(Lvi.SubItems(2).Text, "'", "''") & "','" & Lvi.SubItems(5).Text & "','" & _
                                                    Lvi.SubItems(6).Text & "','" & Replace(Lvi.SubItems(7).Text, "'", "''") & "','" & CodeJour & "','" & "A" & "')"
                                    .ExecuteNonQuery()
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    ' POINT_BRUT receives the raw enroll number from cell 2 as
                                    ' NUM_CARTE, not the padded matricule, with REF and IND fixed
                                    ' at '0'.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                                   "values('" & Replace(Lvi.SubItems(0).Text, "'", "''") & "','" & Replace(Lvi.SubItems(2).Text, "'", "''") & "','" & Lvi.SubItems(5).Text & "','" & _
                                                    Lvi.SubItems(6).Text & "','" & Replace(Lvi.SubItems(7).Text, "'", "''") & "','" & "0" & "','" & "0" & "')"
                                    .ExecuteNonQuery()
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    ' The date and time are cut from their fixed positions. Time
                                    ' 08:30 gives hour 08 and minute 30. The date gives the day
                                    ' from positions 0–1, the month from 3–4, and only the last
                                    ' two year digits from 8–9. COD_REG comes from the row's Tag,
                                    ' which is filled only by the plat_form 2 lookup.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                                   "values('" & Replace(Lvi.SubItems(0).Text, "'", "''") & "','" & Replace(Lvi.SubItems(1).Text, "'", "''") & "','" & Lvi.SubItems(6).Text.Substring(0, 2) & "','" & _
                                                    Lvi.SubItems(6).Text.Substring(3, 2) & "','" & Lvi.SubItems(5).Text.Substring(0, 2) & "','" & Lvi.SubItems(5).Text.Substring(3, 2) & "','" & _
                                                    Lvi.SubItems(5).Text.Substring(8, 2) & "','" & Replace(Lvi.SubItems(2).Text, "'", "''") & "','" & Replace(Lvi.SubItems(7).Text, "'", "''") & "','','" & Replace(CStr(Lvi.Tag), "'", "''") & "','I','','M')"
                                    .ExecuteNonQuery()
                                End With
                            End If
                            ' Cell 8 turns green once the statement has run without an exception.
                            Lvi.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' The exception is logged only when back_report holds the text
                            ' back_report. The message is appended to a .log file named from
                            ' strPath under the startup path. If writing this log throws, the
                            ' exception leaves the loop, and only the Finally still runs.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" + strPath & ".log"
                                Dim myfile As New System.IO.StreamWriter(myExportFile, True)
                                myfile.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                myfile.Close()
                            End If
                            ' A failed row is marked in salmon so it can be seen among the
                            ' successful ones.
                            Lvi.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                ' The write step is shown as done even when some rows failed. Per-row results are
                ' only visible in cell 8.
                Pic2B.Image = My.Resources.ok24
            Else
                ' When sReadLogData is False, the terminal's last error code tells which message
                ' to show. A non-zero code means the read failed, and zero means the terminal
                ' holds no data.
                AxCZKEM14.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If

                ' On this path the toolbar is re-enabled and the loading panel is hidden here. The
                ' successful path above leaves both as they are.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
            ' The terminal is unlocked on every exit from the Try, including exceptions from the
            ' lookups or the insert loop.
            AxCZKEM14.EnableDevice(iMachineNumber14, True) 'enable the device
            End Try

#End Region

        Else
#Region "_pointByPayElem "
            ' This branch serves all other connection types. The enroll number is an Integer, and
            ' each record carries no seconds or work code.
            Dim idwErrorCode, countimport As Integer

            Dim Year, Month, Day, Hour, sdwEnrollNumber, Minute As Integer

            Dim dwTMachineNumber, dwEMachineNumber, sdwVerifyMode, sdwetat As Integer
            Dim Lvi As System.Windows.Forms.ListViewItem

            Dim NameEmp As String = Nothing
            Dim SrvEmp As String = Nothing
            Dim CodReg As String = Nothing
            Dim CodeSociete As String = Nothing
            Dim SexEmp As String = Nothing
            Dim RefPers As String = Nothing
            Lvi = New ListViewItem("Items", 0)

            If lvLogs.Items.Count <> 0 Then
                ' As in the branch above, this terminal's earlier rows are removed from a snapshot
                ' of the items, so removals do not change the sequence being walked.
                For Each Lvi In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If Lvi.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then
                        Lvi.Remove()
                    End If
                Next
            End If
            ' The terminal is locked for the read, and the matching Finally at the end of this
            ' branch unlocks it.
            AxCZKEM14.EnableDevice(iMachineNumber14, False) 'disable the device
            Try
            If sReadLogData Then
                ' The non-SSR call fills the terminal and enroll machine numbers along with the
                ' integer enroll number. It returns False when the log is exhausted.
                Do While AxCZKEM14.GetGeneralLogData(iMachineNumber14, dwTMachineNumber, sdwEnrollNumber, dwEMachineNumber, sdwVerifyMode, _
                                                       sdwetat, Year, Month, Day, Hour, Minute) 'get records from the device
                    ' The lookup results are reset for each record so that an unmatched punch does
                    ' not show the previous employee.
                    NameEmp = Nothing
                    CodReg = Nothing
                    RefPers = Nothing
                    CodeSociete = Nothing

                    SexEmp = Nothing
                    SrvEmp = Nothing

                    If My.Settings.plat_form = 0 Then ' SQL access
                        With mycommand
                            .Connection = sqlcon
                            If My.Settings.multi_cmp_mode = False Then
                                ' The enroll number is an Integer, so its text holds only digits
                                ' and a minus sign, and no quote escaping is applied.
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC='" & Replace(ListDevicesConnection.Items(13).SubItems(7).Text, "'", "''") & "' and enroll_id ='" + sdwEnrollNumber.ToString + "'"
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id ='" + sdwEnrollNumber.ToString + "'"
                            End If
                        End With
                        SQLread = mycommand.ExecuteReader

                        Do While SQLread.Read
                            NameEmp = SQLread.Item(0).ToString
                            SexEmp = SQLread.Item(1).ToString
                            RefPers = SQLread.Item(2).ToString
                            SrvEmp = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode Then
                                CodeSociete = SQLread.Item(4).ToString
                            End If
                        Loop
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then ' Oracle access
                        If My.Settings.corresp_mat_pers = False Then
                            With ORAcommand
                                .Connection = sqlORA
                                ' Enroll 123 with a matricule_length of 6 is searched as MAT_PERS
                                ' 000123.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(ListDevicesConnection.Items(13).SubItems(7).Text, "'", "''") & "' and MAT_PERS ='" + sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") + "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                NameEmp = SQLReadORA.Item(0).ToString
                                SexEmp = SQLReadORA.Item(1).ToString
                                SrvEmp = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()
                        Else
                            With ORAcommand
                                .Connection = sqlORA
                                If My.Settings.disabled_pers = False Then
                                    ' With disabled_pers set, the query also requires the holder
                                    ' to be ACTIVE = 'O'. Otherwise, the first card match is taken
                                    ' as it is.
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" + sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") + "' And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE='" + sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") + "' And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                CodeSociete = SQLReadORA.Item(0).ToString
                                RefPers = SQLReadORA.Item(1).ToString
                            Loop
                            SQLReadORA.Close()

                            With ORAcommand
                                .Connection = sqlORA
                                ' The second query runs with whatever the card lookup left. If no
                                ' card matched, those values are still Nothing from the reset.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC='" & Replace(CodeSociete, "'", "''") & "' and MAT_PERS ='" + Replace(RefPers, "'", "''") + "'"
                            End With
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                NameEmp = SQLReadORA.Item(0).ToString
                                SexEmp = SQLReadORA.Item(1).ToString
                                SrvEmp = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()

                        End If
                    ElseIf My.Settings.plat_form = 2 Then ' Oracle access
                        With ORAcommand
                            .Connection = sqlORA
                            ' Unlike the TFT branch, the card is compared as zero-padded text with
                            ' no bind parameter. A stored card must therefore carry the same
                            ' padding to match.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE='" & sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0") & "' And rownum=1"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            CodeSociete = SQLReadORA.Item(0).ToString
                            RefPers = SQLReadORA.Item(1).ToString
                        Loop
                        SQLReadORA.Close()

                        With ORAcommand
                            .Connection = sqlORA
                            ' As in the TFT branch, the second column is COD_REG and the sex code
                            ' comes third.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC='" & Replace(CodeSociete, "'", "''") & "' and MAT_PERS ='" + Replace(RefPers, "'", "''") + "'"
                        End With
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            NameEmp = SQLReadORA.Item(0).ToString
                            CodReg = SQLReadORA.Item(1).ToString
                            SexEmp = SQLReadORA.Item(2).ToString
                            SrvEmp = SQLReadORA.Item(3).ToString
                        Loop
                        SQLReadORA.Close()
                    End If

                    With lvLogs
                        ' For example, with plat_form 2 and multi-company mode and card
                        ' correspondence both off, the terminal's own company is listed even
                        ' though PERS_CARTE returned one.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(13).SubItems(7).Text)
                            Else
                                .Items.Add(CodeSociete)
                            End If
                        Else
                            .Items.Add(CodeSociete)
                        End If

                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(RefPers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' Without card correspondence, the listed matricule is the
                                    ' padded enroll number, exactly as searched.
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(RefPers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(RefPers)
                            End If
                            ' Cell 2 keeps the unpadded enroll number, which the plat_form 0 and 1
                            ' inserts write as the card id.
                            .Add(sdwEnrollNumber.ToString)
                            .Add(NameEmp)
                            recordcount += 1
                            LblReadCount.Text = recordcount & " ligne(s)"
                            LblWriteCount.Text = "0/" & recordcount & " ligne(s)"
                            .Add(SrvEmp)
                            ' The date is dd/MM/yyyy with zero-padded day and month, which the
                            ' plat_form 2 insert slices by position.
                            .Add(Day.ToString("00") & "/" & Month.ToString("00") & "/" & Year.ToString())
                            .Add(Hour.ToString("00") & ":" & Minute.ToString("00"))
                            .Add(ListDevicesConnection.Items(13).SubItems(2).Text)
                            .Add("")
                        End With

                        ' The regime code rides on the Tag until the plat_form 2 insert writes it
                        ' as COD_REG.
                        .Items(.Items.Count - 1).Tag = CodReg
                        If SexEmp = "Homme" Or SexEmp = "M" Then
                            .Items(.Items.Count - 1).ImageIndex = 0
                        ElseIf SexEmp = "Femme" Or SexEmp = "F" Then
                            .Items(.Items.Count - 1).ImageIndex = 1
                        Else
                            .Items(.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                Loop

                If lvLogs.Items.Count <> 0 Then
                    For Each Lvi In lvLogs.Items
                        If Lvi.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then
                            Lvi.UseItemStyleForSubItems = False
                            ' The nine-digit colour text gives red, green and blue three digits
                            ' each. For example, 000128255 gives 0, 128 and 255.
                            Lvi.SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(13).SubItems(6).Text.Substring(6, 3)))
                        End If
                        If Lvi.SubItems(3).Text <> Nothing Then
                            Lvi.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                ' The view scrolls to the newest row before the name cells are recoloured.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each Lvi In lvLogs.Items
                    Lvi.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                If lvLogs.Items.Count <> 0 Then
                    For Each l As ListViewItem In lvLogs.Items
                        l.UseItemStyleForSubItems = False
                        l.SubItems(0).BackColor = Color.Gainsboro
                        l.SubItems(2).BackColor = Color.Gainsboro
                        l.SubItems(4).BackColor = Color.Gainsboro
                        l.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                ' Only rows carrying this terminal's label in cell 7 are inserted.
                For Each Lvi In lvLogs.Items
                    If Lvi.SubItems(7).Text = ListDevicesConnection.Items(13).SubItems(2).Text Then


                        ' countimport counts every attempted row, including those that fail.
                        countimport += 1
                        LblWriteCount.Text = countimport & "/" & recordcount & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                Dim dateselect As Date = Lvi.SubItems(5).Text
                                ' The date text must read day first in the current culture. CodeJour
                                ' is the year followed by the three-digit day of year.
                                Dim CodeJour As Integer = CInt(dateselect.Year & dateselect.DayOfYear.ToString.PadLeft(3, "0"))

                                With mycommand
                                    .Connection = sqlcon
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                                   "values('" & Replace(Lvi.SubItems(0).Text, "'", "''") & "','" & Replace(Lvi.SubItems(2).Text, "'", "''") & "','" & Lvi.SubItems(5).Text & "','" & _
                                                    Lvi.SubItems(6).Text & "','" & Replace(Lvi.SubItems(7).Text, "'", "''") & "','" & CodeJour & "','" & "A" & "')"
                                    .ExecuteNonQuery()
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                                   "values('" & Replace(Lvi.SubItems(0).Text, "'", "''") & "','" & Replace(Lvi.SubItems(2).Text, "'", "''") & "','" & Lvi.SubItems(5).Text & "','" & _
                                                    Lvi.SubItems(6).Text & "','" & Replace(Lvi.SubItems(7).Text, "'", "''") & "','" & "0" & "','" & "0" & "')"
                                    .ExecuteNonQuery()
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                With ORAcommand
                                    .Connection = sqlORA
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                                   "values('" & Replace(Lvi.SubItems(0).Text, "'", "''") & "','" & Replace(Lvi.SubItems(1).Text, "'", "''") & "','" & Lvi.SubItems(6).Text.Substring(0, 2) & "','" & _
                                                    Lvi.SubItems(6).Text.Substring(3, 2) & "','" & Lvi.SubItems(5).Text.Substring(0, 2) & "','" & Lvi.SubItems(5).Text.Substring(3, 2) & "','" & _
                                                    Lvi.SubItems(5).Text.Substring(8, 2) & "','" & Replace(Lvi.SubItems(2).Text, "'", "''") & "','" & Replace(Lvi.SubItems(7).Text, "'", "''") & "','','" & Replace(CStr(Lvi.Tag), "'", "''") & "','I','','M')"
                                    ' Hour and minute come from the HH:mm cell. Day, month and a
                                    ' two-digit year come from fixed positions in the dd/MM/yyyy
                                    ' cell.
                                    .ExecuteNonQuery()
                                End With
                            End If
                            Lvi.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' A failed insert is appended to the .log file only when back_report
                            ' is set. The row is still marked salmon below.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" + strPath & ".log"
                                Dim myfile As New System.IO.StreamWriter(myExportFile, True)
                                myfile.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                myfile.Close()
                            End If
                            Lvi.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                ' A non-zero last error means the read failed. Zero means the terminal holds no
                ' punches. Either message is shown only when GetMessageBox is True.
                AxCZKEM14.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If

                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ' The terminal is unlocked whether this branch finished, reported an error, or
                ' threw.
                AxCZKEM14.EnableDevice(iMachineNumber14, True) 'enable the device
            End Try
#End Region

        End If
    End Sub


#End Region

End Class
