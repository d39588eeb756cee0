' Downloads the punch records held by the terminal in the seventeenth row of
' ListDevicesConnection, looks up each badge holder in the configured database, shows the punches
' in lvLogs and then inserts them into that database. BackgroundWorker17_DoWork re-enters itself
' on the form's thread and clears this terminal's earlier rows. It then reads records through the
' zkemkeeper control axCZKEM17 while the terminal is disabled, choosing the string-ID or
' integer-ID log call by the row's connection type. For each record, My.Settings.plat_form picks
' the lookup queries and later the insert table, all bound through BindValues. The two halves of
' the method mirror each other, so a change to one nearly always needs the same change in the
' other.
#Region " Imports "

Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.OracleClient
Imports System.ComponentModel
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports zkemkeeper

#End Region

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region " Lecture Buffer Mode Off Pointeuse "

    ''' <summary>
    ''' Runs the whole read-then-write cycle for one terminal. It opens nothing itself: it expects
    ''' axCZKEM17 to be connected, sReadLogData to already say whether the log could be read, and
    ''' the ClassCon connection for the chosen platform to be open. Row 16 of ListDevicesConnection
    ''' supplies every per-terminal value: subitem 2 the device label, 3 the connection type, 6 a
    ''' nine-digit colour and 7 the company code.
    ''' </summary>
    Private Sub BackgroundWorker17_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker17.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker17_DoWork), sender, e) : Exit Sub
        Dim bgw As New System.ComponentModel.BackgroundWorker

        BackgroundProcessLogicMethod(bgw)
        ' Number of records read from this terminal in this run. It is the denominator shown in
        ' both count labels.
        Dim iCount As Integer

        Dim idwTMachineNumber, idwEnrollNumber, idwEMachineNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode As Integer
        ' Filled by GetLastError only when sReadLogData is False, to tell a failed read from an
        ' empty terminal.
        Dim idwErrorCode17 As Integer
        iCount = 0

        Dim EnrollNumber As String
        ' Per-punch lookup results. They are reset before every record, so an unmatched badge
        ' shows empty cells instead of the previous person's details.
        Dim strMatricule, strService, strNom, strSexe, strReg, strCodsoc As String

        Dim itmX As ListViewItem
        ' Counts write attempts for this terminal. It starts at the Integer default of zero.
        Dim CountWrite As Integer
        Dim ConnectionType As String
        ' TFT and IFace terminals report enroll numbers as strings through the SSR_ call. Every
        ' other type uses the integer call in the Else half.
        ConnectionType = ListDevicesConnection.Items(16).SubItems(3).Text

        ' String-ID half. EnrollNumber is the ByRef string the SDK fills on each call.
        If ConnectionType = "TFT" OrElse ConnectionType = "IFace" Then
            EnrollNumber = ""
            itmX = New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then

                ' The loop walks a snapshot array because removing items while enumerating the
                ' live Items collection would break the enumeration. Only rows whose column 7
                ' holds this terminal's label are dropped, so rows from other terminals stay.
                For Each itmX In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itmX.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                        itmX.Remove()
                    End If
                Next

            End If

            ' Disables the terminal's own input during the read. The Finally below turns it back
            ' on whether or not the read or a lookup throws.
            axCZKEM17.EnableDevice(iMachineNumber17, False)
            Try
            ' When False, nothing is read and the Else branch reports the reason instead.
            If sReadLogData Then
                ' Each True return yields one record in the ByRef arguments. The loop ends once
                ' the call returns False. Any exception thrown by a lookup inside the loop ends
                ' the download and leaves the method after the Finally.
                Do While axCZKEM17.SSR_GetGeneralLogData(iMachineNumber17, EnrollNumber, idwVerifyMode, idwInOutMode,
                                                idwYear, idwMonth, idwDay, idwHour, idwMinute, idwSecond, idwWorkcode)
                    ' Without this reset, a badge with no matching database row would inherit the
                    ' name, service and codes of the punch before it.
                    strNom = Nothing
                    strSexe = Nothing
                    strMatricule = Nothing
                    strService = Nothing
                    strCodsoc = Nothing
                    strReg = Nothing
                    ' plat_form 0 goes through the OleDb command and connection. Values 1 and 2
                    ' use the Oracle ones, and any other value skips the lookup, so the row still
                    ' appears with empty person cells.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon

                            ' In single-company mode the search is limited to the terminal's
                            ' company code. In multi-company mode any company matches, and the
                            ' fifth column returns the COD_SOC that later fills column 0.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                ' OleDb binds "?" placeholders by position, so the order of values
                                ' here must match the order of the placeholders in the text.
                                BindValues(ClassCon.mycommand, ListDevicesConnection.Items(16).SubItems(7).Text, EnrollNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                BindValues(ClassCon.mycommand, EnrollNumber.ToString)
                            End If

                        End With
                        ' The parameters are cleared once the reader has been produced so the
                        ' shared command starts the next query empty. BindValues clears them again
                        ' anyway.
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ClassCon.mycommand.Parameters.Clear()

                        ' When several rows match, the last one read wins. When none match, the
                        ' fields stay Nothing.
                        Do While ClassCon.SQLread.Read = True
                            strNom = ClassCon.SQLread.Item(0).ToString
                            strSexe = ClassCon.SQLread.Item(1).ToString
                            strMatricule = ClassCon.SQLread.Item(2).ToString
                            strService = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                strCodsoc = ClassCon.SQLread.Item(4).ToString
                            End If
                        Loop
                        ClassCon.SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without correspondence, the padded enroll number is used directly as
                        ' MAT_PERS under the terminal's company code. With correspondence, the
                        ' card number is first mapped to a company and employee through
                        ' point_personnel.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' Builds the name as surname, space, first name. The correlated
                                ' subquery pulls the service label from SERVICE by company and
                                ' service code.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                                ' PadLeft brings the enroll number to matricule_length with
                                ' leading zeros. For example, 42 with a length of 6 gives
                                ' "000042". A longer number is left unchanged.
                                BindValues(ClassCon.ORAcommand, ListDevicesConnection.Items(16).SubItems(7).Text, EnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ClassCon.ORAcommand.Parameters.Clear()
                            Do While ClassCon.SQLReadORA.Read = True
                                strNom = ClassCon.SQLReadORA.Item(0).ToString
                                strSexe = ClassCon.SQLReadORA.Item(1).ToString
                                strService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        Else
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                ' rownum=1 keeps at most one mapping per card. With disabled_pers
                                ' set, only employees whose PERSONNEL.ACTIVE is 'O' are matched,
                                ' so cards of other employees resolve to nothing.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                BindValues(ClassCon.ORAcommand, EnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ClassCon.ORAcommand.Parameters.Clear()
                            Do While ClassCon.SQLReadORA.Read = True
                                strCodsoc = ClassCon.SQLReadORA.Item(0).ToString
                                strMatricule = ClassCon.SQLReadORA.Item(1).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()

                            ' Second step of the correspondence lookup. If the card matched
                            ' nothing, both keys are Nothing and are bound as DBNull. An SQL
                            ' equality with NULL is never true, so no row is read and the person
                            ' cells stay empty.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                                BindValues(ClassCon.ORAcommand, strCodsoc, strMatricule)
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ClassCon.ORAcommand.Parameters.Clear()
                            Do While ClassCon.SQLReadORA.Read = True
                                strNom = ClassCon.SQLReadORA.Item(0).ToString
                                strSexe = ClassCon.SQLReadORA.Item(1).ToString
                                strService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        End If


                    ElseIf My.Settings.plat_form = 2 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' The plat_form 2 card lookup in this half binds the enroll string
                            ' exactly as the terminal sent it, with no padding.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p0"
                            BindValues(ClassCon.ORAcommand, EnrollNumber)
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        ClassCon.ORAcommand.Parameters.Clear()
                        Do While ClassCon.SQLReadORA.Read = True
                            strCodsoc = ClassCon.SQLReadORA.Item(0).ToString
                            strMatricule = ClassCon.SQLReadORA.Item(1).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' This schema also returns COD_REG, which becomes column 8 and is
                            ' written back into POINTER_IND.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                            BindValues(ClassCon.ORAcommand, strCodsoc, strMatricule)
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        ClassCon.ORAcommand.Parameters.Clear()
                        Do While ClassCon.SQLReadORA.Read = True
                            strNom = ClassCon.SQLReadORA.Item(0).ToString
                            strReg = ClassCon.SQLReadORA.Item(1).ToString
                            strSexe = ClassCon.SQLReadORA.Item(2).ToString
                            strService = ClassCon.SQLReadORA.Item(3).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()
                    End If
                    ' Column 0 is the company code. It is the device's own code when one company
                    ' is used (or plat_form 1) without card correspondence (plat_form 0 maps no cards), and otherwise the COD_SOC returned by
                    ' the lookup.
                    With lvLogs
                        ' As an example, multi_cmp_mode True with plat_form 0 reaches the outer
                        ' Else, so column 0 holds the COD_SOC read from V_PERS. That value is
                        ' Nothing when the enroll id is unknown.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(16).SubItems(7).Text)
                            Else
                                .Items.Add(strCodsoc)
                            End If
                        Else
                            .Items.Add(strCodsoc)
                        End If

                        ' Every later index relies on this layout: 1 employee number, 2 enroll
                        ' number, 3 name, 4 service, 5 date, 6 time, 7 device label, 8 the COD_REG
                        ' cell, later coloured by the write result.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(strMatricule)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' Without correspondence, column 1 repeats the padded enroll
                                    ' number, since that is what was used as MAT_PERS in the
                                    ' lookup.
                                    .Add(EnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(strMatricule)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(strMatricule)
                            End If
                            .Add(EnrollNumber.ToString)
                            .Add(strNom)
                            ' Both labels are refreshed on every record, so the write label shows
                            ' 0 out of the running total until the write phase starts.
                            iCount = iCount + 1
                            LblReadCount.Text = iCount.ToString + " ligne(s)"
                            LblWriteCount.Text = "0/" + iCount.ToString + " ligne(s)"
                            .Add(strService)
                            ' Day and month are padded to two digits and the year is shown in
                            ' full, so the text is always dd/MM/yyyy. The write phase depends on
                            ' this fixed layout when it takes substrings. Only hours and minutes
                            ' go into column 6.
                            .Add(idwDay.ToString("00") + "/" + idwMonth.ToString("00") + "/" + idwYear.ToString)
                            .Add(idwHour.ToString("00") + ":" + idwMinute.ToString("00"))

                            .Add(ListDevicesConnection.Items(16).SubItems(2).Text)

                            ' Only the plat_form 2 lookup sets strReg. For the other platforms,
                            ' column 8 is still added as an empty cell so that index 8 exists for
                            ' the write-result colour.
                            .Add(If(strReg, ""))
                            ' Image 0 is used for "Homme" or "M", image 1 for "Femme" or "F", and
                            ' image 2 for anything else, including a badge with no match.
                            If strSexe = "Homme" Or strSexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf strSexe = "Femme" Or strSexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                Loop
                If lvLogs.Items.Count <> 0 Then
                    ' UseItemStyleForSubItems must be False, or WinForms ignores per-cell colours
                    ' and fonts and paints every cell with the item's style.
                    For Each itmX In lvLogs.Items
                        If itmX.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                            itmX.UseItemStyleForSubItems = False
                            ' The nine-digit colour text is cut into three 3-digit parts taken as
                            ' red, green and blue. For example, "255128000" gives 255, 128 and 0.
                            itmX.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(16).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' In Visual Basic, a string compared with Nothing treats Nothing as "", so
                        ' only non-empty names are bolded.
                        If Not itmX.SubItems(3).Text = Nothing Then
                            itmX.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If
                If lvLogs.Items.Count <> 0 Then
                ' Scrolls the list so that the last row added is visible.
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' Only the newest row keeps a sky blue name cell. Every other row is set back to
                ' white.
                For Each itmX In lvLogs.Items
                    itmX.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' These column tints are reapplied to every row in the list, including rows from
                ' other terminals.
                If lvLogs.Items.Count <> 0 Then
                    For Each itmX In lvLogs.Items
                        itmX.UseItemStyleForSubItems = False
                        itmX.SubItems(0).BackColor = Color.Gainsboro
                        itmX.SubItems(2).BackColor = Color.Gainsboro
                        itmX.SubItems(4).BackColor = Color.Gainsboro
                        itmX.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' Switches the status images from the read phase to the write phase.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Writes only this device's rows and leaves rows from other devices in the list
                ' untouched. CountWrite counts attempts, whether or not each insert succeeds, and is
                ' shown against the read count.
                For Each itmX In lvLogs.Items
                    If itmX.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                        CountWrite = CountWrite + 1
                        LblWriteCount.Text = CountWrite.ToString + "/" + iCount.ToString + " ligne(s)"
                        ' Each row has its own Try, so one failed insert marks that row and the
                        ' loop goes on with the next.
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' Converts the dd/MM/yyyy text to a Date using the current
                                ' culture's date rules.
                                Dim _dt As Date = itmX.SubItems(5).Text
                                ' Concatenates the year with the three-digit day of the year. For
                                ' example, year 2000 and day 5 give "2000" & "005", which is
                                ' 2000005.
                                Dim CodeJour As Integer = (_dt.Year & _dt.DayOfYear.ToString().PadLeft(3, "0"))
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon

                                    ' Binds company, enroll number, date text, time text, device
                                    ' label and the day code, with 'A' as a fixed last value.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    BindValues(ClassCon.mycommand, itmX.SubItems(0).Text, itmX.SubItems(2).Text, itmX.SubItems(5).Text, itmX.SubItems(6).Text, itmX.SubItems(7).Text, CodeJour.ToString)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        ' Clearing in Finally keeps a failed execution from
                                        ' leaving its parameters on the shared command.
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    ' Oracle schema 1 takes the column texts as they are, with REF
                                    ' and IND fixed to '0'.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p0,:p1,:p2,:p3,:p4,'0','0')"
                                    BindValues(ClassCon.ORAcommand, itmX.SubItems(0).Text, itmX.SubItems(2).Text, itmX.SubItems(5).Text, itmX.SubItems(6).Text, itmX.SubItems(7).Text)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With

                            ElseIf My.Settings.plat_form = 2 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,'',:p9,'I','','M')"
                                    ' Splits the displayed texts back into parts. From "HH:mm",
                                    ' Substring(0,2) gives the hours and Substring(3,2) the
                                    ' minutes. From "dd/MM/yyyy", the parts are the day, the month
                                    ' and Substring(8,2), the last two digits of the year. For
                                    ' example, year 2021 gives "21".
                                    BindValues(ClassCon.ORAcommand, itmX.SubItems(0).Text, itmX.SubItems(1).Text, itmX.SubItems(6).Text.Substring(0, 2), itmX.SubItems(6).Text.Substring(3, 2), itmX.SubItems(5).Text.Substring(0, 2), itmX.SubItems(5).Text.Substring(3, 2), itmX.SubItems(5).Text.Substring(8, 2), itmX.SubItems(2).Text, itmX.SubItems(7).Text, itmX.SubItems(8).Text)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            End If
                            ' This line is reached only when the insert did not throw, so green
                            ' marks a row that was written.
                            itmX.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' Logging happens only when back_report holds the text "back_report".
                            ' Otherwise the failure is shown only by the row colour.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path + "\" + strPath + ".log"
                                ' The True argument opens the file in append mode, creating it if
                                ' it does not exist, so each failure adds one line stamped with
                                ' the date and time.
                                Dim objWriter As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                objWriter.WriteLine(Today.ToLongDateString + " " + TimeOfDay.ToShortTimeString + " " + ex.Message)
                                objWriter.Close()
                            End If
                            ' Marks the row's COD_REG cell as failed.
                            itmX.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next

                ' Shown once every row of this terminal has been attempted, even if some of them
                ' failed.
                Pic2B.Image = My.Resources.ok24

            Else


                ' A non-zero code means the read failed. Zero is taken to mean the terminal holds
                ' no records.
                axCZKEM17.GetLastError(idwErrorCode17)
                If idwErrorCode17 <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode17, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else
                    If GetMessageBox = True Then
                        MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                End If
                ' The toolbar and the loading panel are restored here only on this failure path.
                ' The success path above leaves them as they are.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()

            End If
            Finally
                ' Runs on every path out of the Try. Without the EnableDevice(True) call, the
                ' terminal would stay disabled after an error.
                ClassCon.CloseReaders()
                axCZKEM17.EnableDevice(iMachineNumber17, True)
            End Try

        Else

            ' Integer-ID half. It repeats the steps above with idwEnrollNumber in place of the
            ' enroll string.
            Dim itmB As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                ' Snapshot removal of this terminal's earlier rows, as in the string-ID half.
                For Each itmB In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itmB.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                        itmB.Remove()
                    End If
                Next
            End If

            ' Disables the terminal's input for the read. The Finally below re-enables it.
            axCZKEM17.EnableDevice(iMachineNumber17, False)
            Try

            If sReadLogData Then

                ' This call also returns the terminal and enroll machine numbers and fills the
                ' date and time only down to the minute.
                Do While axCZKEM17.GetGeneralLogData(iMachineNumber17, idwTMachineNumber, idwEnrollNumber,
                                    idwEMachineNumber, idwVerifyMode, idwInOutMode, idwYear, idwMonth, idwDay, idwHour, idwMinute)
                    strNom = Nothing
                    strSexe = Nothing
                    strMatricule = Nothing
                    strService = Nothing
                    strCodsoc = Nothing
                    strReg = Nothing

                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                ' The OleDb lookup binds the enroll number unpadded. The Oracle
                                ' lookups below pad it to matricule_length.
                                BindValues(ClassCon.mycommand, ListDevicesConnection.Items(16).SubItems(7).Text, idwEnrollNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                BindValues(ClassCon.mycommand, idwEnrollNumber.ToString)
                            End If
                        End With
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        ClassCon.mycommand.Parameters.Clear()
                        Do While ClassCon.SQLread.Read = True
                            strNom = ClassCon.SQLread.Item(0).ToString
                            strSexe = ClassCon.SQLread.Item(1).ToString
                            strMatricule = ClassCon.SQLread.Item(2).ToString
                            strService = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                strCodsoc = ClassCon.SQLread.Item(4).ToString
                            End If
                        Loop
                        ClassCon.SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                                BindValues(ClassCon.ORAcommand, ListDevicesConnection.Items(16).SubItems(7).Text, idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ClassCon.ORAcommand.Parameters.Clear()
                            Do While ClassCon.SQLReadORA.Read = True
                                strNom = ClassCon.SQLReadORA.Item(0).ToString
                                strSexe = ClassCon.SQLReadORA.Item(1).ToString
                                strService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        Else
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                BindValues(ClassCon.ORAcommand, idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ClassCon.ORAcommand.Parameters.Clear()
                            Do While ClassCon.SQLReadORA.Read = True
                                strCodsoc = ClassCon.SQLReadORA.Item(0).ToString
                                strMatricule = ClassCon.SQLReadORA.Item(1).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                                BindValues(ClassCon.ORAcommand, strCodsoc, strMatricule)
                            End With
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            ClassCon.ORAcommand.Parameters.Clear()
                            Do While ClassCon.SQLReadORA.Read = True
                                strNom = ClassCon.SQLReadORA.Item(0).ToString
                                strSexe = ClassCon.SQLReadORA.Item(1).ToString
                                strService = ClassCon.SQLReadORA.Item(2).ToString
                            Loop
                            ClassCon.SQLReadORA.Close()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            ' Unlike the string-ID half, the card number here is padded and
                            ' rownum=1 limits the match to one row.
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p0 And rownum=1"
                            BindValues(ClassCon.ORAcommand, idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        ClassCon.ORAcommand.Parameters.Clear()
                        Do While ClassCon.SQLReadORA.Read = True
                            strCodsoc = ClassCon.SQLReadORA.Item(0).ToString
                            strMatricule = ClassCon.SQLReadORA.Item(1).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1"
                            BindValues(ClassCon.ORAcommand, strCodsoc, strMatricule)
                        End With
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        ClassCon.ORAcommand.Parameters.Clear()
                        Do While ClassCon.SQLReadORA.Read = True
                            strNom = ClassCon.SQLReadORA.Item(0).ToString
                            strReg = ClassCon.SQLReadORA.Item(1).ToString
                            strSexe = ClassCon.SQLReadORA.Item(2).ToString
                            strService = ClassCon.SQLReadORA.Item(3).ToString
                        Loop
                        ClassCon.SQLReadORA.Close()

                    End If

                    ' Chooses the company code for column 0 by the same rules as in the string-ID
                    ' half.
                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(16).SubItems(7).Text)
                            Else
                                .Items.Add(strCodsoc)
                            End If
                        Else
                            .Items.Add(strCodsoc)
                        End If

                        With .Items(.Items.Count - 1).SubItems

                            If My.Settings.plat_form = 0 Then
                                .Add(strMatricule)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' For example, enroll number 7 with a matricule_length of 4 is
                                    ' shown as "0007".
                                    .Add(idwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(strMatricule)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(strMatricule)
                            End If
                            .Add(idwEnrollNumber.ToString)
                            .Add(strNom)
                            iCount = iCount + 1
                            LblReadCount.Text = iCount.ToString + " ligne(s)"
                            LblWriteCount.Text = "0/" + iCount.ToString + " ligne(s)"
                            .Add(strService)
                            .Add(idwDay.ToString("00") + "/" + idwMonth.ToString("00") + "/" + idwYear.ToString)
                            .Add(idwHour.ToString("00") + ":" + idwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(16).SubItems(2).Text)

                            .Add(If(strReg, ""))
                            If strSexe = "Homme" Or strSexe = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf strSexe = "Femme" Or strSexe = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                Loop
                ' Applies the same terminal colour and bold names as after the string-ID read.
                If lvLogs.Items.Count <> 0 Then
                    For Each itmB In lvLogs.Items
                        If itmB.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                            itmB.UseItemStyleForSubItems = False
                            itmB.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(16).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(16).SubItems(6).Text.Substring(6, 3))
                        End If
                        If Not itmB.SubItems(3).Text = Nothing Then
                            itmB.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If
                ' Scrolls to the newest row and gives it the only sky blue name cell.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each itmB In lvLogs.Items
                    itmB.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                ' Reapplies the Gainsboro tint to columns 0, 2, 4 and 6 of every row.
                If lvLogs.Items.Count <> 0 Then
                    For Each itmB In lvLogs.Items
                        itmB.UseItemStyleForSubItems = False
                        itmB.SubItems(0).BackColor = Color.Gainsboro
                        itmB.SubItems(2).BackColor = Color.Gainsboro
                        itmB.SubItems(4).BackColor = Color.Gainsboro
                        itmB.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' Moves the status images from the read phase to the write phase.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Writes only this terminal's rows. Each attempt is counted, and its result is
                ' shown by the colour of cell 8.
                For Each itmB In lvLogs.Items
                    If itmB.SubItems(7).Text = ListDevicesConnection.Items(16).SubItems(2).Text Then
                        CountWrite = CountWrite + 1
                        LblWriteCount.Text = CountWrite.ToString + "/" + iCount.ToString + " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' Builds the day code from the row's date text, as in the
                                ' string-ID half.
                                Dim _dt As Date = itmB.SubItems(5).Text
                                Dim CodeJour As Integer = (_dt.Year & _dt.DayOfYear.ToString().PadLeft(3, "0"))
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    BindValues(ClassCon.mycommand, itmB.SubItems(0).Text, itmB.SubItems(2).Text, itmB.SubItems(5).Text, itmB.SubItems(6).Text, itmB.SubItems(7).Text, CodeJour.ToString)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p0,:p1,:p2,:p3,:p4,'0','0')"
                                    BindValues(ClassCon.ORAcommand, itmB.SubItems(0).Text, itmB.SubItems(2).Text, itmB.SubItems(5).Text, itmB.SubItems(6).Text, itmB.SubItems(7).Text)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            ElseIf My.Settings.plat_form = 2 Then
                                ' Splits the date and time texts into parts, as in the string-ID
                                ' half.
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,'',:p9,'I','','M')"
                                    BindValues(ClassCon.ORAcommand, itmB.SubItems(0).Text, itmB.SubItems(1).Text, itmB.SubItems(6).Text.Substring(0, 2), itmB.SubItems(6).Text.Substring(3, 2), itmB.SubItems(5).Text.Substring(0, 2), itmB.SubItems(5).Text.Substring(3, 2), itmB.SubItems(5).Text.Substring(8, 2), itmB.SubItems(2).Text, itmB.SubItems(7).Text, itmB.SubItems(8).Text)
                                    Try
                                        .ExecuteNonQuery()
                                    Finally
                                        .Parameters.Clear()
                                    End Try
                                End With
                            End If
                            itmB.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path + "\" + strPath + ".log"
                                Dim objWriter As New System.IO.StreamWriter(ClassCon.myExportFile, True)
                                objWriter.WriteLine(Today.ToLongDateString + " " + TimeOfDay.ToShortTimeString + " " + ex.Message)
                                objWriter.Close()
                            End If
                            ' Failure marking. It follows the optional append to the log file.
                            itmB.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else

                ' Reports either a read failure with its code or an empty terminal, but only when
                ' GetMessageBox is True.
                axCZKEM17.GetLastError(idwErrorCode17)
                If idwErrorCode17 <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode17, MsgBoxStyle.Exclamation, My.Application.Info.Title)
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
                ' Closes the readers and re-enables the terminal whatever happened in the
                ' integer-ID read or write.
                ClassCon.CloseReaders()
                axCZKEM17.EnableDevice(iMachineNumber17, True)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Replaces a command's parameters with the given strings, named p0, p1 and so on in order. The
    ''' Oracle texts refer to them as :p0, :p1 and so on, while the OleDb "?" placeholders take them
    ''' by position. With no values, the command is left with no parameters.
    ''' </summary>
    Private Shared Sub BindValues(ByVal command As IDbCommand, ByVal ParamArray values() As String)
        ' Clearing first means a caller that left parameters from an earlier query cannot shift
        ' the positional OleDb binding.
        command.Parameters.Clear()
        For i As Integer = 0 To values.Length - 1
            Dim parameter As IDbDataParameter = command.CreateParameter()
            parameter.ParameterName = "p" & i.ToString
            ' A Nothing value is sent as DBNull, so a lookup key that was never found binds as SQL
            ' NULL instead of failing.
            If values(i) Is Nothing Then
                parameter.Value = DBNull.Value
            Else
                parameter.Value = values(i)
            End If
            command.Parameters.Add(parameter)
        Next
    End Sub

#End Region

End Class
