' Downloads the attendance records of the terminal whose row sits at index 19 of
' ListDevicesConnection, looks up each punch's person in one of three database layouts chosen by
' My.Settings.plat_form, lists the punches in lvLogs and then inserts every listed punch of that
' terminal into the server. The method first removes this terminal's earlier rows and disables the
' terminal. It then reads all records, formats the list and writes the rows one at a time,
' colouring each row's status cell by outcome. A Finally enables the terminal again on every exit.
' The TFT/IFace path and the path for other types differ mainly in the SDK read call and the
' enroll number's type. Both share the form's command, connection and reader fields, the count
' labels and the status images.
Imports System.Runtime.InteropServices
Imports AxMSTSCLib
Imports MSTSCLib
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports System.Data.OracleClient
Imports Microsoft.Office.Interop
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Net.Sockets
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row 19 of ListDevicesConnection supplies the terminal type in column 3, its number in column
    ''' 2 (stored in column 7 of each log row and written as the punch-point number), a nine-digit
    ''' colour in column 6 and its company code in column 7.
    ''' </summary>
    Private Sub BackgroundWorker20_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker20.DoWork
        ' The whole download on the window's thread: under Mono the list, labels and images touched
        ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker20_DoWork), sender, e) : Exit Sub

        ' A new BackgroundWorker goes to BackgroundProcessLogicMethod before any terminal call.
        ' n_Count is the number of records read in this run and is the denominator of the write
        ' label.
        Dim BackGw As New BackgroundWorker : BackgroundProcessLogicMethod(BackGw)
        Dim n_Count As Integer = 0

        ' Only the exact texts "TFT" or "IFace" select the string-enroll SDK read. Any other text,
        ' an empty cell included, takes the Else path, where the enroll number is an Integer.
        If ListDevicesConnection.Items.Item(19).SubItems(3).Text = "TFT" Or ListDevicesConnection.Items.Item(19).SubItems(3).Text = "IFace" Then

            Dim IverifyMode, IinOutMode, Iyear, Imonth, Iday, Ihour, Iminute, Isecond, Iworkcode, Icount As Integer
            Dim sdwEnrollNumber As String = "" : Dim itm As New ListViewItem("Items", 0)
            Dim idwErrorCode As Integer

            Dim sDate As Date

            ' Drops this terminal's rows from an earlier download so a re-run does not list them
            ' twice, while rows of other terminals stay. ToArray snapshots the items first,
            ' because removing from lvLogs.Items while enumerating that same collection would
            ' break the loop.
            If lvLogs.Items.Count <> 0 Then
                For Each NewItem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If NewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(19).SubItems(2).Text Then NewItem.Remove()
                Next
            End If

            ' The terminal stays disabled through the read and all the inserts. The Finally below
            ' re-enables it even when a lookup or insert throws, since this Try has no Catch of
            ' its own.
            axCZKEM20.EnableDevice(iMachineNumber20, False)
            Try

            ' When sReadLogData is False, nothing is listed or written, and the Else reports the
            ' reason through GetLastError.
            If sReadLogData Then ''''' Read the AttendanceLogs from machine

                ' Each True return fills the ByRef variables with one record, and the loop ends on
                ' the first False.
                While axCZKEM20.SSR_GetGeneralLogData(iMachineNumber20, sdwEnrollNumber, IverifyMode, IinOutMode, Iyear, Imonth, Iday, Ihour, Iminute, Isecond, Iworkcode)
                    Dim strDesignation, strGender, strMatricule, strService, strCodsoc, strCodreg As String
                    ' Resetting per record means a person who is not found gets Nothing in every
                    ' field rather than the previous record's values.
                    strDesignation = Nothing : strGender = Nothing : strMatricule = Nothing : strService = Nothing : strCodsoc = Nothing : strCodreg = Nothing

                    '''' here we are get enrollnumber only not verifymode_ because 
                    '''  finding the attached user name in the table is only on enrollnumber not verifymode

                    If My.Settings.plat_form = 0 Then
                        ' OLE DB parameters here are positional: each ? takes values in the order
                        ' of the AddWithValue calls, so the company code must be added before the
                        ' enroll number.
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' In single-company mode the terminal's company code narrows the search.
                        ' In multi-company mode only the enroll number is matched, and the company
                        ' comes back as a fifth column.
                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("?", ListDevicesConnection.Items.Item(19).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                        End If

                        SQLread = mycommand.ExecuteReader
                        ' Every row read overwrites the previous one, so with several matches the
                        ' last row wins, and with none the fields stay Nothing.
                        While SQLread.Read
                            strDesignation = SQLread.Item(0).ToString
                            strGender = SQLread.Item(1).ToString
                            strMatricule = SQLread.Item(2).ToString
                            strService = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                strCodsoc = SQLread.Item(4).ToString
                            End If
                        End While
                        ' The reader is closed and the parameters cleared before the shared
                        ' command is reused for the next lookup or insert.
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        ' Without correspondence, the enroll number itself is the MAT_PERS,
                        ' left-padded with zeros to matricule_length, so enroll 42 with a length
                        ' of 6 is sent as 000042. The name is the surname and first name joined by
                        ' one space, and the service label comes from a correlated subquery on
                        ' SERVICE.
                        If My.Settings.corresp_mat_pers = False Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()

                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                            ORAcommand.Parameters.AddWithValue("pCodSoc", ListDevicesConnection.Items.Item(19).SubItems(7).Text)
                            ORAcommand.Parameters.AddWithValue("pMatPers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read

                                strDesignation = SQLReadORA.Item(0).ToString
                                strGender = SQLReadORA.Item(1).ToString
                                strService = SQLReadORA.Item(2).ToString

                            End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()
                        Else
                            ' With correspondence there are two steps. The padded card number
                            ' first resolves to a company and matricule through point_personnel,
                            ' with rownum=1 keeping one row at most, and that pair then finds the
                            ' person in PERSONNEL.
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            If Not My.Settings.disabled_pers Then
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:pNumCarte And rownum=1"
                            Else
                                ' With disabled_pers set, a card matches only when its linked
                                ' PERSONNEL row has ACTIVE equal to 'O'. Any other card yields no
                                ' company or matricule.
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:pNumCarte And rownum=1 " & _
                                    "and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ORAcommand.Parameters.AddWithValue("pNumCarte", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                strCodsoc = SQLReadORA.Item(0).ToString
                                strMatricule = SQLReadORA.Item(1).ToString
                            End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()

                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                            ' An unmatched card leaves both keys as Nothing. If binds them as
                            ' empty strings, and any field the second query does not fill stays
                            ' Nothing.
                            ORAcommand.Parameters.AddWithValue("pCodSoc", If(strCodsoc, ""))
                            ORAcommand.Parameters.AddWithValue("pMatPers", If(strMatricule, ""))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                strDesignation = SQLReadORA.Item(0).ToString
                                strGender = SQLReadORA.Item(1).ToString
                                strService = SQLReadORA.Item(2).ToString

                            End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ' In this layout CDec converts the enroll string, which is then compared
                        ' as a number with N_CARTE, so the string must be numeric. The query has
                        ' no row limit, so when several rows match, the last one read wins.
                        ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:pNCarte"
                        ORAcommand.Parameters.AddWithValue("pNCarte", CDec(sdwEnrollNumber))
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            strCodsoc = SQLReadORA.Item(0).ToString
                            strMatricule = SQLReadORA.Item(1).ToString
                        End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()


                        ORAcommand.Connection = sqlORA
                        ' This schema also returns COD_REG, read into strCodreg, and uses SEXE and
                        ' PREN_PERS where plat_form 1 uses SEX_PERS and PRN_PERS.
                        ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                        ORAcommand.Parameters.AddWithValue("pCodSoc", If(strCodsoc, ""))
                        ORAcommand.Parameters.AddWithValue("pMatPers", If(strMatricule, ""))
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            strDesignation = SQLReadORA.Item(0).ToString
                            strCodreg = SQLReadORA.Item(1).ToString
                            strGender = SQLReadORA.Item(2).ToString
                            strService = SQLReadORA.Item(3).ToString

                        End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()
                    End If

                    With lvLogs
                        ' Traced by setting: plat_form 0 single-company, and plat_form 1 or 2
                        ' without correspondence in single-company mode, take the terminal's code.
                        ' plat_form 0 multi-company, plat_form 2 multi-company, and plat_form 1 or
                        ' 2 single-company with correspondence take strCodsoc from the lookup.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                ' In single-company mode (or plat_form 1) without correspondence (plat_form 0 maps no cards), every row takes
                                ' the device's company code. Otherwise the code comes from the
                                ' lookup and is Nothing when nothing matched.
                                .Items.Add(ListDevicesConnection.Items.Item(19).SubItems(7).Text)
                            Else
                                .Items.Add(strCodsoc)
                            End If
                        Else
                            .Items.Add(strCodsoc)
                        End If

                        ' The subitems are added in a fixed order that every later index relies
                        ' on: 0 company, 1 matricule, 2 enroll number, 3 name, 4 service, 5 date,
                        ' 6 time, 7 terminal number, 8 COD_REG and status.
                        With .Items(.Items.Count - 1).SubItems
                            ' A plat_form value other than 0, 1 or 2 adds no matricule here, so
                            ' every later column would sit one place to the left.
                            If My.Settings.plat_form = 0 Then
                                .Add(strMatricule)
                            ElseIf My.Settings.plat_form = 1 Then
                                If My.Settings.corresp_mat_pers = False Then
                                    ' For plat_form 1 without correspondence, the matricule column
                                    ' shows the same padded enroll number that the lookup used as
                                    ' MAT_PERS.
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(strMatricule)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(strMatricule)
                            End If

                            ' Column 2 keeps the enroll number exactly as read, unpadded. The
                            ' inserts below send it as the enroll id or card number.
                            .Add(sdwEnrollNumber.ToString)
                            .Add(strDesignation)

                            n_Count += 1
                            ' Both labels are refreshed for every record, so the write label shows
                            ' 0 out of the running total until the write loop starts.
                            LblReadCount.Text = n_Count & " ligne(s)"
                            LblWriteCount.Text = "0" & "/" & n_Count & " ligne(s)"

                            .Add(strService)
                            ' The date is built as two-digit day, two-digit month and four-digit
                            ' year. The time is two-digit hour and minute, so 8 and 7 give 08:07,
                            ' and seconds are dropped. Column 8 holds the COD_REG and serves as the
                            ' status cell.
                            .Add(Iday.ToString("00") & "/" & Imonth.ToString("00") & "/" & Iyear.ToString) : .Add(Ihour.ToString("00") & ":" & Iminute.ToString("00")) : .Add(ListDevicesConnection.Items.Item(19).SubItems(2).Text) : .Add(If(strCodreg, ""))

                            ' The gender text chooses the row image: "Homme" or "M" gives 0,
                            ' "Femme" or "F" gives 1, and anything else, including no match, gives
                            ' 2.
                            If strGender = "Homme" Or strGender = "M" Then : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf strGender = "Femme" Or strGender = "F" Then : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2

                            End If
                        End With
                    End With
                End While

                ' This runs after all records are read and covers the whole list, but only rows
                ' whose column 7 equals this terminal's number are tinted.
                If lvLogs.Items.Count <> 0 Then
                    For Each NewItem As ListViewItem In lvLogs.Items
                        If NewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(19).SubItems(2).Text Then
                            ' UseItemStyleForSubItems must be False for a subitem's own BackColor
                            ' to show. The colour text is cut into three three-character pieces
                            ' that VB converts to integers, so "255128000" gives red 255, green
                            ' 128 and blue 0. The text therefore needs at least nine characters,
                            ' with each piece between 0 and 255.
                            NewItem.UseItemStyleForSubItems = False : NewItem.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(19).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(19).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(19).SubItems(6).Text.Substring(6, 3))
                        End If
                        ' Rows whose lookup found no name keep the regular font, since a Nothing
                        ' or empty name equals vbNullString in this comparison.
                        If NewItem.SubItems(3).Text <> vbNullString Then
                            NewItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' With at least one row, it scrolls to the newest row and moves the sky-blue
                ' highlight onto it from every other row.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()
                For Each NewItem As ListViewItem In lvLogs.Items
                    NewItem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                '''''''''''Formatage de la liste régulairement''''''''''''''''''''''''''''''''''
                If lvLogs.Items.Count <> 0 Then
                    ' Columns 0, 2, 4 and 6 of every row, from any terminal, turn Gainsboro. The
                    ' SkyBlue step above only touched column 3, so both colours remain.
                    For Each NewItem As ListViewItem In lvLogs.Items
                        NewItem.UseItemStyleForSubItems = False
                        NewItem.SubItems(0).BackColor = Color.Gainsboro : NewItem.SubItems(2).BackColor = Color.Gainsboro
                        NewItem.SubItems(4).BackColor = Color.Gainsboro : NewItem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' The step-one image becomes a check, and step two shows the wait animation while
                ' rows are sent.
                Pic1A.Image = My.Resources.ok24 : Pic1Loading.Image = Nothing : Pic2Loading.Image = My.Resources.arrowright24 : Pic2B.Image = My.Resources.waitgif24

                ''''''''''Envoie au serveur''''''''''''''''''''''''''''''''''
                Dim CountWrite As Integer = 0

                ' Only rows of this device are written. CountWrite counts attempts, so the label
                ' advances even when an insert fails.
                For Each NewItem As ListViewItem In lvLogs.Items
                    If NewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(19).SubItems(2).Text Then
                        CountWrite += 1 : LblWriteCount.Text = CountWrite & "/" & n_Count & " ligne(s)"

                        ' Each row has its own Try, so one failed insert only marks that row, and
                        ' the loop moves on to the next.
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' CDate parses the text with the current culture, so the day-first
                                ' dd/MM/yyyy text built above must match that culture's date
                                ' order.
                                sDate = CDate(NewItem.SubItems(5).Text)
                                Dim CodeJour As Integer
                                ' CodeJour joins the year's digits to the day of the year padded
                                ' to three digits, then reads the result back as one Integer. Day
                                ' 45 therefore gives the year followed by 045.
                                CodeJour = sDate.Year & sDate.DayOfYear.ToString.PadLeft(3, "0")

                                mycommand.Connection = sqlcon
                                mycommand.Parameters.Clear()

                                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                "values(?,?,?,?,?,?,'A')"
                                ' The six positional values follow the column list: company (0),
                                ' enroll number (2), date text (5), time text (6), terminal number
                                ' (7) and the day code. mouchard is always 'A'.
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(0).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(2).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(5).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(6).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(7).Text)
                                mycommand.Parameters.AddWithValue("?", CStr(CodeJour))
                                mycommand.ExecuteNonQuery()
                                mycommand.Parameters.Clear()

                            ElseIf My.Settings.plat_form = 1 Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.Parameters.Clear()
                                ' The date and time are sent as the list's dd/MM/yyyy and HH:mm
                                ' text, and REF and IND are always '0'.
                                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                "values(:pCodSoc,:pNumCarte,:pJour,:pHeure,:pNumPoint,'0','0')"
                                ORAcommand.Parameters.AddWithValue("pCodSoc", NewItem.SubItems(0).Text)
                                ORAcommand.Parameters.AddWithValue("pNumCarte", NewItem.SubItems(2).Text)
                                ORAcommand.Parameters.AddWithValue("pJour", NewItem.SubItems(5).Text)
                                ORAcommand.Parameters.AddWithValue("pHeure", NewItem.SubItems(6).Text)
                                ORAcommand.Parameters.AddWithValue("pNumPoint", NewItem.SubItems(7).Text)
                                ORAcommand.ExecuteNonQuery()
                                ORAcommand.Parameters.Clear()

                            ElseIf My.Settings.plat_form = 2 Then

                                ORAcommand.Connection = sqlORA
                                ORAcommand.Parameters.Clear()
                                ' NAT_POINT and NUM_POINT are written as empty literals, ETAT_IND
                                ' as 'I' and TYP_VALID as 'M'.
                                ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                "values(:pCodSoc,:pMatPers,:pHPoint,:pMinPoint,:pDays,:pMonths,:pYears,:pNCarte,:pNumPointeuse,'',:pCodReg,'I','','M')"
                                ORAcommand.Parameters.AddWithValue("pCodSoc", NewItem.SubItems(0).Text)
                                ORAcommand.Parameters.AddWithValue("pMatPers", NewItem.SubItems(1).Text)
                                ' The hour and minute are cut from HH:mm at positions 0 and 3, so
                                ' 08:07 gives 08 and 07. The day and month are cut from dd/MM/yyyy
                                ' at 0 and 3, and position 8 takes only the last two digits of the
                                ' four-digit year.
                                ORAcommand.Parameters.AddWithValue("pHPoint", NewItem.SubItems(6).Text.Substring(0, 2))
                                ORAcommand.Parameters.AddWithValue("pMinPoint", NewItem.SubItems(6).Text.Substring(3, 2))
                                ORAcommand.Parameters.AddWithValue("pDays", NewItem.SubItems(5).Text.Substring(0, 2))
                                ORAcommand.Parameters.AddWithValue("pMonths", NewItem.SubItems(5).Text.Substring(3, 2))
                                ORAcommand.Parameters.AddWithValue("pYears", NewItem.SubItems(5).Text.Substring(8, 2))
                                ORAcommand.Parameters.AddWithValue("pNCarte", NewItem.SubItems(2).Text)
                                ORAcommand.Parameters.AddWithValue("pNumPointeuse", NewItem.SubItems(7).Text)
                                ' pCodReg is bound to the text of column 8, the COD_REG.
                                ORAcommand.Parameters.AddWithValue("pCodReg", NewItem.SubItems(8).Text)
                                ORAcommand.ExecuteNonQuery()
                                ORAcommand.Parameters.Clear()
                            End If
                            ' The status cell turns DarkSeaGreen only after ExecuteNonQuery has
                            ' returned without throwing.
                            NewItem.SubItems(8).BackColor = Color.DarkSeaGreen
                        Catch ex As Exception
                            ' Failures are logged only when back_report equals the text
                            ' "back_report". The log file name is strPath plus ".log", placed
                            ' under str_startup_path.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                ' The True argument opens the file in append mode, so each failure
                                ' adds one line: the long date, the short time and the exception
                                ' message.
                                Dim My_StreamWriter As New IO.StreamWriter(myExportFile, True)
                                My_StreamWriter.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                My_StreamWriter.Close()
                            End If

                            ' Salmon marks a failed insert. No retry follows, and the row stays in
                            ' the list.
                            NewItem.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next

                ' Step two shows a check once every row of this terminal has been tried, however
                ' many failed.
                Pic2B.Image = My.Resources.ok24
            Else : axCZKEM20.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else : If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                ' ToolStrip2 is re-enabled and PnlLoading hidden only on this path. After a
                ' successful read, this method changes neither.
                ToolStrip2.Enabled = True : PnlLoading.Hide()

            End If

            Finally
                ' Runs on every exit from the Try, including exceptions thrown by lookups or by
                ' parsing a record.
                ClassCon.CloseReaders()
                axCZKEM20.EnableDevice(iMachineNumber20, True)
            End Try
        Else
            ' For other terminal types, the SDK call returns the enroll number as an Integer, with
            ' no seconds or work code, and also reports terminal and enroll machine numbers. The
            ' remaining steps match the TFT path.
            Dim IverifyMode, IinOutMode, Iyear, Imonth, Iday, Ihour, Iminute, Isecond, Iworkcode, Icount As Integer
            Dim sdwEnrollNumber As Integer : Dim itm As New ListViewItem("Items", 0)
            Dim idwErrorCode As Integer

            Dim dwTMachineNumber, dwEMachineNumber As Integer
            Dim sDate As Date


            If lvLogs.Items.Count <> 0 Then
                ' Same snapshot-and-remove of this terminal's earlier rows as in the TFT path.
                For Each NewItem As ListViewItem In lvLogs.Items.Cast(Of ListViewItem).ToArray()
                    If NewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(19).SubItems(2).Text Then NewItem.Remove()
                Next
            End If

            ' The terminal is disabled here and re-enabled by the Finally that closes this branch.
            axCZKEM20.EnableDevice(iMachineNumber20, False)
            Try

            If sReadLogData Then ''''' Read the AttendanceLogs from machine

                ' Each True return yields one record, and the first False ends the loop.
                While axCZKEM20.GetGeneralLogData(iMachineNumber20, dwTMachineNumber, sdwEnrollNumber, dwEMachineNumber, _
                                                   IverifyMode, IinOutMode, Iyear, Imonth, Iday, Ihour, Iminute)

                    Dim strDesignation, strGender, strMatricule, strService, strCodsoc, strCodreg As String
                    ' Reset per record so a missing person cannot inherit the previous record's
                    ' name, service or codes.
                    strDesignation = Nothing : strGender = Nothing : strMatricule = Nothing : strService = Nothing : strCodsoc = Nothing : strCodreg = Nothing

                    '''' here we are get enrollnumber only not verifymode_ because 
                    '''  finding the attached user name in the table is only on enrollnumber not verifymode

                    If My.Settings.plat_form = 0 Then
                        mycommand.Connection = sqlcon
                        mycommand.Parameters.Clear()
                        ' Positional ? parameters again. Single-company mode adds the terminal's
                        ' company code before the enroll number, while multi-company mode reads
                        ' COD_SOC from the row instead.
                        If My.Settings.multi_cmp_mode = False Then
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                            mycommand.Parameters.AddWithValue("?", ListDevicesConnection.Items.Item(19).SubItems(7).Text)
                            mycommand.Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                        Else
                            mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                            mycommand.Parameters.AddWithValue("?", sdwEnrollNumber.ToString)
                        End If

                        SQLread = mycommand.ExecuteReader
                        ' The last matching row wins, and with no match every field stays Nothing.
                        While SQLread.Read
                            strDesignation = SQLread.Item(0).ToString
                            strGender = SQLread.Item(1).ToString
                            strMatricule = SQLread.Item(2).ToString
                            strService = SQLread.Item(3).ToString
                            If My.Settings.multi_cmp_mode = True Then
                                strCodsoc = SQLread.Item(4).ToString
                            End If
                        End While
                        SQLread.Close()
                        mycommand.Parameters.Clear()
                    ElseIf My.Settings.plat_form = 1 Then
                        If My.Settings.corresp_mat_pers = False Then
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()

                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                            ORAcommand.Parameters.AddWithValue("pCodSoc", ListDevicesConnection.Items.Item(19).SubItems(7).Text)
                            ' The Integer enroll number carries no leading zeros, so padding
                            ' supplies them: 7 with a matricule_length of 5 becomes 00007.
                            ORAcommand.Parameters.AddWithValue("pMatPers", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read

                                strDesignation = SQLReadORA.Item(0).ToString
                                strGender = SQLReadORA.Item(1).ToString
                                strService = SQLReadORA.Item(2).ToString

                            End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()
                        Else
                            ORAcommand.Connection = sqlORA
                            ORAcommand.Parameters.Clear()
                            ' disabled_pers restricts the card match to personnel whose ACTIVE is
                            ' 'O'.
                            If Not My.Settings.disabled_pers Then
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:pNumCarte And rownum=1"
                            Else
                                ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:pNumCarte And rownum=1 " & _
                                    "and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                            End If
                            ' The card number is padded the same way before it is matched against
                            ' NUM_CARTE.
                            ORAcommand.Parameters.AddWithValue("pNumCarte", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                strCodsoc = SQLReadORA.Item(0).ToString
                                strMatricule = SQLReadORA.Item(1).ToString
                            End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()


                            ORAcommand.Connection = sqlORA
                            ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                            ' An unmatched card binds empty strings here, and the fields the query
                            ' leaves unfilled stay Nothing.
                            ORAcommand.Parameters.AddWithValue("pCodSoc", If(strCodsoc, ""))
                            ORAcommand.Parameters.AddWithValue("pMatPers", If(strMatricule, ""))
                            SQLReadORA = ORAcommand.ExecuteReader
                            While SQLReadORA.Read
                                strDesignation = SQLReadORA.Item(0).ToString
                                strGender = SQLReadORA.Item(1).ToString
                                strService = SQLReadORA.Item(2).ToString

                            End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()
                        End If

                    ElseIf My.Settings.plat_form = 2 Then
                        ORAcommand.Connection = sqlORA
                        ORAcommand.Parameters.Clear()
                        ' Here the card is matched as zero-padded text with rownum=1, so at most
                        ' one company and matricule come back, unlike the numeric CDec match in
                        ' the TFT path.
                        ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:pNCarte And rownum=1"
                        ORAcommand.Parameters.AddWithValue("pNCarte", sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            strCodsoc = SQLReadORA.Item(0).ToString
                            strMatricule = SQLReadORA.Item(1).ToString
                        End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()


                        ORAcommand.Connection = sqlORA
                        ' COD_REG comes second in this select, so the reader takes index 1 as
                        ' COD_REG, index 2 as the gender and index 3 as the service.
                        ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:pCodSoc and MAT_PERS =:pMatPers"
                        ORAcommand.Parameters.AddWithValue("pCodSoc", If(strCodsoc, ""))
                        ORAcommand.Parameters.AddWithValue("pMatPers", If(strMatricule, ""))
                        SQLReadORA = ORAcommand.ExecuteReader
                        While SQLReadORA.Read
                            strDesignation = SQLReadORA.Item(0).ToString
                            strCodreg = SQLReadORA.Item(1).ToString
                            strGender = SQLReadORA.Item(2).ToString
                            strService = SQLReadORA.Item(3).ToString

                        End While : SQLReadORA.Close() : ORAcommand.Parameters.Clear()

                    End If

                    With lvLogs
                        ' The company code is chosen by the same rule as in the TFT path: the
                        ' terminal's code unless correspondence or multi-company mode makes the
                        ' lookup supply it.
                        If My.Settings.multi_cmp_mode = False Or My.Settings.plat_form = 1 Then
                            If My.Settings.corresp_mat_pers = False Or My.Settings.plat_form = 0 Then
                                .Items.Add(ListDevicesConnection.Items.Item(19).SubItems(7).Text)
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
                                    ' For plat_form 1 without correspondence, the matricule column
                                    ' holds the padded enroll number.
                                    .Add(sdwEnrollNumber.ToString.PadLeft(My.Settings.matricule_length, "0"))
                                Else
                                    .Add(strMatricule)
                                End If
                            ElseIf My.Settings.plat_form = 2 Then
                                .Add(strMatricule)
                            End If

                            ' The enroll number's Integer text goes in column 2 unpadded, even
                            ' though the lookups above padded it.
                            .Add(sdwEnrollNumber.ToString)
                            .Add(strDesignation)
                            ' The read count and the 0-of-total write label follow each record as
                            ' it is read.
                            n_Count += 1
                            LblReadCount.Text = n_Count & " ligne(s)"
                            LblWriteCount.Text = "0" & "/" & n_Count & " ligne(s)"

                            .Add(strService)
                            ' The date is dd/MM/yyyy and the time is HH:mm, with seconds dropped.
                            ' Column 8 holds the COD_REG and is the status cell.
                            .Add(Iday.ToString("00") & "/" & Imonth.ToString("00") & "/" & Iyear.ToString) : .Add(Ihour.ToString("00") & ":" & Iminute.ToString("00")) : .Add(ListDevicesConnection.Items.Item(19).SubItems(2).Text) : .Add(If(strCodreg, ""))

                            ' Image 0, 1 or 2 by gender text. An unmatched person gets 2.
                            If strGender = "Homme" Or strGender = "M" Then : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
                            ElseIf strGender = "Femme" Or strGender = "F" Then : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
                            Else : lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2

                            End If
                        End With
                    End With
                End While

                ' Tints column 7 of this terminal's rows with the terminal's colour and bolds
                ' every name that was found.
                If lvLogs.Items.Count <> 0 Then
                    For Each NewItem As ListViewItem In lvLogs.Items
                        If NewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(19).SubItems(2).Text Then
                            ' Three three-digit pieces of column 6 become red, green and blue, so
                            ' that column needs nine digits, each piece between 0 and 255.
                            NewItem.UseItemStyleForSubItems = False : NewItem.SubItems(7).BackColor = Color.FromArgb(ListDevicesConnection.Items(19).SubItems(6).Text.Substring(0, 3), ListDevicesConnection.Items(19).SubItems(6).Text.Substring(3, 3), ListDevicesConnection.Items(19).SubItems(6).Text.Substring(6, 3))
                        End If
                        If NewItem.SubItems(3).Text <> vbNullString Then
                            NewItem.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
                        End If
                    Next
                End If

                ' Scrolls to the last row, clears column 3 to white on every row and marks the
                ' last one SkyBlue.
                If lvLogs.Items.Count <> 0 Then
                lvLogs.Items.Item(lvLogs.Items.Count - 1).EnsureVisible()
                For Each NewItem As ListViewItem In lvLogs.Items
                    NewItem.SubItems(3).BackColor = Color.White
                Next
                lvLogs.Items.Item(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
                End If

                ' Gainsboro goes on columns 0, 2, 4 and 6 of every row, after the SkyBlue step.
                If lvLogs.Items.Count <> 0 Then
                    For Each NewItem As ListViewItem In lvLogs.Items
                        NewItem.UseItemStyleForSubItems = False
                        NewItem.SubItems(0).BackColor = Color.Gainsboro : NewItem.SubItems(2).BackColor = Color.Gainsboro
                        NewItem.SubItems(4).BackColor = Color.Gainsboro : NewItem.SubItems(6).BackColor = Color.Gainsboro
                    Next
                End If

                ' Step one shows a check, and step two starts its wait animation.
                Pic1A.Image = My.Resources.ok24 : Pic1Loading.Image = Nothing : Pic2Loading.Image = My.Resources.arrowright24 : Pic2B.Image = My.Resources.waitgif24

                ''''''''''Envoie au serveur''''''''''''''''''''''''''''''''''
                Dim CountWrite As Integer = 0
                ' Only rows whose column 7 matches this terminal are sent. CountWrite counts
                ' attempts, so failures still advance the label.
                For Each NewItem As ListViewItem In lvLogs.Items

                    If NewItem.SubItems(7).Text = ListDevicesConnection.Items.Item(19).SubItems(2).Text Then
                        CountWrite += 1 : LblWriteCount.Text = CountWrite & "/" & n_Count & " ligne(s)"

                        ' A failure is confined to its own row, and the loop continues.
                        Try
                            If My.Settings.plat_form = 0 Then
                                ' The culture-dependent CDate must read dd/MM/yyyy day-first.
                                ' CodeJour then becomes the year followed by the three-digit day
                                ' of the year, as an Integer.
                                sDate = CDate(NewItem.SubItems(5).Text)
                                Dim CodeJour As Integer
                                CodeJour = sDate.Year & sDate.DayOfYear.ToString.PadLeft(3, "0")
                                mycommand.Connection = sqlcon
                                mycommand.Parameters.Clear()
                                ' The values bind positionally, in column-list order, and mouchard
                                ' is always 'A'.
                                mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)" & _
                                "values(?,?,?,?,?,?,'A')"
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(0).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(2).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(5).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(6).Text)
                                mycommand.Parameters.AddWithValue("?", NewItem.SubItems(7).Text)
                                mycommand.Parameters.AddWithValue("?", CStr(CodeJour))
                                mycommand.ExecuteNonQuery()
                                mycommand.Parameters.Clear()

                            ElseIf My.Settings.plat_form = 1 Then
                                ORAcommand.Connection = sqlORA
                                ORAcommand.Parameters.Clear()
                                ' The date and time go as list text, and REF and IND are fixed at
                                ' '0'.
                                ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)" & _
                                "values(:pCodSoc,:pNumCarte,:pJour,:pHeure,:pNumPoint,'0','0')"
                                ORAcommand.Parameters.AddWithValue("pCodSoc", NewItem.SubItems(0).Text)
                                ORAcommand.Parameters.AddWithValue("pNumCarte", NewItem.SubItems(2).Text)
                                ORAcommand.Parameters.AddWithValue("pJour", NewItem.SubItems(5).Text)
                                ORAcommand.Parameters.AddWithValue("pHeure", NewItem.SubItems(6).Text)
                                ORAcommand.Parameters.AddWithValue("pNumPoint", NewItem.SubItems(7).Text)
                                ORAcommand.ExecuteNonQuery()
                                ORAcommand.Parameters.Clear()

                            ElseIf My.Settings.plat_form = 2 Then

                                ORAcommand.Connection = sqlORA
                                ORAcommand.Parameters.Clear()
                                ' Hour, minute, day, month and two-digit year are cut from the
                                ' list text by position. NAT_POINT, ETAT_IND, NUM_POINT and
                                ' TYP_VALID are fixed literals.
                                ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)" & _
                                "values(:pCodSoc,:pMatPers,:pHPoint,:pMinPoint,:pDays,:pMonths,:pYears,:pNCarte,:pNumPointeuse,'',:pCodReg,'I','','M')"
                                ORAcommand.Parameters.AddWithValue("pCodSoc", NewItem.SubItems(0).Text)
                                ORAcommand.Parameters.AddWithValue("pMatPers", NewItem.SubItems(1).Text)
                                ORAcommand.Parameters.AddWithValue("pHPoint", NewItem.SubItems(6).Text.Substring(0, 2))
                                ORAcommand.Parameters.AddWithValue("pMinPoint", NewItem.SubItems(6).Text.Substring(3, 2))
                                ORAcommand.Parameters.AddWithValue("pDays", NewItem.SubItems(5).Text.Substring(0, 2))
                                ORAcommand.Parameters.AddWithValue("pMonths", NewItem.SubItems(5).Text.Substring(3, 2))
                                ' Position 8 of dd/MM/yyyy starts the last two digits of the year,
                                ' so only those two are stored.
                                ORAcommand.Parameters.AddWithValue("pYears", NewItem.SubItems(5).Text.Substring(8, 2))
                                ORAcommand.Parameters.AddWithValue("pNCarte", NewItem.SubItems(2).Text)
                                ORAcommand.Parameters.AddWithValue("pNumPointeuse", NewItem.SubItems(7).Text)
                                ' Column 8 holds COD_REG only for plat_form 2. For the other
                                ' layouts it is an empty string.
                                ORAcommand.Parameters.AddWithValue("pCodReg", NewItem.SubItems(8).Text)
                                ORAcommand.ExecuteNonQuery()
                                ORAcommand.Parameters.Clear()
                            End If
                            ' Green means the insert returned without an exception.
                            NewItem.SubItems(8).BackColor = Color.DarkSeaGreen

                        Catch ex As Exception
                            ' The failure is logged only when back_report is set to "back_report".
                            ' Each failure appends one line with the date, time and message.
                            If My.Settings.back_report = "back_report" Then
                                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                                Dim My_StreamWriter As New IO.StreamWriter(myExportFile, True)
                                My_StreamWriter.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString() & " " & ex.Message)
                                My_StreamWriter.Close()
                            End If


                            ' Salmon marks the row whose insert threw.
                            NewItem.SubItems(8).BackColor = Color.Salmon
                        End Try
                    End If
                Next

                ' The step-two check appears after every row has been attempted.
                Pic2B.Image = My.Resources.ok24

            Else : axCZKEM20.GetLastError(idwErrorCode)
                If idwErrorCode <> 0 Then
                    If GetMessageBox = True Then
                        MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode.ToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End If
                Else : If GetMessageBox = True Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                End If

                ' Only this failure path re-enables the toolbar and hides the loading panel within
                ' this method.
                ToolStrip2.Enabled = True : PnlLoading.Hide()

            End If

            Finally
                ' Runs on every exit from this branch's Try, an uncaught exception included, so
                ' the terminal is always enabled again.
                ClassCon.CloseReaders()
                axCZKEM20.EnableDevice(iMachineNumber20, True)
            End Try

        End If


    End Sub

End Class
