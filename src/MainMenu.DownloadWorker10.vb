' Downloads the attendance log of the terminal in row 9 of the device list, shows each punch as a
' row in lvLogs, then inserts that terminal's rows into the database chosen by the plat_form
' setting. The DoWork handler first re-runs itself on the window's thread. It then clears that
' terminal's earlier rows, disables the terminal and reads records one by one through either the
' string-ID or the integer-ID log call, chosen by the connection type. For each record it looks up
' the person by enroll or card number and appends a nine-column row. After the read loop it
' colours the rows and sends them one insert at a time, marking each status cell green or salmon.
' ClassCon's shared commands, readers and connections carry every query, so each reader is closed
' and its parameters cleared before the next statement reuses them.
Imports System.Data.OleDb
Imports System.IO
Imports System.Security.Cryptography
Imports System
Imports System.Net.Mail
Imports System.Collections.Generic
Imports System.Data.OracleClient
Imports System.ComponentModel
Imports System.Linq
Imports VB = Microsoft.VisualBasic


Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.Data.OleDb.OleDbConnection

Imports Microsoft.Office.Interop

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared bold font put on the name cell of every row whose name is not empty, so rows with a
    ''' person found in the lookup stand out from rows with unknown enroll numbers.
    ''' </summary>
    Private Shared ReadOnly fntNameBold As New Font("Tahoma", 8, FontStyle.Bold)

    ''' <summary>
    ''' Handles BackgroundWorker10.DoWork; on both connection modes the terminal is disabled just
    ''' before a Try whose Finally re-enables it, so a throwing lookup, colour parse, insert or log
    ''' write still hands the terminal back.
    ''' </summary>
    Private Sub BackgroundWorker10_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker10.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker10_DoWork), sender, e) : Exit Sub
        ' A fresh BackgroundWorker is created and passed to BackgroundProcessLogicMethod before
        ' any terminal access; nothing later in this method uses it.
        Dim f As New BackgroundWorker
        BackgroundProcessLogicMethod(f)

        Dim idwErrorCode As Integer
        Dim sScannCounter As Integer = 0
        Dim sWriteCounter As Integer = 0
        Dim dwYear As Integer
        Dim dwMonth As Integer
        Dim dwDay As Integer
        Dim dwHour As Integer
        Dim dwMinute As Integer
        Dim dwSecond As Integer
        Dim dwWorkCode As Integer
        Dim dwVerifyMode As Integer
        Dim dwInOutMode As Integer
        Dim dwTMachineNumber As Integer
        Dim dwEMachineNumber As Integer

        Dim lwEnrollNumber As Integer

        ' Row index 9 of the device list is the terminal this handler serves: its column 3 holds
        ' the connection type, column 2 the terminal number written into the log rows, column 6
        ' the row colour and column 7 the company code used for lookups and inserts.
        Dim ConnectionType As String = ListDevicesConnection.Items(9).SubItems(3).Text
        Dim iMode As Integer
        ' TFT and IFace terminals report enroll numbers as strings and are read through
        ' SSR_GetGeneralLogData (mode 1); every other connection type goes through
        ' GetGeneralLogData with an integer enroll number (mode 0).
        If ConnectionType = "TFT" Or ConnectionType = "IFace" Then
            iMode = 1
        Else
            iMode = 0
        End If

        If iMode <> 0 Then
            Dim sEnrollNumber As String = ""
            Dim Lvicc As New ListViewItem("Items", 0)

            ' Rows left from an earlier download of this terminal are removed, so the read counter
            ' and the write pass below cover only this run's records and the same punch is not
            ' listed or inserted twice from the list. The items are copied with ToArray first
            ' because removing from the live ListView collection while enumerating it would throw.
            If lvLogs.Items.Count <> 0 Then
                For Each Lvicc In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If Lvicc.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                        Lvicc.Remove()
                    End If
                Next
            End If

            ' The terminal stays disabled for the whole read and write; the Finally below
            ' re-enables it however the Try ends.
            axCZKEM10.EnableDevice(iMachineNumber10, False)
            Try

            ' sReadLogData is not set in this method; when it is False nothing is read and the
            ' Else branch reports either the terminal's last error code or an empty log.
            If sReadLogData Then
                ' Each call fills the ByRef arguments with the next stored record and returns
                ' False when none is left, so the body runs once per punch; seconds are received
                ' but only day, month, year, hour and minute reach the row.
                While axCZKEM10.SSR_GetGeneralLogData(iMachineNumber10, sEnrollNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute, dwSecond, dwWorkCode)
                    ' Declared inside the loop so every record starts from Nothing: a person not
                    ' found leaves these empty instead of carrying over the previous record's
                    ' name, service, company or COD_REG.
                    Dim sName10 As String = Nothing
                    Dim sGender10 As String = Nothing
                    Dim sMatricule As String = Nothing
                    Dim sService10 As String = Nothing
                    Dim sCode_soc10 As String = Nothing
                    Dim sCod_reg10 As String = Nothing

                    ' plat_form 0 uses the OleDb command ClassCon.mycommand. OleDb binds ?
                    ' placeholders by position, not by the names given here, so the AddWithValue
                    ' calls must stay in the same order as the placeholders.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            ' In single-company mode the enroll number is matched within the
                            ' terminal's own company; in multi-company mode only the enroll number
                            ' is matched and COD_SOC comes back as a fifth column to fill the
                            ' row's company cell.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)

                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", sEnrollNumber.ToString)

                            End If
                        End With

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        ' If several rows match, each Read overwrites the values and the last row
                        ' returned wins; with no row they stay Nothing.
                        Do While ClassCon.SQLread.Read
                            sName10 = ClassCon.SQLread.Item(0).ToString
                            sGender10 = ClassCon.SQLread.Item(1).ToString
                            sMatricule = ClassCon.SQLread.Item(2).ToString
                            sService10 = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode Then sCode_soc10 = ClassCon.SQLread.Item(4).ToString
                        Loop

                        ' Closing the reader before clearing parameters lets the next statement
                        ' reuse the same shared command and connection.
                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then                                                       'connexion — une base oracle

                        ' Without card correspondence the enroll number is itself the personnel
                        ' number, left-padded with zeros to matricule_length: enroll 42 with a
                        ' length of 6 is looked up as 000042.
                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' The name is last and first name joined by a space, and the
                                ' service label comes from a scalar subquery on SERVICE matched by
                                ' company and service code. sMatricule is not filled on this path,
                                ' so the row shows the padded enroll number in its place.
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                                .Parameters.AddWithValue("p_mat_pers", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            Do While ClassCon.SQLReadORA.Read
                                sName10 = ClassCon.SQLReadORA.Item(0).ToString
                                sGender10 = ClassCon.SQLReadORA.Item(1).ToString
                                sService10 = ClassCon.SQLReadORA.Item(2).ToString

                            Loop

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            ' With card correspondence the padded enroll number is read as a card
                            ' number: point_personnel maps it to a company and personnel number,
                            ' and rownum=1 keeps only the first matching row.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                ' With disabled_pers on, a card only resolves when the linked
                                ' PERSONNEL row has ACTIVE = 'O'; an inactive person therefore
                                ' comes through with no company, number or name.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("p_num_carte", sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            Do While ClassCon.SQLReadORA.Read
                                sCode_soc10 = ClassCon.SQLReadORA.Item(0).ToString
                                sMatricule = ClassCon.SQLReadORA.Item(1).ToString
                            Loop

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            ' Parameters were cleared after the first reader, so only the two
                            ' below are bound. When the card was not found, If turns the Nothing
                            ' values into empty strings, which Oracle treats as NULL, so no person
                            ' matches and the row keeps an empty name and service.
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA

                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", If(sCode_soc10, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(sMatricule, ""))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            Do While ClassCon.SQLReadORA.Read
                                sName10 = ClassCon.SQLReadORA.Item(0).ToString
                                sGender10 = ClassCon.SQLReadORA.Item(1).ToString
                                sService10 = ClassCon.SQLReadORA.Item(2).ToString
                            Loop

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then                                                       'connexion deux bases oracle

                        ' plat_form 2 resolves the card through PERS_CARTE using the enroll string
                        ' exactly as the terminal sent it, with no zero padding and no rownum
                        ' limit, so with several matches the last row read wins.
                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()

                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte"
                            .Parameters.AddWithValue("p_n_carte", If(sEnrollNumber, ""))
                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        Do While ClassCon.SQLReadORA.Read
                            sCode_soc10 = ClassCon.SQLReadORA.Item(0).ToString
                            sMatricule = ClassCon.SQLReadORA.Item(1).ToString
                        Loop

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA

                            ' This second query also returns COD_REG, which is stored in the row's
                            ' Tag and bound later as p_cod_reg of the POINTER_IND insert; its
                            ' column names (PREN_PERS, SEXE, COD_SERV, LIB_SERV) are those of the
                            ' plat_form 2 schema.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.AddWithValue("p_cod_soc", If(sCode_soc10, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(sMatricule, ""))
                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        Do While ClassCon.SQLReadORA.Read
                            sName10 = ClassCon.SQLReadORA.Item(0).ToString
                            sCod_reg10 = ClassCon.SQLReadORA.Item(1).ToString
                            sGender10 = ClassCon.SQLReadORA.Item(2).ToString
                            sService10 = ClassCon.SQLReadORA.Item(3).ToString
                        Loop

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                    End If

                    ' Each record becomes one row: column 0 company, 1 personnel number, 2 enroll
                    ' number as received, 3 name, 4 service, 5 date, 6 time, 7 terminal number, 8
                    ' an empty status cell. The formatting and write passes read these columns by
                    ' index, so this order must not change.
                    With lvLogs
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                ' The company column holds the device's own code only in
                                ' single-company mode (or plat_form 1) without card correspondence (plat_form 0 maps no cards). Otherwise it
                                ' holds the looked-up code, which is Nothing when the lookup
                                ' fails.
                                .Items.Add(ListDevicesConnection.Items(9).SubItems(7).Text)

                            Else
                                .Items.Add(sCode_soc10)

                            End If
                        Else
                            .Items.Add(sCode_soc10)

                        End If

                        ' Items.Count - 1 is the row just added, whose own text is column 0; each
                        ' .Add below appends the next column in order.
                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(sMatricule)

                            ElseIf My.Settings.plat_form = 1 Then
                                ' On plat_form 1 without correspondence sMatricule is still
                                ' Nothing, so the zero-padded enroll number fills the personnel
                                ' column instead.
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(sEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(sMatricule)
                                End If

                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(sMatricule)
                            End If

                            .Add(sEnrollNumber.ToString)
                            .Add(sName10)


                            ' The read counter counts this run's records only; the write label is
                            ' reset to zero out of that count and rises during the write pass.
                            sScannCounter += 1
                            LblReadCount.Text = sScannCounter & " ligne(s)"
                            LblWriteCount.Text = "0/" & sScannCounter & " ligne(s)"
                            .Add(sService10)
                            '////////////////////////////////pointées par date ajoutées////////////////////////////////////

                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            ' The date above is dd/MM/yyyy and this time is HH:mm, each part
                            ' padded to two digits: day 5 and month 3 give 05/03/ followed by the
                            ' four-digit year, hour 8 and minute 7 give 08:07. The plat_form 2
                            ' insert cuts these strings at fixed offsets, so the padding is
                            ' required.
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            ' The terminal number comes from the same device-list cell used to
                            ' clear old rows, so the colouring and write passes can pick out this
                            ' run's rows by column 7.
                            .Add(ListDevicesConnection.Items(9).SubItems(2).Text)
                            .Add("")
                        End With
                        ' Tag carries the COD_REG found on plat_form 2; on the other platforms, or
                        ' when no person is found, it stays Nothing and is later bound as an empty
                        ' string.
                        .Items(.Items.Count - 1).Tag = sCod_reg10

                        ' The icon covers the gender values of both schemas: Homme or M gives
                        ' image 0, Femme or F gives image 1, and anything else, including Nothing
                        ' when no person was found, gives image 2.
                        If sGender10 = "Homme" Or sGender10 = "M" Then
                            .Items(.Items.Count - 1).ImageIndex = 0
                        ElseIf sGender10 = "Femme" Or sGender10 = "F" Then
                            .Items(.Items.Count - 1).ImageIndex = 1
                        Else
                            .Items(.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                End While

                ' A sub-item's BackColor or Font only shows once UseItemStyleForSubItems is False
                ' on its row.
                If Not (lvLogs.Items.Count = 0) Then
                    For Each Itm As ListViewItem In lvLogs.Items
                        If Itm.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                            Itm.UseItemStyleForSubItems = False
                            ' Column 6 of the device row is read as nine digits, three per red,
                            ' green and blue: 255128000 gives 255, 128 and 0. Each part must be
                            ' numeric and at most 255, otherwise the conversion or FromArgb throws
                            ' and leaves the Try.
                            Itm.SubItems(7).BackColor = Color.FromArgb(CType(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(0, 3), Int32), CType(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(3, 3), Int32), CType(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(6, 3), Int32))
                        End If

                        ' Comparing with Nothing treats it as an empty string, so this bolds every
                        ' row that has a name, including rows of other terminals already listed.
                        If Itm.SubItems(3).Text <> Nothing Then
                            Itm.SubItems(3).Font = fntNameBold
                        End If
                    Next
                End If

                ' The newest row is scrolled into view and its name cell highlighted. Every other
                ' row's highlight is reset to white, so only the last punch stays blue.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each Itm As ListViewItem In lvLogs.Items
                    Itm.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 of every row, not only this terminal's, are shaded grey,
                ' which also switches every row to per-sub-item styling.
                If Not (lvLogs.Items.Count = 0) Then
                    For Each Itm As ListViewItem In lvLogs.Items
                        Itm.UseItemStyleForSubItems = False
                        Itm.SubItems(0).BackColor = Color.Gainsboro
                        Itm.SubItems(2).BackColor = Color.Gainsboro
                        Itm.SubItems(4).BackColor = Color.Gainsboro
                        Itm.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The first step (reading) is marked done and the second (writing) shown as in
                ' progress until the write pass ends.
                Me.Pic1A.Image = My.Resources.ok24
                Me.Pic1Loading.Image = Nothing
                Me.Pic2Loading.Image = My.Resources.arrowright24
                Me.Pic2B.Image = My.Resources.waitgif24

                ' Only this terminal's rows are written, one insert per row. A failing row is
                ' caught, optionally logged and marked, and the loop goes on with the next row.
                For Each Itm As ListViewItem In lvLogs.Items
                    If Itm.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                        sWriteCounter += 1
                        LblWriteCount.Text = sWriteCounter & "/" & sScannCounter & " ligne(s)"
                        Try
                            ' plat_form 0 also stores a day code: the year followed by the day of
                            ' the year padded to three digits, so the 64th day gives that year
                            ' then 064. CDate parses the dd/MM/yyyy text with the current culture,
                            ' so that culture has to read the day before the month.
                            If My.Settings.plat_form = 0 Then
                                Dim dtPointageDate As Date = CDate(Itm.SubItems(5).Text)
                                Dim sCodeJour As String = dtPointageDate.Year & dtPointageDate.DayOfYear.ToString.PadLeft(3, "0")
                                Dim CodeJour As Integer = CInt(sCodeJour)
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .Parameters.Clear()
                                    ' The placeholders take, in order, the company, the enroll
                                    ' number from column 2, the date text, the time text, the
                                    ' terminal number and the day code; mouchard is always the
                                    ' literal A.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    .Parameters.AddWithValue("@cod_soc", Itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", Itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", Itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", Itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", Itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With

                            ElseIf My.Settings.plat_form = 1 Then
                                ' The Oracle insert stores the enroll number from column 2 as
                                ' NUM_CARTE, unpadded, along with the date and time text as shown
                                ' and fixed '0' values for REF and IND.
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                    .Parameters.AddWithValue("p_cod_soc", Itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_num_carte", Itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", Itm.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", Itm.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", Itm.SubItems(7).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With

                            ElseIf My.Settings.plat_form = 2 Then

                                ' POINTER_IND gets the date and time split at fixed offsets: from
                                ' 08:07 the hour 08 and minute 07; from dd/MM/yyyy the day at 0,
                                ' the month at 3 and the last two year digits at 8. The personnel
                                ' number comes from column 1 and COD_REG from the Tag.
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.AddWithValue("p_cod_soc", Itm.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_mat_pers", Itm.SubItems(1).Text)
                                    .Parameters.AddWithValue("p_h_point", Itm.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", Itm.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_days", Itm.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", Itm.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_years", Itm.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", Itm.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", Itm.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", If(CStr(Itm.Tag), ""))
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With

                            End If

                            ' A green status cell marks a row inserted without an exception.
                            Itm.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception
                            ' Only the command of the current platform is cleared, so the next row
                            ' does not start with this row's leftover parameters.
                            If My.Settings.plat_form = 0 Then
                                ClassCon.mycommand.Parameters.Clear()
                            Else
                                ClassCon.ORAcommand.Parameters.Clear()
                            End If

                            ' When back_report holds the text back_report, the error message is
                            ' appended with the date and time to a .log file named by strPath
                            ' under the startup path. An exception while writing this log is not
                            ' caught here and ends the write pass, though the Finally still
                            ' re-enables the terminal.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"

                                Dim ecrireLog As New StreamWriter(ClassCon.myExportFile, True)

                                ecrireLog.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                ecrireLog.Close()

                            End If

                            ' A salmon status cell marks a row whose insert threw; the row stays
                            ' in the list.
                            Itm.SubItems(8).BackColor = Color.Salmon

                        End Try

                    End If

                Next

                ' The second step is marked done once every row of this terminal has been tried,
                ' whether or not some failed.
                Me.Pic2B.Image = My.Resources.ok24

            Else
                ' GetLastError separates a failed read (non-zero code, shown in the message) from
                ' an empty log (zero); either message appears only when GetMessageBox is set.
                axCZKEM10.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                ' On this path the toolbar becomes usable again and the loading panel is hidden.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()

            End If

            Finally
                ' Runs however the Try ends, so an exception from a lookup, colour parse, insert
                ' or log write does not leave the terminal disabled.
                axCZKEM10.EnableDevice(iMachineNumber10, True)
            End Try

        Else

            ' Mode 0 repeats the same read, display and write steps for terminals whose log call
            ' returns an integer enroll number, with the differences noted below.
            Dim LvicC_10 As New ListViewItem("Items", 0)

            If lvLogs.Items.Count <> 0 Then
                ' The same clearing of this terminal's earlier rows, over a ToArray copy so
                ' removal does not disturb the enumeration.
                For Each LvicC_10 In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If LvicC_10.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                        LvicC_10.Remove()
                    End If
                Next
            End If

            axCZKEM10.EnableDevice(iMachineNumber10, False)
            Try

            If sReadLogData Then
                ' GetGeneralLogData returns the enroll number as an Integer and gives no seconds;
                ' it also fills two machine-number outputs that never reach the row. The loop ends
                ' when the call returns False.
                While axCZKEM10.GetGeneralLogData(iMachineNumber10, dwTMachineNumber, lwEnrollNumber, dwEMachineNumber, dwVerifyMode, dwInOutMode, dwYear, dwMonth, dwDay, dwHour, dwMinute)
                    ' Reset to Nothing for each record, as in mode 1, so a failed lookup cannot
                    ' inherit the previous person.
                    Dim sName10 As String = Nothing
                    Dim sGender10 As String = Nothing
                    Dim sMatricule As String = Nothing
                    Dim sService10 As String = Nothing
                    Dim sCode_soc10 As String = Nothing
                    Dim sCod_reg10 As String = Nothing

                    ' All lookups here use lwEnrollNumber.ToString, which has no leading zeros,
                    ' except where it is explicitly padded to matricule_length.
                    If My.Settings.plat_form = 0 Then
                        With ClassCon.mycommand
                            .Connection = ClassCon.sqlcon
                            .Parameters.Clear()
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                                .Parameters.AddWithValue("@enroll_id", lwEnrollNumber.ToString)

                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                                .Parameters.AddWithValue("@enroll_id", lwEnrollNumber.ToString)

                            End If
                        End With

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        Do While ClassCon.SQLread.Read
                            sName10 = ClassCon.SQLread.Item(0).ToString
                            sGender10 = ClassCon.SQLread.Item(1).ToString
                            sMatricule = ClassCon.SQLread.Item(2).ToString
                            sService10 = ClassCon.SQLread.Item(3).ToString

                            If My.Settings.multi_cmp_mode Then sCode_soc10 = ClassCon.SQLread.Item(4).ToString
                        Loop

                        ClassCon.SQLread.Close()
                        ClassCon.mycommand.Parameters.Clear()

                    ElseIf My.Settings.plat_form = 1 Then                                                       'connexion — une base oracle

                        If My.Settings.corresp_mat_pers = False Then
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", ListDevicesConnection.Items(9).SubItems(7).Text)
                                .Parameters.AddWithValue("p_mat_pers", lwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            Do While ClassCon.SQLReadORA.Read
                                sName10 = ClassCon.SQLReadORA.Item(0).ToString
                                sGender10 = ClassCon.SQLReadORA.Item(1).ToString
                                sService10 = ClassCon.SQLReadORA.Item(2).ToString

                            Loop

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()
                        Else
                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()

                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p_num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If
                                .Parameters.AddWithValue("p_num_carte", lwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            Do While ClassCon.SQLReadORA.Read
                                sCode_soc10 = ClassCon.SQLReadORA.Item(0).ToString
                                sMatricule = ClassCon.SQLReadORA.Item(1).ToString
                            Loop

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                            With ClassCon.ORAcommand
                                .Connection = ClassCon.sqlORA

                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                                .Parameters.AddWithValue("p_cod_soc", If(sCode_soc10, ""))
                                .Parameters.AddWithValue("p_mat_pers", If(sMatricule, ""))
                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            Do While ClassCon.SQLReadORA.Read
                                sName10 = ClassCon.SQLReadORA.Item(0).ToString
                                sGender10 = ClassCon.SQLReadORA.Item(1).ToString
                                sService10 = ClassCon.SQLReadORA.Item(2).ToString
                            Loop

                            ClassCon.SQLReadORA.Close()
                            ClassCon.ORAcommand.Parameters.Clear()

                        End If

                    ElseIf My.Settings.plat_form = 2 Then                                                       'connexion deux bases oracle

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()

                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_n_carte And rownum=1"
                            ' Unlike mode 1, plat_form 2 here pads the number to matricule_length
                            ' and keeps only the first PERS_CARTE row: card 42 with a length of 6
                            ' is looked up as 000042.
                            .Parameters.AddWithValue("p_n_carte", lwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        Do While ClassCon.SQLReadORA.Read
                            sCode_soc10 = ClassCon.SQLReadORA.Item(0).ToString
                            sMatricule = ClassCon.SQLReadORA.Item(1).ToString
                        Loop

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                        With ClassCon.ORAcommand
                            .Connection = ClassCon.sqlORA

                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_cod_soc and MAT_PERS =:p_mat_pers"
                            .Parameters.AddWithValue("p_cod_soc", If(sCode_soc10, ""))
                            .Parameters.AddWithValue("p_mat_pers", If(sMatricule, ""))
                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        Do While ClassCon.SQLReadORA.Read
                            sName10 = ClassCon.SQLReadORA.Item(0).ToString
                            sCod_reg10 = ClassCon.SQLReadORA.Item(1).ToString
                            sGender10 = ClassCon.SQLReadORA.Item(2).ToString
                            sService10 = ClassCon.SQLReadORA.Item(3).ToString
                        Loop

                        ClassCon.SQLReadORA.Close()
                        ClassCon.ORAcommand.Parameters.Clear()

                    End If

                    ' Same nine-column row layout as in mode 1; the company cell follows the same
                    ' rules.
                    With lvLogs

                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items(9).SubItems(7).Text)

                            Else
                                .Items.Add(sCode_soc10)

                            End If
                        Else
                            .Items.Add(sCode_soc10)

                        End If

                        With .Items(.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(sMatricule)

                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' The personnel column gets the zero-padded number, while
                                    ' column 2 below keeps the unpadded integer text, so the two
                                    ' can differ, for example 000042 and 42.
                                    .Add(lwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                                Else
                                    .Add(sMatricule)

                                End If

                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(sMatricule)

                            End If

                            .Add(lwEnrollNumber.ToString)
                            .Add(sName10)


                            ' Counts this run's records; the write label restarts at zero out of
                            ' this count.
                            sScannCounter += 1

                            LblReadCount.Text = sScannCounter & " ligne(s)"
                            LblWriteCount.Text = "0/" & sScannCounter & " ligne(s)"
                            .Add(sService10)
                            '////////////////////////////////pointées par date ajoutées////////////////////////////////////

                            .Add(dwDay.ToString("00") & "/" & dwMonth.ToString("00") & "/" & dwYear.ToString)
                            .Add(dwHour.ToString("00") & ":" & dwMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(9).SubItems(2).Text)
                            .Add("")

                        End With
                        ' COD_REG from plat_form 2, or Nothing, bound later as an empty string.
                        .Items(.Items.Count - 1).Tag = sCod_reg10

                        ' Same icon choice: Homme or M, Femme or F, otherwise the unknown icon.
                        If sGender10 = "Homme" Or sGender10 = "M" Then
                            .Items(.Items.Count - 1).ImageIndex = 0
                        ElseIf sGender10 = "Femme" Or sGender10 = "F" Then
                            .Items(.Items.Count - 1).ImageIndex = 1
                        Else
                            .Items(.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                End While

                ' Same terminal colour, parsed from nine digits in column 6 of the device row, and
                ' the same bolding of every non-empty name.
                If Not (lvLogs.Items.Count = 0) Then
                    For Each Itm10 As ListViewItem In lvLogs.Items
                        If Itm10.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                            Itm10.UseItemStyleForSubItems = False
                            Itm10.SubItems(7).BackColor = Color.FromArgb(CType(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(0, 3), Int32), CType(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(3, 3), Int32), CType(ListDevicesConnection.Items(9).SubItems(6).Text.Substring(6, 3), Int32))
                        End If

                        If Itm10.SubItems(3).Text <> Nothing Then
                            Itm10.SubItems(3).Font = fntNameBold
                        End If
                    Next
                End If

                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each Itm10 As ListViewItem In lvLogs.Items
                    Itm10.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Same grey shading of columns 0, 2, 4 and 6 on every listed row.
                If Not (lvLogs.Items.Count = 0) Then
                    For Each Itm10 As ListViewItem In lvLogs.Items
                        Itm10.UseItemStyleForSubItems = False
                        Itm10.SubItems(0).BackColor = Color.Gainsboro
                        Itm10.SubItems(2).BackColor = Color.Gainsboro
                        Itm10.SubItems(4).BackColor = Color.Gainsboro
                        Itm10.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                Me.Pic1A.Image = My.Resources.ok24
                Me.Pic1Loading.Image = Nothing
                Me.Pic2Loading.Image = My.Resources.arrowright24
                Me.Pic2B.Image = My.Resources.waitgif24

                ' The write pass again sends only rows whose column 7 matches this terminal;
                ' column 2 carries the unpadded integer enroll number.
                For Each Itm10 As ListViewItem In lvLogs.Items
                    If Itm10.SubItems(7).Text = ListDevicesConnection.Items(9).SubItems(2).Text Then
                        sWriteCounter += 1

                        LblWriteCount.Text = sWriteCounter & "/" & sScannCounter & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' Same day code: the year followed by the three-digit day of the
                                ' year, parsed from the date text with the current culture.
                                Dim dtPointageDate As Date = CDate(Itm10.SubItems(5).Text)
                                Dim sCodeJour As String = dtPointageDate.Year & dtPointageDate.DayOfYear.ToString.PadLeft(3, "0")
                                Dim CodeJour As Integer = CInt(sCodeJour)
                                With ClassCon.mycommand
                                    .Connection = ClassCon.sqlcon
                                    .Parameters.Clear()
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                                    .Parameters.AddWithValue("@cod_soc", Itm10.SubItems(0).Text)
                                    .Parameters.AddWithValue("@enroll_id", Itm10.SubItems(2).Text)
                                    .Parameters.AddWithValue("@jour", Itm10.SubItems(5).Text)
                                    .Parameters.AddWithValue("@heure", Itm10.SubItems(6).Text)
                                    .Parameters.AddWithValue("@num_point", Itm10.SubItems(7).Text)
                                    .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With

                            ElseIf My.Settings.plat_form = 1 Then
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_cod_soc,:p_num_carte,:p_jour,:p_heure,:p_num_point,'0','0')"
                                    .Parameters.AddWithValue("p_cod_soc", Itm10.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_num_carte", Itm10.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_jour", Itm10.SubItems(5).Text)
                                    .Parameters.AddWithValue("p_heure", Itm10.SubItems(6).Text)
                                    .Parameters.AddWithValue("p_num_point", Itm10.SubItems(7).Text)
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With

                            ElseIf My.Settings.plat_form = 2 Then
                                ' Same fixed-offset split of the date and time text as in mode 1;
                                ' an empty Tag is bound as an empty COD_REG.
                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA
                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_cod_soc,:p_mat_pers,:p_h_point,:p_min_point,:p_days,:p_months,:p_years,:p_n_carte,:p_num_pointeuse,'',:p_cod_reg,'I','','M')"
                                    .Parameters.AddWithValue("p_cod_soc", Itm10.SubItems(0).Text)
                                    .Parameters.AddWithValue("p_mat_pers", Itm10.SubItems(1).Text)
                                    .Parameters.AddWithValue("p_h_point", Itm10.SubItems(6).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_min_point", Itm10.SubItems(6).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_days", Itm10.SubItems(5).Text.Substring(0, 2))
                                    .Parameters.AddWithValue("p_months", Itm10.SubItems(5).Text.Substring(3, 2))
                                    .Parameters.AddWithValue("p_years", Itm10.SubItems(5).Text.Substring(8, 2))
                                    .Parameters.AddWithValue("p_n_carte", Itm10.SubItems(2).Text)
                                    .Parameters.AddWithValue("p_num_pointeuse", Itm10.SubItems(7).Text)
                                    .Parameters.AddWithValue("p_cod_reg", If(CStr(Itm10.Tag), ""))
                                    .ExecuteNonQuery()
                                    .Parameters.Clear()
                                End With

                            End If

                            Itm10.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception
                            ' Clears the failing platform's command so the next row starts with no
                            ' leftover parameters.
                            If My.Settings.plat_form = 0 Then
                                ClassCon.mycommand.Parameters.Clear()
                            Else
                                ClassCon.ORAcommand.Parameters.Clear()
                            End If

                            ' Same optional append of the error to the strPath log file under the
                            ' startup path; a failure here is not caught and ends the pass.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"

                                Dim ecrireLog As New StreamWriter(ClassCon.myExportFile, True)

                                ecrireLog.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                ecrireLog.Close()

                            End If

                            ' Salmon marks a failed insert; the row stays listed.
                            Itm10.SubItems(8).BackColor = Color.Salmon

                        End Try

                    End If

                Next

                ' Writing is marked done after every row of this terminal has been tried.
                Me.Pic2B.Image = My.Resources.ok24

            Else
                ' A non-zero last error means the read failed; zero means the terminal held no
                ' records. Messages are shown only when GetMessageBox is set.
                axCZKEM10.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                ToolStrip2.Enabled = True
                PnlLoading.Hide()

            End If

            Finally
                ' Re-enables the terminal whether the mode 0 read and write ended normally or by
                ' an exception.
                axCZKEM10.EnableDevice(iMachineNumber10, True)
            End Try

        End If

    End Sub

End Class
