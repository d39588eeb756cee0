' Downloads the attendance log of one time-clock terminal (row 12 of ListDevicesConnection, driven
' through axCZKEM13), looks up personnel details for each record in one of three database layouts
' chosen by My.Settings.plat_form, shows the records in lvLogs and then inserts them as punch
' rows. The handler re-enters itself on the form's thread, removes rows earlier loaded from this
' terminal, disables the terminal, reads every record with its lookups, styles the list, and
' writes each row of this terminal while coloring its status cell. Two near-identical branches
' exist because TFT and IFace terminals give a string enroll number through SSR_GetGeneralLogData
' while other types give an Integer through GetGeneralLogData. SetCommandQuery and SetOraQuery
' rebuild the shared myCommand and ORAcommand, so each query must be set up immediately before it
' is executed.
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for each download of this terminal; sender and e are only passed back through Invoke,
    ''' and no e.Result is set here.
    ''' </summary>
    Private Sub BackgroundWorker13_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker13.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker13_DoWork), sender, e) : Exit Sub
        ' A new BackgroundWorker is created on each run and handed to BackgroundProcessLogicMethod
        ' before the terminal is touched.
        Dim BackgroundWorker As New BackgroundWorker
        'Démarrage de backgroundworker asynchone
        BackgroundProcessLogicMethod(BackgroundWorker)

        ' iCount counts the records read in this run and feeds both count labels; CountWrite and
        ' idwErrorCode start at zero.
        Dim iCount As Integer = 0
        Dim CountWrite, idwErrorCode As Integer
        'Vérifier la machine s'il est du type TFT et IFace
        If ListDevicesConnection.Items(12).SubItems(3).Text = "TFT" OrElse ListDevicesConnection.Items(12).SubItems(3).Text = "IFace" Then
            Dim sdwEnrollNumber As String = ""
            Dim newitm1 As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                ' Rows whose column 7 equals the terminal name (column 2 of its row) come from an
                ' earlier download of this terminal and are dropped so they are not listed twice;
                ' the loop walks an array snapshot because it removes items from the list being
                ' read.
                For Each itmL As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itmL.SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then itmL.Remove()
                Next
            End If
            ' The terminal is disabled while its log is read and written; the Finally block
            ' re-enables it even when an exception leaves the Try.
            axCZKEM13.EnableDevice(iMachineNumber13, False)
            Try
            ' When sReadLogData is False nothing is read, and the Else part explains why through
            ' the terminal's last error code.
            If sReadLogData Then
                Dim idwVerifyMode, idwInOutMode As Integer
                Dim iYear, iMonth, iDay, iHour, iMinute, iSecond, iWorkCode As Integer
                Dim strNom_Pers, strSex_Pers, strMat_Pers, strLib_Srv, sCode_Soc, strCod_Reg As String
                Dim curdate As Date
                ' Each call fills the ByRef variables with the next record and returns False after
                ' the last one, which ends the loop.
                Do While axCZKEM13.SSR_GetGeneralLogData(iMachineNumber13, sdwEnrollNumber, idwVerifyMode, idwInOutMode, iYear, iMonth, iDay, iHour, iMinute, iSecond, iWorkCode)
                    ' Every lookup result is reset per record so that a record with no matching
                    ' personnel row shows empty cells rather than the previous record's values.
                    strMat_Pers = Nothing : strSex_Pers = Nothing : strNom_Pers = Nothing : strLib_Srv = Nothing : sCode_Soc = Nothing : strCod_Reg = Nothing

                    ' plat_form picks the layout: 0 uses myCommand on sqlCon, 1 and 2 use
                    ' ORAcommand on sqlORA; any other value skips the lookup and leaves all fields
                    ' empty.
                    If My.Settings.plat_form = 0 Then
                        myCommand.Connection = sqlCon
                        ' In single-company mode the V_PERS lookup is limited to the terminal's
                        ' company from column 7; in multi-company mode it matches the enroll id
                        ' alone and also reads COD_SOC. SetCommandQuery adds the values in the
                        ' order of the ? placeholders.
                        If Not My.Settings.multi_cmp_mode Then SetCommandQuery("select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?", ListDevicesConnection.Items(12).SubItems(7).Text, sdwEnrollNumber.ToString) Else SetCommandQuery("select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?", sdwEnrollNumber.ToString)
                        SQLread = mycommand.ExecuteReader
                        ' When several rows match, each Read overwrites the fields, so the last
                        ' row wins; when none matches the fields stay Nothing.
                        Do While SQLread.Read
                            strNom_Pers = SQLread.Item(0).ToString
                            strSex_Pers = SQLread.Item(1).ToString
                            strMat_Pers = SQLread.Item(2).ToString
                            strLib_Srv = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode Then sCode_Soc = SQLread.Item(4).ToString
                        Loop
                        ' The reader is closed before the shared command is reused for the next
                        ' lookup or for the inserts.
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without corresp_mat_pers the enroll number is used directly as the
                        ' matricule, left-padded with zeros to matricule_length; for example
                        ' enroll 123 with a length of 6 queries MAT_PERS 000123.
                        If Not My.Settings.corresp_mat_pers Then
                            ORAcommand.Connection = sqlORA
                            SetOraQuery("select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1", ListDevicesConnection.Items(12).SubItems(7).Text, sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                strNom_Pers = SQLReadORA.Item(0).ToString
                                strSex_Pers = SQLReadORA.Item(1).ToString
                                strLib_Srv = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()
                        Else
                            ' With corresp_mat_pers the enroll number is treated as a card:
                            ' point_personnel maps the padded card to a company and matricule, and
                            ' rownum=1 keeps a single row.
                            ORAcommand.Connection = sqlORA
                            If Not My.Settings.disabled_pers Then
                                SetOraQuery("Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                ' With disabled_pers set, a card whose PERSONNEL row is not ACTIVE
                                ' = 'O' finds no mapping, so that record keeps an empty company
                                ' and matricule.
                                SetOraQuery("Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End If
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                sCode_Soc = SQLReadORA.Item(0).ToString
                                strMat_Pers = SQLReadORA.Item(1).ToString
                            Loop
                            SQLReadORA.Close()
                            ORAcommand.Connection = sqlORA
                            ' The detail query uses the mapped company and matricule; when the
                            ' mapping found nothing both are Nothing and SetOraQuery binds them as
                            ' empty strings.
                            SetOraQuery("select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1", sCode_Soc, strMat_Pers)
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                strNom_Pers = SQLReadORA.Item(0).ToString
                                strSex_Pers = SQLReadORA.Item(1).ToString
                                strLib_Srv = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        ORAcommand.Connection = sqlORA
                        ' This layout compares N_CARTE with the unpadded enroll string through
                        ' TO_NUMBER, and with no rownum limit the last matching row supplies the
                        ' company and matricule.
                        SetOraQuery("Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=TO_NUMBER(:p0)", sdwEnrollNumber)
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            sCode_Soc = SQLReadORA.Item(0).ToString
                            strMat_Pers = SQLReadORA.Item(1).ToString
                        Loop
                        SQLReadORA.Close()
                        ORAcommand.Connection = sqlORA
                        ' Only this layout reads COD_REG; it goes to column 9 and is the last
                        ' insert parameter for plat_form 2, while the other layouts leave it
                        ' Nothing.
                        SetOraQuery("select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1", sCode_Soc, strMat_Pers)
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            strNom_Pers = SQLReadORA.Item(0).ToString
                            strCod_Reg = SQLReadORA.Item(1).ToString
                            strSex_Pers = SQLReadORA.Item(2).ToString
                            strLib_Srv = SQLReadORA.Item(3).ToString
                        Loop
                        SQLReadORA.Close()
                    End If
                    With lvLogs
                        ' Picks the company column. In single-company mode (or plat_form 1) without card mapping (plat_form 0 maps no cards) it
                        ' is the device's company, from column 7 of the device row. Otherwise it
                        ' is the sCode_Soc read from the database, which stays empty when no row
                        ' matched.
                        If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then .Items.Add(ListDevicesConnection.Items(12).SubItems(7).Text) Else .Items.Add(sCode_Soc) Else .Items.Add(sCode_Soc)
                        ' Sub-items are added in a fixed order that the styling and insert code
                        ' read by index: 1 matricule, 2 enroll number, 3 name, 4 service, 5 date,
                        ' 6 time, 7 terminal name, 8 status cell, 9 COD_REG; the item text itself,
                        ' index 0, is the company.
                        With .Items(lvLogs.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(strMat_Pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                ' Without card mapping the padded enroll number is shown as the
                                ' matricule, the same value the lookup used.
                                If Not My.Settings.corresp_mat_pers Then .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) Else .Add(strMat_Pers)
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(strMat_Pers)
                            End If
                            .Add(sdwEnrollNumber.ToString)
                            .Add(strNom_Pers)
                            ' Both labels are refreshed per record; the write label shows 0 of the
                            ' growing total until the insert loop starts counting.
                            iCount += 1
                            LblReadCount.Text = iCount & " ligne(s)"
                            LblWriteCount.Text = "0/" & iCount & " ligne(s)"
                            .Add(strLib_Srv)
                            ' The date is written as dd/MM/yyyy and the time as HH:mm,
                            ' zero-padded; for example day 7, month 9 gives a text starting
                            ' 07/09/, and 8 h 5 min gives 08:05. The plat_form 2 insert slices
                            ' these strings by position, so the format must stay fixed.
                            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                            .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                            ' Column 7 holds the terminal name, the key used to find this
                            ' terminal's rows for removal, coloring and writing.
                            .Add(ListDevicesConnection.Items(12).SubItems(2).Text)
                            ' Column 8 starts empty and later only carries the write result as a
                            ' background color.
                            .Add("")
                            .Add(strCod_Reg)
                            ' The sex value picks the row icon: Homme or M gives image 0, Femme or
                            ' F gives image 1, anything else, including no match, gives image 2.
                            If strSex_Pers = "Homme" Or strSex_Pers = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf strSex_Pers = "Femme" Or strSex_Pers = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                Loop
                ' The loop visits every row in the list but recolors column 7 only on this
                ' terminal's rows.
                If lvLogs.Items.Count <> 0 Then
                    For Each itmGL As ListViewItem In lvLogs.Items
                        If itmGL.SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then
                            itmGL.UseItemStyleForSubItems = False
                            ' The color comes from column 6 of the terminal's row as nine digits,
                            ' three per channel, converted implicitly to integers; for example
                            ' 255128000 gives red 255, green 128, blue 0. UseItemStyleForSubItems
                            ' must be False or sub-item colors and fonts are ignored.
                            itmGL.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(12).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(12).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(12).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' Comparing a String with Nothing in VB treats Nothing as an empty string,
                        ' so only rows with a non-empty name get the bold font.
                        If itmGL.SubItems(3).Text <> Nothing Then itmGL.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                ' The Count guard keeps Items(Count - 1) from being read on an empty list.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                ' Only the newest row keeps the sky-blue name cell, and the others go back to
                ' white.
                For Each itmGL As ListViewItem In lvLogs.Items
                    itmGL.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                ' Columns 0, 2, 4 and 6 of every row, whatever its terminal, get a gray
                ' background, giving alternating shaded columns.
                If lvLogs.Items.Count <> 0 Then
                    For Each itmGL As ListViewItem In lvLogs.Items
                        itmGL.UseItemStyleForSubItems = False
                        itmGL.SubItems(0).BackColor = Color.Gainsboro
                        itmGL.SubItems(2).BackColor = Color.Gainsboro
                        itmGL.SubItems(4).BackColor = Color.Gainsboro
                        itmGL.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                ' The status images mark the read step as done and the write step as in progress.
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                ' Writes only rows from this device. CountWrite counts every row attempted, whether
                ' or not the insert succeeds.
                For Each itmGTP As ListViewItem In lvLogs.Items
                    If itmGTP.SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & iCount & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' CDate parses the dd/MM/yyyy text under the current culture's
                                ' date order. CodeJour joins the year with the day of year padded
                                ' to three digits: day 45 gives the year's digits followed by 045,
                                ' that is the year times 1000 plus 45.
                                curdate = CDate(itmGTP.SubItems(5).Text)
                                Dim CodeJour As Integer
                                CodeJour = CInt(curdate.Year & curdate.DayOfYear.ToString.PadLeft(3, "0"))
                                myCommand.Connection = sqlCon
                                ' Values are added in placeholder order: company, enroll number,
                                ' date text, time text, terminal name and CodeJour, with mouchard
                                ' fixed to 'A'.
                                SetCommandQuery("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                            "values(?,?,?,?,?,?,'A')", _
                                            itmGTP.SubItems(0).Text, _
                                            itmGTP.SubItems(2).Text, _
                                            itmGTP.SubItems(5).Text, _
                                            itmGTP.SubItems(6).Text, _
                                            itmGTP.SubItems(7).Text, _
                                            CodeJour.ToString)
                                myCommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 1 Then
                                ORAcommand.Connection = sqlORA
                                ' POINT_BRUT gets the company, the enroll number as NUM_CARTE, the
                                ' date and time texts and the terminal name, with REF and IND
                                ' fixed to '0'.
                                SetOraQuery("Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                            "values(:p0,:p1,:p2,:p3,:p4,'0','0')", _
                                            itmGTP.SubItems(0).Text, _
                                            itmGTP.SubItems(2).Text, _
                                            itmGTP.SubItems(5).Text, _
                                            itmGTP.SubItems(6).Text, _
                                            itmGTP.SubItems(7).Text)

                                ORAcommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 2 Then
                                ORAcommand.Connection = sqlORA
                                ' Hour and minute are cut from HH:mm at positions 0 and 3; day,
                                ' month and year from dd/MM/yyyy at positions 0, 3 and 8, so only
                                ' the last two year digits are sent. N_CARTE takes the enroll
                                ' number, NUM_POINTEUSE the terminal name and COD_REG column 9.
                                SetOraQuery("Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                            "values(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,'',:p9,'I','','M')", _
                                            itmGTP.SubItems(0).Text, _
                                            itmGTP.SubItems(1).Text, _
                                            itmGTP.SubItems(6).Text.Substring(0, 2), _
                                            itmGTP.SubItems(6).Text.Substring(3, 2), _
                                            itmGTP.SubItems(5).Text.Substring(0, 2), _
                                            itmGTP.SubItems(5).Text.Substring(3, 2), _
                                            itmGTP.SubItems(5).Text.Substring(8, 2), _
                                            itmGTP.SubItems(2).Text, _
                                            itmGTP.SubItems(7).Text, _
                                            itmGTP.SubItems(9).Text)
                                ORAcommand.ExecuteNonQuery()
                            End If
                            ' Reached only when the insert did not throw, so a green status cell
                            ' means the row was written.
                            itmGTP.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' When back_report holds the text back_report, the exception message
                            ' is appended with the current date and time to a .log file named from
                            ' strPath under str_startup_path; passing True to StreamWriter appends
                            ' instead of overwriting.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim fs As New StreamWriter(myExportFile, True)
                                fs.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                fs.Close()
                            End If
                            ' A failed row is marked salmon and the loop continues with the next
                            ' row, so one bad row does not stop the others.
                            itmGTP.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                ' The write icon switches to done after every row of this terminal has been
                ' attempted, whatever the individual results.
                Pic2B.Image = My.Resources.ok24
            Else
                ' GetLastError separates a read failure, a nonzero code shown in the message, from
                ' a terminal with no records, code zero; message boxes appear only when
                ' GetMessageBox is set.
                axCZKEM13.GetLastError(idwErrorCode)
                If Not idwErrorCode = 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ' On this path the toolbar is re-enabled and the loading panel hidden here; the
                ' reading path does neither within this method.
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
            ' Runs on every exit from the Try: CloseReaders is called, both shared commands lose
            ' their parameters, and the terminal is enabled again.
            CloseReaders()
            myCommand.Parameters.Clear()
            ORAcommand.Parameters.Clear()
            axCZKEM13.EnableDevice(iMachineNumber13, True)
            End Try
        Else
            Dim newitm2 As New ListViewItem("Items", 0)
            If lvLogs.Items.Count <> 0 Then
                ' Same removal of this terminal's earlier rows as in the TFT/IFace branch, again
                ' over an array snapshot.
                For Each itmL As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If itmL.SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then itmL.Remove()
                Next
            End If
            axCZKEM13.EnableDevice(iMachineNumber13, False)
            Try
            If sReadLogData Then
                ' These terminals report the enroll number as an Integer and give no seconds or
                ' work code.
                Dim iTMachineNumber, iEnrollNumber, iEMachineNumber, iVerifyMode, iInOutMode As Integer
                Dim iYear, iMonth, iDay, iHour, iMinute As Integer
                Dim strNom_Pers, strSex_Pers, strMat_Pers, strLib_Srv, sCode_Soc, strCod_Reg As String
                Dim curdate As Date
                ' Returns False after the last record; the record's fields arrive through the
                ' ByRef variables.
                Do While axCZKEM13.GetGeneralLogData(iMachineNumber13, iTMachineNumber, iEnrollNumber, iEMachineNumber, iVerifyMode, iInOutMode, iYear, iMonth, iDay, iHour, iMinute)
                    strMat_Pers = Nothing : strSex_Pers = Nothing : strNom_Pers = Nothing : strLib_Srv = Nothing : sCode_Soc = Nothing : strCod_Reg = Nothing
                    If My.Settings.plat_form = 0 Then
                        myCommand.Connection = sqlCon
                        ' The Integer enroll number is turned into text without padding, so enroll
                        ' 42 is bound as 42.
                        If Not My.Settings.multi_cmp_mode Then SetCommandQuery("select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?", ListDevicesConnection.Items(12).SubItems(7).Text, iEnrollNumber.ToString) Else SetCommandQuery("select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?", iEnrollNumber.ToString)
                        SQLread = mycommand.ExecuteReader
                        Do While SQLread.Read
                            strNom_Pers = SQLread.Item(0).ToString
                            strSex_Pers = SQLread.Item(1).ToString
                            strMat_Pers = SQLread.Item(2).ToString
                            strLib_Srv = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode Then sCode_Soc = SQLread.Item(4).ToString
                        Loop
                        SQLread.Close()
                    ElseIf My.Settings.plat_form = 1 Then
                        If Not My.Settings.corresp_mat_pers Then
                            ORAcommand.Connection = sqlORA
                            ' The padded enroll number serves as the matricule, as in the
                            ' TFT/IFace branch.
                            SetOraQuery("select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1", ListDevicesConnection.Items(12).SubItems(7).Text, iEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                strNom_Pers = SQLReadORA.Item(0).ToString
                                strSex_Pers = SQLReadORA.Item(1).ToString
                                strLib_Srv = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()
                        Else
                            ORAcommand.Connection = sqlORA
                            If Not My.Settings.disabled_pers Then
                                SetOraQuery("Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1", iEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            Else
                                ' With disabled_pers set only cards of personnel flagged ACTIVE =
                                ' 'O' map to a company and matricule.
                                SetOraQuery("Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:p0 And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'", iEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            End If
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                sCode_Soc = SQLReadORA.Item(0).ToString
                                strMat_Pers = SQLReadORA.Item(1).ToString
                            Loop
                            SQLReadORA.Close()

                            ORAcommand.Connection = sqlORA
                            SetOraQuery("select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1", sCode_Soc, strMat_Pers)
                            SQLReadORA = ORAcommand.ExecuteReader
                            Do While SQLReadORA.Read
                                strNom_Pers = SQLReadORA.Item(0).ToString
                                strSex_Pers = SQLReadORA.Item(1).ToString
                                strLib_Srv = SQLReadORA.Item(2).ToString
                            Loop
                            SQLReadORA.Close()
                        End If
                    ElseIf My.Settings.plat_form = 2 Then
                        ORAcommand.Connection = sqlORA
                        ' Unlike the TFT/IFace branch, the card is the enroll number zero-padded
                        ' to matricule_length and compared as text, with rownum=1 keeping one row.
                        SetOraQuery("Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p0 And rownum=1", iEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            sCode_Soc = SQLReadORA.Item(0).ToString
                            strMat_Pers = SQLReadORA.Item(1).ToString
                        Loop
                        SQLReadORA.Close()
                        ORAcommand.Connection = sqlORA
                        ' Fills name, COD_REG, sex and service from the mapped company and
                        ' matricule; with no mapping both are bound as empty strings.
                        SetOraQuery("select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p0 and MAT_PERS =:p1", sCode_Soc, strMat_Pers)
                        SQLReadORA = ORAcommand.ExecuteReader
                        Do While SQLReadORA.Read
                            strNom_Pers = SQLReadORA.Item(0).ToString
                            strCod_Reg = SQLReadORA.Item(1).ToString
                            strSex_Pers = SQLReadORA.Item(2).ToString
                            strLib_Srv = SQLReadORA.Item(3).ToString
                        Loop
                        SQLReadORA.Close()
                    End If
                    With lvLogs
                        ' The company column is chosen by the same settings test as in the
                        ' TFT/IFace branch.
                        If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then .Items.Add(ListDevicesConnection.Items(12).SubItems(7).Text) Else .Items.Add(sCode_Soc) Else .Items.Add(sCode_Soc)
                        With .Items(lvLogs.Items.Count - 1).SubItems
                            If My.Settings.plat_form = 0 Then
                                .Add(strMat_Pers)
                            ElseIf My.Settings.plat_form = 1 Then
                                If Not My.Settings.corresp_mat_pers Then .Add(iEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0")) Else .Add(strMat_Pers)
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(strMat_Pers)
                            End If
                            ' Column 2 holds the Integer enroll number as text, the value later
                            ' written as enroll id or card number.
                            .Add(iEnrollNumber.ToString)
                            .Add(strNom_Pers)
                            iCount += 1
                            LblReadCount.Text = iCount & " ligne(s)"
                            LblWriteCount.Text = "0/" & iCount & " ligne(s)"
                            .Add(strLib_Srv)
                            ' Same dd/MM/yyyy and HH:mm formats that the plat_form 2 insert slices
                            ' by position.
                            .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString)
                            .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
                            .Add(ListDevicesConnection.Items(12).SubItems(2).Text)
                            .Add("")
                            .Add(strCod_Reg)
                            If strSex_Pers = "Homme" Or strSex_Pers = "M" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf strSex_Pers = "Femme" Or strSex_Pers = "F" Then
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else
                                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
                            End If
                        End With
                    End With
                Loop
                If lvLogs.Items.Count <> 0 Then
                    For Each itmGL As ListViewItem In lvLogs.Items
                        If itmGL.SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then
                            itmGL.UseItemStyleForSubItems = False
                            ' Column 7 of this terminal's rows takes the nine-digit RGB color from
                            ' column 6 of the terminal's row.
                            itmGL.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(12).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(12).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(12).SubItems(6).Text.Substring(6, 3))
                        End If
                        If itmGL.SubItems(3).Text <> Nothing Then itmGL.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                    Next
                End If
                ' Guarded so the last-row accesses never run on an empty list; the newest row ends
                ' sky-blue, all others white.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()
                For Each itmGL As ListViewItem In lvLogs.Items
                    itmGL.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If
                If lvLogs.Items.Count <> 0 Then
                    ' Every row, from any terminal, gets gray columns 0, 2, 4 and 6.
                    For Each itmGL As ListViewItem In lvLogs.Items
                        itmGL.UseItemStyleForSubItems = False
                        itmGL.SubItems(0).BackColor = Color.Gainsboro
                        itmGL.SubItems(2).BackColor = Color.Gainsboro
                        itmGL.SubItems(4).BackColor = Color.Gainsboro
                        itmGL.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If
                Pic1A.Image = My.Resources.ok24
                Pic1Loading.Image = Nothing
                Pic2Loading.Image = My.Resources.arrowright24
                Pic2B.Image = My.Resources.waitgif24
                ' Only rows whose column 7 matches this terminal are written; each attempt raises
                ' CountWrite.
                For Each itmGTP As ListViewItem In lvLogs.Items
                    If itmGTP.SubItems(7).Text = ListDevicesConnection.Items(12).SubItems(2).Text Then
                        CountWrite += 1
                        LblWriteCount.Text = CountWrite & "/" & iCount & " ligne(s)"
                        Try
                            If My.Settings.plat_form = 0 Then
                                curdate = CDate(itmGTP.SubItems(5).Text)
                                Dim CodeJour As Integer
                                ' Year followed by the three-digit day of year, as in the
                                ' TFT/IFace branch.
                                CodeJour = CInt(curdate.Year & curdate.DayOfYear.ToString.PadLeft(3, "0"))
                                myCommand.Connection = sqlCon
                                SetCommandQuery("Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                            "values(?,?,?,?,?,?,'A')", _
                                            itmGTP.SubItems(0).Text, _
                                            itmGTP.SubItems(2).Text, _
                                            itmGTP.SubItems(5).Text, _
                                            itmGTP.SubItems(6).Text, _
                                            itmGTP.SubItems(7).Text, _
                                            CodeJour.ToString)
                                myCommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 1 Then
                                ORAcommand.Connection = sqlORA
                                SetOraQuery("Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                            "values(:p0,:p1,:p2,:p3,:p4,'0','0')", _
                                            itmGTP.SubItems(0).Text, _
                                            itmGTP.SubItems(2).Text, _
                                            itmGTP.SubItems(5).Text, _
                                            itmGTP.SubItems(6).Text, _
                                            itmGTP.SubItems(7).Text)
                                ORAcommand.ExecuteNonQuery()
                            ElseIf My.Settings.plat_form = 2 Then
                                ORAcommand.Connection = sqlORA
                                ' Hour, minute, day, month and two-digit year are cut from the
                                ' time and date texts by position, as in the TFT/IFace branch.
                                SetOraQuery("Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                            "values(:p0,:p1,:p2,:p3,:p4,:p5,:p6,:p7,:p8,'',:p9,'I','','M')", _
                                            itmGTP.SubItems(0).Text, _
                                            itmGTP.SubItems(1).Text, _
                                            itmGTP.SubItems(6).Text.Substring(0, 2), _
                                            itmGTP.SubItems(6).Text.Substring(3, 2), _
                                            itmGTP.SubItems(5).Text.Substring(0, 2), _
                                            itmGTP.SubItems(5).Text.Substring(3, 2), _
                                            itmGTP.SubItems(5).Text.Substring(8, 2), _
                                            itmGTP.SubItems(2).Text, _
                                            itmGTP.SubItems(7).Text, _
                                            itmGTP.SubItems(9).Text)
                                ORAcommand.ExecuteNonQuery()
                            End If
                            itmGTP.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' The error is appended to the .log file only when back_report equals
                            ' back_report.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim fs As New StreamWriter(myExportFile, True)
                                fs.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                                fs.Close()
                            End If
                            ' Salmon marks a failed insert; the row stays in the list either way.
                            itmGTP.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next
                Pic2B.Image = My.Resources.ok24
            Else
                ' A nonzero code means the read failed; zero means the terminal holds no records.
                axCZKEM13.GetLastError(idwErrorCode)
                If Not idwErrorCode = 0 Then
                    If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If
                ToolStrip2.Enabled = True
                PnlLoading.Hide()
            End If
            Finally
            ' The terminal is enabled again and both shared commands cleared on every exit from
            ' the Try.
            CloseReaders()
            myCommand.Parameters.Clear()
            ORAcommand.Parameters.Clear()
            axCZKEM13.EnableDevice(iMachineNumber13, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds myCommand for a new statement: the old parameters go first so none from the
    ''' previous query stay bound, then each value is added as p0, p1 and so on in argument order.
    ''' Nothing becomes an empty string; for example SetCommandQuery(sql, "X", Nothing) binds p0 = X
    ''' and p1 = empty.
    ''' </summary>
    Private Sub SetCommandQuery(ByVal sql As String, ByVal ParamArray values() As String)
        myCommand.Parameters.Clear()
        myCommand.CommandText = sql
        For i As Integer = 0 To values.Length - 1
            myCommand.Parameters.AddWithValue("p" & i, If(values(i), String.Empty))
        Next
    End Sub

    ''' <summary>
    ''' Same rebuild for ORAcommand; the generated names p0, p1 and so on line up with the :p0, :p1
    ''' placeholders of the Oracle statements, and Nothing is again bound as an empty string.
    ''' </summary>
    Private Sub SetOraQuery(ByVal sql As String, ByVal ParamArray values() As String)
        ORAcommand.Parameters.Clear()
        ORAcommand.CommandText = sql
        For i As Integer = 0 To values.Length - 1
            ORAcommand.Parameters.AddWithValue("p" & i, If(values(i), String.Empty))
        Next
    End Sub
End Class
