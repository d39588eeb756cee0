' Downloads the attendance records held by the clock described in row 10 of ListDevicesConnection,
' shows them in lvLogs and writes them to the configured database. The text in that row picks
' between a read call that returns text enroll numbers and one that returns Integer ones, and each
' branch then runs the same steps. For each record a person lookup chosen by My.Settings.plat_form
' fills a nine-cell row. A second pass styles the list, and a third inserts this clock's rows one
' by one, colouring a status cell for each. SqlParam and OraParam add parameters to the shared
' ClassCon commands while the text is built, so every command clears its parameters first.
#Region "Import"
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Math
Imports System.IO.StreamReader
Imports System.Data.OracleClient
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports Excel = Microsoft.Office.Interop.Excel
#End Region

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private Sub BackgroundWorker11_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker11.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker11_DoWork), sender, e) : Exit Sub
        Dim WC As New System.ComponentModel.BackgroundWorker
        Call BackgroundProcessLogicMethod(WC)

        ' jour_pointage and dtmSaveDate serve only the plat_form 0 insert. LogCount counts rows
        ' read and ValidCount counts rows sent to the database during this call, and both feed the
        ' two count labels. ValidCount starts at zero by default.
        Dim jour_pointage As Integer
        Dim dtmSaveDate As DateTime
        Dim LogCount As Integer = 0
        Dim ValidCount As Integer
        ' les variables généraux
        Dim VerifyMode As Integer
        ' VerifyMode, InOutMode, WorkCode and year through second receive each record from the
        ' text-enroll read call. Of these, only year, month, day, hour and minute reach the list.
        ' The other values, seconds included, are filled but never shown or stored.
        Dim InOutMode As Integer
        Dim WorkCode As Integer
        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        Dim hour As Integer
        Dim minute As Integer
        Dim second As Integer

        ' Integer outputs of the other read call. Only the enroll number, year, month, day, hour
        ' and minute are used. adwErrorCode receives the device's last error in both branches when
        ' sReadLogData is False.
        Dim adwRMachineNumber As Integer
        Dim adwEnrollNumber As Integer
        Dim adwEMachineNumber As Integer
        Dim adwVerifyMode As Integer
        Dim adwInOutMode As Integer
        Dim adwYear As Integer
        Dim adwMonth As Integer
        Dim adwDay As Integer
        Dim adwHour As Integer
        Dim adwMinute As Integer
        Dim adwErrorCode As Integer
        ' TFT
        Dim iMCHKind As Integer

        ' Row 10 describes the clock this worker serves. SubItems(3) picks the read call and
        ' SubItems(2) tags this clock's log rows in cell 7, which later passes use to find them.
        ' SubItems(6) gives those rows their colour and SubItems(7) the company code. "TFT" or
        ' "IFace" select the text-enroll call, and any other text selects the Integer one.
        Select Case ListDevicesConnection.Items.Item(10).SubItems(3).Text
            Case "TFT", "IFace"
                iMCHKind = 1
            Case Else
                iMCHKind = 0
        End Select


        If iMCHKind = 1 Then
            Dim Item As System.Windows.Forms.ListViewItem
            Dim sdwEnrollNumber As String
            sdwEnrollNumber = ""
            Item = New System.Windows.Forms.ListViewItem("Items", 0)

            ' Rows loaded earlier from this clock are dropped first, so downloading again does not
            ' duplicate them, while rows from other clocks stay. Walking a copied array lets rows
            ' be removed without changing the sequence being walked.
            If lvLogs.Items.Count <> 0 Then
                For Each dItem_row5 As System.Windows.Forms.ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If dItem_row5.SubItems(7).Text = ListDevicesConnection.Items.Item(10).SubItems(2).Text Then
                        dItem_row5.Remove()
                    End If
                Next
            End If
            ' The device is disabled for the read. The Finally block below re-enables it,
            ' including when a query or insert throws.
            axCZKEM11.EnableDevice(iMachineNumber11, False)
            Try
            ' sReadLogData decides between reading and listing the records, or reporting why there
            ' are none.
            If sReadLogData Then

                ' Each True return fills the ByRef variables with one stored record, and the loop
                ' ends when the call returns False. The lookup variables below are reset to
                ' Nothing for every record, so a person who is not found leaves blank cells rather
                ' than the previous record's values.
                While axCZKEM11.SSR_GetGeneralLogData(iMachineNumber11, sdwEnrollNumber, VerifyMode, InOutMode, year, month, day, hour, minute, second, WorkCode)
                    Dim nom_pers As String = Nothing
                    Dim sexe As String = Nothing
                    Dim mat_pers As String = Nothing
                    Dim lib_srv As String = Nothing
                    Dim enroll_cod_soc As String = Nothing
                    Dim cod_reg As String = Nothing

                    ' plat_form chooses the database. Value 0 uses ClassCon.mycommand with
                    ' SqlParam placeholders, and values 1 and 2 use ClassCon.ORAcommand with
                    ' OraParam. Any other value runs no lookup at all.
                    If My.Settings.plat_form = 0 Then

                        With ClassCon.mycommand

                            .Connection = ClassCon.sqlcon

                            ' Parameters must be cleared before the text is built, because
                            ' SqlParam adds each parameter to this same command while the text is
                            ' concatenated.
                            .Parameters.Clear()
                            ' In single-company mode the person is searched only in the clock's
                            ' company, taken from SubItems(7). In multi-company mode any company
                            ' matches, and the company code is read back from the fifth column.
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=" & _
                                    SqlParam("p1", ListDevicesConnection.Items.Item(10).SubItems(7).Text) & " and enroll_id =" & _
                                    SqlParam("p2", sdwEnrollNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =" & _
                                    SqlParam("p1", sdwEnrollNumber.ToString)
                            End If

                        End With

                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader

                        ' If several rows match, each one overwrites the last, so the final row's
                        ' values are kept. With no rows, the values stay Nothing.
                        While ClassCon.SQLread.Read
                            nom_pers = ClassCon.SQLread.Item(0).ToString
                            sexe = ClassCon.SQLread.Item(1).ToString
                            mat_pers = ClassCon.SQLread.Item(2).ToString
                            lib_srv = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then enroll_cod_soc = ClassCon.SQLread.Item(4).ToString
                        End While

                        ' The reader is closed before the next command is run. The same command
                        ' and connection serve the next record and the inserts.
                        ClassCon.SQLread.Close()

                    ElseIf My.Settings.plat_form = 1 Then

                        ' Without card mapping, the enroll number is itself the personnel number.
                        ' For example, enroll 42 with matricule_length 6 is padded to 000042 and
                        ' looked up in the clock's company.
                        If My.Settings.corresp_mat_pers = False Then

                            With ClassCon.ORAcommand

                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=" & _
                                    OraParam("p1", ListDevicesConnection.Items.Item(10).SubItems(7).Text) & " and MAT_PERS =" & _
                                    OraParam("p2", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            ' Only the name, gender and service are read here. mat_pers stays
                            ' Nothing, so cell 1 falls back to the padded enroll number.
                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                                sexe = ClassCon.SQLReadORA.Item(1).ToString
                                lib_srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While

                            ClassCon.SQLReadORA.Close()

                        Else

                            ' With card mapping, the enroll number is a card number. It is padded
                            ' the same way and mapped through point_personnel to a company and
                            ' personnel number, and rownum=1 keeps one match. Those two values
                            ' then drive the name query.
                            With ClassCon.ORAcommand
                                'le commanf qui permet de retirer rapidemment le code soc
                                .Connection = ClassCon.sqlORA

                                .Parameters.Clear()
                                ' With disabled_pers on, only cards whose person has ACTIVE = 'O'
                                ' are mapped. An inactive or unknown card leaves enroll_cod_soc
                                ' and mat_pers Nothing. The name query that follows then finds
                                ' nothing, and the row is listed without a name.
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel " & _
                                    "Where NUM_CARTE=" & OraParam("p1", sdwEnrollNumber.ToString.PadLeft( _
                                    My.Settings.matricule_length, "0")) & " " & _
                                    "And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS From point_personnel " & _
                                    "Where NUM_CARTE=" & OraParam("p1", sdwEnrollNumber.ToString.PadLeft( _
                                    My.Settings.matricule_length, "0")) & " " & _
                                    "And rownum=1 and " & _
                                    "(select ACTIVE from PERSONNEL" & _
                                    " where PERSONNEL.COD_SOC=point_personnel.COD_SOC" & _
                                    " and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If

                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                enroll_cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                                mat_pers = ClassCon.SQLReadORA.Item(1).ToString
                            End While

                            ClassCon.SQLReadORA.Close()

                            ' The same command object is reused, so clearing here drops the
                            ' mapping query's p1 before p1 and p2 are added again with the mapped
                            ' values.
                            With ClassCon.ORAcommand

                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=" & _
                                    OraParam("p1", enroll_cod_soc) & " and MAT_PERS =" & _
                                    OraParam("p2", mat_pers)

                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                            While ClassCon.SQLReadORA.Read
                                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                                sexe = ClassCon.SQLReadORA.Item(1).ToString
                                lib_srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While

                            ClassCon.SQLReadORA.Close()

                        End If

                    ElseIf My.Settings.plat_form = 2 Then

                        With ClassCon.ORAcommand
                            'le commanf qui permet de retirer rapidemment le code soc
                            .Connection = ClassCon.sqlORA

                            .Parameters.Clear()
                            ' Here the card number is compared as a number, read with the
                            ' invariant culture. An enroll number that is not numeric is sent as
                            ' NULL and matches no card.
                            Dim dcmCarte As Decimal
                            .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE " & _
                            "Where N_CARTE=" & OraParam("p1", If(Decimal.TryParse(sdwEnrollNumber, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, dcmCarte), CObj(dcmCarte), Nothing))

                        End With

                        ' When the card matches several rows, the last one read supplies the
                        ' company and personnel number.
                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read
                            enroll_cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                            mat_pers = ClassCon.SQLReadORA.Item(1).ToString
                        End While

                        ClassCon.SQLReadORA.Close()

                        With ClassCon.ORAcommand

                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' Unlike plat_form 1, this query also returns COD_REG, which goes into
                            ' the row Tag and is inserted with the record. Gender and service come
                            ' from SEXE, LIB_SERV and COD_SERV here.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=" & _
                                OraParam("p1", enroll_cod_soc) & " and MAT_PERS =" & _
                                OraParam("p2", mat_pers)

                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader

                        While ClassCon.SQLReadORA.Read
                            nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                            cod_reg = ClassCon.SQLReadORA.Item(1).ToString
                            sexe = ClassCon.SQLReadORA.Item(2).ToString
                            lib_srv = ClassCon.SQLReadORA.Item(3).ToString
                        End While

                        ClassCon.SQLReadORA.Close()

                    End If


                    ' Each record becomes one row of nine cells: 0 company code, 1 personnel
                    ' number, 2 enroll number as read, 3 name, 4 service, 5 date dd/MM/yyyy, 6
                    ' time HH:mm, 7 this clock's SubItems(2) text, and 8 an empty status cell. The
                    ' styling and insert loops read cells by these positions, so their order must
                    ' not change.
                    With lvLogs

                        ' Column 0 holds the clock's own company code only in single-company mode
                        ' (or plat_form 1) without card mapping (plat_form 0 maps no cards). Otherwise it is the company found by the lookup,
                        ' empty when none was found.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items.Item(10).SubItems(7).Text)
                            Else
                                .Items.Add(enroll_cod_soc)
                            End If
                        Else
                            .Items.Add(enroll_cod_soc)
                        End If

                        With .Items.Item(.Items.Count - 1).SubItems

                            ' In plat_form 1 without card mapping no personnel number was looked
                            ' up, so the padded enroll number fills cell 1. Otherwise cell 1 takes
                            ' mat_pers, which is Nothing when no person matched.
                            If My.Settings.plat_form = 0 Then
                                .Add(mat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(mat_pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(mat_pers)
                            End If

                            .Add(sdwEnrollNumber.ToString)
                            .Add(nom_pers)
                            ' The counters change as each row is added. The write label shows 0 of
                            ' the running total until the insert loop starts.
                            LogCount = LogCount + 1
                            LblReadCount.Text = LogCount & " ligne(s)"
                            LblWriteCount.Text = "0" & "/" & LogCount & " ligne(s)"
                            .Add(lib_srv)
                            ' Day and month are padded to two digits and the year is written as
                            ' is, giving the dd/MM/yyyy text whose fixed offsets the plat_form 2
                            ' insert relies on. The time cell holds hour:minute only.
                            .Add(day.ToString("00") & "/" & month.ToString("00") & "/" & year.ToString)
                            .Add(hour.ToString("00") & ":" & minute.ToString("00"))
                            ' Later loops compare cell 7 against SubItems(2) to find this clock's
                            ' rows, so the two must match exactly.
                            .Add(ListDevicesConnection.Items.Item(10).SubItems(2).Text)
                            .Add("")

                        End With

                        ' The Tag carries COD_REG for the plat_form 2 insert. On the other
                        ' platforms it is Nothing.
                        .Items.Item(.Items.Count - 1).Tag = cod_reg

                        ' Image 0 is used for male values and 1 for female ones. Image 2 is used
                        ' when the gender is anything else or no person was found.
                        If sexe = "Homme" Or sexe = "M" Then
                            .Items.Item(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf sexe = "Femme" Or sexe = "F" Then
                            .Items.Item(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            .Items.Item(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If

                    End With

                End While

                ' This pass covers every row, not only this clock's. Cell 7 of this clock's rows
                ' gets the clock's colour, and any row with a name gets a bold name cell.
                If lvLogs.Items.Count <> 0 Then
                    For Each dItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                        If dItem.SubItems(7).Text = ListDevicesConnection.Items.Item(10).SubItems(2).Text Then
                            dItem.UseItemStyleForSubItems = False
                            ' SubItems(6) is read as three 3-digit groups for red, green and blue,
                            ' so 255128000 gives RGB(255, 128, 0). The text must hold at least
                            ' nine characters, each group a number from 0 to 255.
                            dItem.SubItems(7).BackColor = Color.FromArgb( _
                            CInt(ListDevicesConnection.Items.Item( _
                            10).SubItems(6).Text.Substring(0, 3)), _
                            CInt(ListDevicesConnection.Items.Item( _
                            10).SubItems(6).Text.Substring(3, 3)), _
                            CInt(ListDevicesConnection.Items.Item( _
                            10).SubItems(6).Text.Substring(6, 3)))

                        End If
                        ' In Visual Basic a string compared with Nothing is compared with the
                        ' empty string, so only non-empty names are bolded.
                        If dItem.SubItems(3).Text <> Nothing Then
                            dItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' Scrolls to the newest row and marks its name cell. Every other row is set back
                ' to white so only one row stays highlighted.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()

                For Each dItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                    dItem.SubItems(3).BackColor = Color.White
                Next

                lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Columns 0, 2, 4 and 6 are shaded grey on every row. UseItemStyleForSubItems must
                ' be False, or the per-cell colours are ignored.
                If lvLogs.Items.Count <> 0 Then
                    For Each eItem As System.Windows.Forms.ListViewItem In lvLogs.Items

                        eItem.UseItemStyleForSubItems = False
                        eItem.SubItems(0).BackColor = Color.Gainsboro
                        eItem.SubItems(2).BackColor = Color.Gainsboro
                        eItem.SubItems(4).BackColor = Color.Gainsboro
                        eItem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The progress icons mark the read step as done and show the write step as
                ' running.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Only this clock's rows are written. ValidCount grows before the insert is tried,
                ' so the label counts attempted rows, failures included.
                For Each fItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                    If fItem.SubItems(7).Text = ListDevicesConnection.Items.Item(10).SubItems(2).Text Then

                        ValidCount = ValidCount + 1
                        LblWriteCount.Text = ValidCount & "/" & LogCount & " ligne(s)"

                        ' Each insert has its own Try, so a failing row is logged and marked and
                        ' the loop moves on to the next one.
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' The dd/MM/yyyy text of cell 5 is converted to a date implicitly,
                                ' using the current culture.
                                dtmSaveDate = fItem.SubItems(5).Text
                                ' cod_jour is the four-digit year followed by the day of year
                                ' padded to three digits, so day 5 contributes 005. The
                                ' seven-digit string is then converted back to an Integer.
                                jour_pointage = dtmSaveDate.Year & dtmSaveDate.DayOfYear.ToString.PadLeft(3, "0")
                                With ClassCon.mycommand

                                    .Connection = ClassCon.sqlcon

                                    .Parameters.Clear()
                                    ' The values come from cells 0, 2, 5, 6 and 7, followed by the
                                    ' computed cod_jour and the literal 'A' for mouchard.
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                        "values(" & _
                                                 SqlParam("p1", fItem.SubItems(0).Text) & "," & _
                                                 SqlParam("p2", fItem.SubItems(2).Text) & "," & _
                                                 SqlParam("p3", fItem.SubItems(5).Text) & "," & _
                                                 SqlParam("p4", fItem.SubItems(6).Text) & "," & _
                                                 SqlParam("p5", fItem.SubItems(7).Text) & "," & _
                                                 SqlParam("p6", CStr(jour_pointage)) & "," & _
                                                 "'A')"

                                End With

                                ClassCon.mycommand.ExecuteNonQuery()

                            ElseIf My.Settings.plat_form = 1 Then

                                'PROCEDURE POUR FAIRE UN INSERT INTO 

                                'ORACLE

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    .Parameters.Clear()
                                    ' plat_form 1 stores the same cells as the plat_form 0 insert:
                                    ' company, enroll number, date, time and clock text. REF and
                                    ' IND are both fixed to '0'.
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                    "values(" & _
                             OraParam("p1", fItem.SubItems(0).Text) & "," & _
                             OraParam("p2", fItem.SubItems(2).Text) & "," & _
                             OraParam("p3", fItem.SubItems(5).Text) & "," & _
                             OraParam("p4", fItem.SubItems(6).Text) & "," & _
                             OraParam("p5", fItem.SubItems(7).Text) & ",'0','0')"
                                End With

                                ClassCon.ORAcommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 2 Then

                                'PROCEDURE POUR FAIRE UN INSERT INTO 
                                'ORACLE

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    .Parameters.Clear()
                                    ' Hour and minute are cut from HH:mm at offsets 0 and 3. Day,
                                    ' month and the last two year digits are cut from dd/MM/yyyy
                                    ' at offsets 0, 3 and 8. The personnel number is cell 1, the
                                    ' card number cell 2, the clock text cell 7 and COD_REG the
                                    ' Tag. NAT_POINT and NUM_POINT are empty, and ETAT_IND and
                                    ' TYP_VALID are fixed to 'I' and 'M'.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                    "values(" & _
                             OraParam("p1", fItem.SubItems(0).Text) & "," & _
                             OraParam("p2", fItem.SubItems(1).Text) & "," & _
                             OraParam("p3", fItem.SubItems(6).Text.Substring(0, 2)) & "," & _
                             OraParam("p4", fItem.SubItems(6).Text.Substring(3, 2)) & "," & _
                             OraParam("p5", fItem.SubItems(5).Text.Substring(0, 2)) & "," & _
                             OraParam("p6", fItem.SubItems(5).Text.Substring(3, 2)) & "," & _
                             OraParam("p7", fItem.SubItems(5).Text.Substring(8, 2)) & "," & _
                             OraParam("p8", fItem.SubItems(2).Text) & "," & _
                             OraParam("p9", fItem.SubItems(7).Text) & ",''," & _
                             OraParam("p10", fItem.Tag) & "," & _
                             "'I','','M')"
                                End With

                                ClassCon.ORAcommand.ExecuteNonQuery()

                            End If

                            ' A green status cell marks a row whose insert raised no exception.
                            fItem.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' The error is written to a file only when back_report holds exactly
                            ' the text back_report. The path joins str_startup_path, strPath and
                            ' .log, and the file is opened for appending, so earlier lines stay.
                            If My.Settings.back_report = "back_report" Then
                                ClassCon.myExportFile = My.Settings.str_startup_path + "\" + strPath + ".log"
                                Dim tw As New StreamWriter(ClassCon.myExportFile, True)
                                tw.WriteLine(Today.ToLongDateString & " " & _
                                       TimeOfDay.ToShortTimeString & " " & ex.Message)
                                tw.Close()
                            End If

                            ' A salmon status cell marks a failed row, and the loop carries on.
                            fItem.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next

                ' The write step shows as done once every row has been tried, whether or not some
                ' failed.
                Pic2B.Image = My.Resources.ok24

            Else
                ' No records are read on this path. A non-zero last error means the read failed
                ' and zero means the clock holds no data. The message appears only when
                ' GetMessageBox is True.
                axCZKEM11.GetLastError(adwErrorCode)
                If adwErrorCode <> 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & adwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ' Only this path in the method re-enables ToolStrip2 and hides PnlLoading.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If

            Finally
                ' ClassCon.CloseReaders runs on success and on exception alike, before the device
                ' is re-enabled.
                ClassCon.CloseReaders()
                axCZKEM11.EnableDevice(iMachineNumber11, True)
            End Try

        Else
            ' This is the Integer-enroll path, with the same steps as above. This clock's earlier
            ' rows are again removed first, using a copied array.
            Dim Itema As System.Windows.Forms.ListViewItem
            Itema = New System.Windows.Forms.ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                For Each dItem_row6 As System.Windows.Forms.ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If dItem_row6.SubItems(7).Text = ListDevicesConnection.Items.Item(10).SubItems(2).Text Then
                        dItem_row6.Remove()
                    End If
                Next
            End If
            axCZKEM11.EnableDevice(iMachineNumber11, False)
            Try
            If sReadLogData Then
                ' Each True return fills the adw variables with one record. The padded forms below
                ' come from the Integer's text, so enroll 7 with matricule_length 5 becomes 00007.
                While axCZKEM11.GetGeneralLogData(iMachineNumber11, adwRMachineNumber, adwEnrollNumber, adwEMachineNumber, adwVerifyMode, adwInOutMode, adwYear, adwMonth, adwDay, adwHour, adwMinute)
                    Dim nom_pers As String = Nothing
                    Dim sexe As String = Nothing
                    Dim mat_pers As String = Nothing
                    Dim srv As String = Nothing
                    Dim enroll_cod_soc As String = Nothing
                    Dim cod_reg As String = Nothing
                    ' The platform choice, lookups and last-row-wins reading match the text-enroll
                    ' branch, fed by adwEnrollNumber instead.
                    If My.Settings.plat_form = 0 Then

                        With ClassCon.mycommand

                            .Connection = ClassCon.sqlcon

                            .Parameters.Clear()
                            If My.Settings.multi_cmp_mode = False Then
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=" & _
                                                                                                        SqlParam("p1", ListDevicesConnection.Items.Item(10).SubItems(7).Text) & " and enroll_id =" & SqlParam("p2", adwEnrollNumber.ToString)
                            Else
                                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =" & SqlParam("p1", adwEnrollNumber.ToString)
                            End If

                        End With
                        
                        ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
                        While ClassCon.SQLread.Read
                            nom_pers = ClassCon.SQLread.Item(0).ToString
                            sexe = ClassCon.SQLread.Item(1).ToString
                            mat_pers = ClassCon.SQLread.Item(2).ToString
                            srv = ClassCon.SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then enroll_cod_soc = ClassCon.SQLread.Item(4).ToString
                        End While
                        ClassCon.SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then


                        If My.Settings.corresp_mat_pers = False Then

                            With ClassCon.ORAcommand

                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=" & _
                                                                OraParam("p1", ListDevicesConnection.Items.Item(10).SubItems(7).Text) & " and MAT_PERS =" & OraParam("p2", adwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))

                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                                sexe = ClassCon.SQLReadORA.Item(1).ToString
                                srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()

                        Else

                            With ClassCon.ORAcommand
                                'le commanf qui permet de retirer rapidemment le code soc
                                .Connection = ClassCon.sqlORA

                                .Parameters.Clear()
                                If My.Settings.disabled_pers = False Then
                                    .CommandText = "Select COD_SOC,MAT_PERS " & _
                                    "From point_personnel " & _
                                "Where NUM_CARTE=" & OraParam("p1", adwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & " " & _
                                "And rownum=1"
                                Else
                                    .CommandText = "Select COD_SOC,MAT_PERS " & _
                                    "From point_personnel " & _
                                "Where NUM_CARTE=" & OraParam("p1", adwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & " " & _
                                "And rownum=1 and " & _
                                "(select ACTIVE from PERSONNEL" & _
                                " where PERSONNEL.COD_SOC=point_personnel.COD_SOC" & _
                                " and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                                End If

                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                enroll_cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                                mat_pers = ClassCon.SQLReadORA.Item(1).ToString
                            End While
                            ClassCon.SQLReadORA.Close()


                            With ClassCon.ORAcommand

                                .Connection = ClassCon.sqlORA
                                .Parameters.Clear()
                                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=" & _
                                                                OraParam("p1", enroll_cod_soc) & " and MAT_PERS =" & OraParam("p2", mat_pers)

                            End With

                            ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                            While ClassCon.SQLReadORA.Read
                                nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                                sexe = ClassCon.SQLReadORA.Item(1).ToString
                                srv = ClassCon.SQLReadORA.Item(2).ToString
                            End While
                            ClassCon.SQLReadORA.Close()

                        End If

                    ElseIf My.Settings.plat_form = 2 Then


                        With ClassCon.ORAcommand
                            'le commanf qui permet de retirer rapidemment le code soc
                            .Connection = ClassCon.sqlORA

                            .Parameters.Clear()
                            ' Here plat_form 2 sends the card number as zero-padded text and keeps
                            ' the first match with rownum=1. The text-enroll branch compares it as
                            ' a number instead.
                            .CommandText = "Select COD_SOC,MAT_PERS" & _
                            " From PERS_CARTE" & _
                        " Where N_CARTE=" & OraParam("p1", adwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) & " " & _
                        "And rownum=1"

                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read
                            enroll_cod_soc = ClassCon.SQLReadORA.Item(0).ToString
                            mat_pers = ClassCon.SQLReadORA.Item(1).ToString
                        End While
                        ClassCon.SQLReadORA.Close()


                        With ClassCon.ORAcommand

                            .Connection = ClassCon.sqlORA
                            .Parameters.Clear()
                            ' This is the same name query as in the other branch, split over
                            ' several strings. COD_REG again goes to the row Tag.
                            .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where " & _
                            "PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from " & _
                            "PERSONNEL where COD_SOC=" & _
                                                            OraParam("p1", enroll_cod_soc) & " and MAT_PERS =" & _
                                                            OraParam("p2", mat_pers)

                        End With

                        ClassCon.SQLReadORA = ClassCon.ORAcommand.ExecuteReader
                        While ClassCon.SQLReadORA.Read
                            nom_pers = ClassCon.SQLReadORA.Item(0).ToString
                            cod_reg = ClassCon.SQLReadORA.Item(1).ToString
                            sexe = ClassCon.SQLReadORA.Item(2).ToString
                            srv = ClassCon.SQLReadORA.Item(3).ToString
                        End While
                        ClassCon.SQLReadORA.Close()

                    End If

                    ' This builds the same nine-cell row as the other branch. The styling and
                    ' insert loops below depend on those positions.
                    With lvLogs

                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then

                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items.Item(10).SubItems(7).Text)
                            Else
                                .Items.Add(enroll_cod_soc)
                            End If
                        Else
                            .Items.Add(enroll_cod_soc)
                        End If

                        With .Items.Item(.Items.Count - 1).SubItems

                            If My.Settings.plat_form = 0 Then
                                .Add(mat_pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    .Add(adwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(mat_pers)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(mat_pers)
                            End If

                            ' Cell 2 holds the Integer enroll number without padding. The
                            ' plat_form 0 and 1 inserts send this text.
                            .Add(adwEnrollNumber.ToString)

                            .Add(nom_pers)
                            LogCount = LogCount + 1
                            LblReadCount.Text = LogCount & " ligne(s)"
                            LblWriteCount.Text = "0" & "/" & LogCount & " ligne(s)"
                            .Add(srv)

                            .Add(adwDay.ToString("00") & "/" & adwMonth.ToString("00") & "/" & adwYear.ToString)
                            .Add(adwHour.ToString("00") & ":" & adwMinute.ToString("00"))

                            .Add(ListDevicesConnection.Items.Item(10).SubItems(2).Text)
                            .Add("")

                        End With

                        lvLogs.Items.Item(lvLogs.Items.Count - 1).Tag = cod_reg

                        If sexe = "Homme" Or sexe = "M" Then
                            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 0
                        ElseIf sexe = "Femme" Or sexe = "F" Then
                            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 1
                        Else
                            lvLogs.Items.Item(lvLogs.Items.Count - 1).ImageIndex = 2
                        End If

                    End With
                End While
                ' The styling matches the other branch: the clock's colour on cell 7 of its rows,
                ' and bold names on any row that has one.
                If lvLogs.Items.Count <> 0 Then
                    For Each dItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                        If dItem.SubItems(7).Text = ListDevicesConnection.Items.Item(10).SubItems(2).Text Then
                            dItem.UseItemStyleForSubItems = False
                            dItem.SubItems(7).BackColor = Color.FromArgb( _
                            CInt(ListDevicesConnection.Items.Item( _
                            10).SubItems(6).Text.Substring(0, 3)), _
                            CInt(ListDevicesConnection.Items.Item( _
                            10).SubItems(6).Text.Substring(3, 3)), _
                            CInt(ListDevicesConnection.Items.Item( _
                            10).SubItems(6).Text.Substring(6, 3)))

                        End If
                        If dItem.SubItems(3).Text <> Nothing Then
                            dItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If
                ' This scrolls to the last row and leaves only its name cell highlighted in blue.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()
                For Each dItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                    dItem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                If lvLogs.Items.Count <> 0 Then
                    For Each eItem As System.Windows.Forms.ListViewItem In lvLogs.Items

                        eItem.UseItemStyleForSubItems = False
                        eItem.SubItems(0).BackColor = Color.Gainsboro
                        eItem.SubItems(2).BackColor = Color.Gainsboro
                        eItem.SubItems(4).BackColor = Color.Gainsboro
                        eItem.SubItems(6).BackColor = Color.Gainsboro

                    Next
                End If
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24

                ' Only this clock's rows are inserted, each in its own Try, so one failure is
                ' logged and marked without stopping the rest.
                For Each fItem As System.Windows.Forms.ListViewItem In lvLogs.Items
                    If fItem.SubItems(7).Text = ListDevicesConnection.Items.Item(10).SubItems(2).Text Then

                        ValidCount = ValidCount + 1
                        LblWriteCount.Text = ValidCount & "/" & LogCount & " ligne(s)"

                        Try
                            If My.Settings.plat_form = 0 Then
                                dtmSaveDate = fItem.SubItems(5).Text
                                ' This is the year followed by the day of year padded to three
                                ' digits, read back as an Integer.
                                jour_pointage = dtmSaveDate.Year & dtmSaveDate.DayOfYear.ToString.PadLeft(3, "0")
                                With ClassCon.mycommand

                                    .Connection = ClassCon.sqlcon

                                    .Parameters.Clear()
                                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                                "values(" & _
                                                                SqlParam("p1", fItem.SubItems(0).Text) & "," & _
                                                                SqlParam("p2", fItem.SubItems(2).Text) & "," & _
                                                                SqlParam("p3", fItem.SubItems(5).Text) & "," & _
                                                                SqlParam("p4", fItem.SubItems(6).Text) & "," & _
                                                                SqlParam("p5", fItem.SubItems(7).Text) & "," & _
                                                                SqlParam("p6", CStr(jour_pointage)) & "," & _
                                                                "'A')"
                                End With

                                ClassCon.mycommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 1 Then

                                'PROCEDURE POUR FAIRE UN INSERT INTO 

                                'ORACLE

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    .Parameters.Clear()
                                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                                    "values(" & _
                                                             OraParam("p1", fItem.SubItems(0).Text) & "," & _
                                                             OraParam("p2", fItem.SubItems(2).Text) & "," & _
                                                             OraParam("p3", fItem.SubItems(5).Text) & "," & _
                                                             OraParam("p4", fItem.SubItems(6).Text) & "," & _
                                                             OraParam("p5", fItem.SubItems(7).Text) & ",'0','0')"
                                End With

                                ClassCon.ORAcommand.ExecuteNonQuery()

                            ElseIf My.Settings.plat_form = 2 Then

                                'PROCEDURE POUR FAIRE UN INSERT INTO 
                                'ORACLE

                                With ClassCon.ORAcommand
                                    .Connection = ClassCon.sqlORA

                                    .Parameters.Clear()
                                    ' The offsets match the other branch: HH:mm gives hour and
                                    ' minute at 0 and 3, and dd/MM/yyyy gives day, month and the
                                    ' last two year digits at 0, 3 and 8.
                                    .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                    "values(" & _
                             OraParam("p1", fItem.SubItems(0).Text) & "," & _
                             OraParam("p2", fItem.SubItems(1).Text) & "," & _
                             OraParam("p3", fItem.SubItems(6).Text.Substring(0, 2)) & "," & _
                             OraParam("p4", fItem.SubItems(6).Text.Substring(3, 2)) & "," & _
                             OraParam("p5", fItem.SubItems(5).Text.Substring(0, 2)) & "," & _
                             OraParam("p6", fItem.SubItems(5).Text.Substring(3, 2)) & "," & _
                             OraParam("p7", fItem.SubItems(5).Text.Substring(8, 2)) & "," & _
                             OraParam("p8", fItem.SubItems(2).Text) & "," & _
                             OraParam("p9", fItem.SubItems(7).Text) & ",''," & _
                             OraParam("p10", fItem.Tag) & "," & _
                             "'I','','M')"
                                End With

                                ClassCon.ORAcommand.ExecuteNonQuery()

                            End If


                            fItem.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception

                            ' A log line is appended only when back_report is set to the text
                            ' back_report.
                            If My.Settings.back_report = "back_report" Then

                                ClassCon.myExportFile = My.Settings.str_startup_path + "\" + strPath + ".log"
                                Dim tw As New StreamWriter(ClassCon.myExportFile, True)
                                tw.WriteLine(Today.ToLongDateString & " " & _
                                       TimeOfDay.ToShortTimeString & " " & ex.Message)

                                tw.Close()
                            End If
                            fItem.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If

                Next

                Pic2B.Image = My.Resources.ok24

            Else

                ' With sReadLogData False, a non-zero last error means the read failed and zero
                ' means the clock holds no records.
                axCZKEM11.GetLastError(adwErrorCode)
                If adwErrorCode <> 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & adwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
                ' This runs whether reading succeeded or threw, re-enabling the device after
                ' CloseReaders returns.
                ClassCon.CloseReaders()
                axCZKEM11.EnableDevice(iMachineNumber11, True)
            End Try
        End If
    End Sub

    Private Function SqlParam(ByVal name As String, ByVal value As Object) As String
        If value Is Nothing Then value = String.Empty
        ClassCon.mycommand.Parameters.AddWithValue("@" & name, value)
        If TypeOf CObj(ClassCon.mycommand) Is OleDbCommand Then Return "?"
        Return "@" & name
    End Function

    ''' <summary>
    ''' This is the Oracle counterpart: the parameter is added under the bare name and the text gets
    ''' :name. Nothing becomes an empty string, which Oracle treats as NULL, so a lookup with a
    ''' missing value matches no row.
    ''' </summary>
    Private Function OraParam(ByVal name As String, ByVal value As Object) As String
        If value Is Nothing Then value = String.Empty
        ClassCon.ORAcommand.Parameters.AddWithValue(name, value)
        Return ":" & name
    End Function


End Class
