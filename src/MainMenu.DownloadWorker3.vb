' Downloads the attendance log of the terminal in the third row of ListDevicesConnection, looks up
' each record's person in one of three database layouts chosen by My.Settings.plat_form, lists the
' records in lvLogs, and then inserts each listed row into that layout's punch table. The handler
' first moves itself onto the form's thread. It then removes this terminal's earlier rows,
' disables the terminal, reads its log one record at a time, styles the list, and writes the rows
' back, marking each status cell green or salmon. Two near-identical branches differ in the device
' call: TFT and IFace connections give string enroll ids, and all other types give integer card
' numbers. The commands mycommand and ORAcommand and the readers SQLread and SQLReadORA are shared
' by every query, so each reader is closed and its parameters cleared before the next command
' runs.
Imports System.ComponentModel
Imports System.IO

Partial Public Class MainMenu
  Inherits Form

  ''' <summary>
  ''' Raised as BackgroundWorker3's DoWork handler, but the Invoke below makes the whole body run
  ''' synchronously on the form's thread, so the window handles no other messages until reading and
  ''' writing are finished.
  ''' </summary>
  Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
    ' The whole download on the window's thread: under Mono the list, labels and images touched
    ' from the worker crash the program or stop painting once a terminal holds a few hundred records.
    If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker3_DoWork), sender, e) : Exit Sub
    '-----------------------------------------------
    Dim idwErrorCode As Integer
    ' Counts rows whose insert was attempted, whether or not it succeeded, because it is
    ' incremented before the Try.
    Dim CountWrite As Integer
    '-----------------------------------------------

    Dim myBackgroundWorker As BackgroundWorker = New BackgroundWorker
    ' BackgroundProcessLogicMethod receives a newly created BackgroundWorker, not the sender of
    ' this event.
    BackgroundProcessLogicMethod(myBackgroundWorker)

    Dim CountCurr As Integer

    ' Number of records read from the terminal in this run; it is also the denominator of the
    ' write-progress label.
    CountCurr = 0
    '-----------------------------------------------
    Dim ConnectionType As String = ListDevicesConnection.Items(2).SubItems(3).Text
    '-----------------------------------------------
    If ((ConnectionType = "TFT") Or (ConnectionType = "IFace")) Then
      Dim Enrollnumber As String
      Dim NomPers, SexePers, MatPers, SrvPers, CodSoc, CodReg As String
      Dim VerifyMode, InOutMode, LogYear, LogMonth, LogDay, LogHour, LogMinute, LogSecond, WorkCode As Integer
      Dim CodeJour As Integer

      'Effacement de la liste
      Enrollnumber = ""
      Dim lvItem As New ListViewItem("Items", 0)

      ' Only rows whose column 7 equals this terminal's number are removed, so rows from other
      ' terminals stay. Iterating a ToArray copy lets Remove run without changing the collection
      ' being enumerated.
      If Me.lvLogs.Items.Count <> 0 Then
        For Each item2 As ListViewItem In Me.lvLogs.Items.Cast(Of ListViewItem).ToArray()
          If item2.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then item2.Remove()
        Next
      End If

      ' The terminal stays disabled while its log is read and the rows are written. The Finally
      ' below re-enables it on every exit path, including an exception.
      axCZKEM3.EnableDevice(iMachineNumber3, False)
      Try

      '------------------------------------lecture----------------------------------------------   
      If sReadLogData Then

        ' Each call fills the arguments with the next log record and returns False once no record
        ' is left, which ends the loop.
        While axCZKEM3.SSR_GetGeneralLogData(iMachineNumber3, Enrollnumber, VerifyMode, InOutMode, LogYear, LogMonth, LogDay, LogHour, LogMinute, LogSecond, WorkCode)
          ' Resetting for each record makes a person who is not found get empty cells and the
          ' fallback icon, instead of the previous record's values.
          NomPers = Nothing
          SexePers = Nothing
          MatPers = Nothing
          SrvPers = Nothing
          CodSoc = Nothing
          CodReg = Nothing

          ' plat_form selects the layout. Value 0 uses mycommand on sqlcon with positional ?
          ' markers. Values 1 and 2 use ORAcommand on sqlORA with named : markers. Any other value
          ' does no lookup.
          If My.Settings.plat_form = 0 Then 'JD_Edwards_World
            With mycommand
              .Connection = sqlcon
              .Parameters.Clear()
              ' In single-company mode the lookup is limited to the device's company code. In
              ' multi-company mode the enroll id alone selects the person, and COD_SOC is read
              ' back as the fifth column.
              If Not My.Settings.multi_cmp_mode Then
                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                ' The values are added in the same order as the ? markers in CommandText, which is
                ' what binds them to those markers.
                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                .Parameters.AddWithValue("@enroll_id", Enrollnumber.ToString)
              Else
                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                .Parameters.AddWithValue("@enroll_id", Enrollnumber.ToString)
              End If
            End With
            ' If several rows match, the loop keeps the last one. If none match, the fields stay
            ' Nothing.
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
              NomPers = SQLread(0).ToString '-nom
              SexePers = SQLread(1).ToString '-sexe
              MatPers = SQLread(2).ToString '-Mat
              SrvPers = SQLread(3).ToString '-Srv
              If My.Settings.multi_cmp_mode Then CodSoc = SQLread(4).ToString '-cod_soc
            End While
            ' The reader is closed and the parameters cleared here, so the shared mycommand starts
            ' empty for the next record and for the insert phase.
            SQLread.Close()
            mycommand.Parameters.Clear()
          ElseIf My.Settings.plat_form = 1 Then 'Oracle
            'Oracle
            If Not My.Settings.corresp_mat_pers Then
              With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                ' The name is built as surname, a space, then first name. The service label comes
                ' from a scalar subquery on SERVICE, joined by company and service code.
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                .Parameters.AddWithValue("mat_pers", Enrollnumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
              End With
              SQLReadORA = ORAcommand.ExecuteReader
              While SQLReadORA.Read
                NomPers = SQLReadORA(0).ToString '-nom
                SexePers = SQLReadORA(1).ToString '-sexe
                SrvPers = SQLReadORA(2).ToString '-Srv
              End While
              SQLReadORA.Close()
              ORAcommand.Parameters.Clear()
            Else
              'get workcodetemp
              With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                If Not My.Settings.disabled_pers Then
                  .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"
                Else
                  .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                End If
                .Parameters.AddWithValue("num_carte", Enrollnumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
              End With
              SQLReadORA = ORAcommand.ExecuteReader
              While SQLReadORA.Read
                CodSoc = SQLReadORA(0).ToString '-cod_soc
                MatPers = SQLReadORA(1).ToString '-Mat
              End While
              SQLReadORA.Close()
              ORAcommand.Parameters.Clear()

              'get NomPers, SexePers and SrvPers
              With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", CodSoc)
                .Parameters.AddWithValue("mat_pers", MatPers)
              End With
              SQLReadORA = ORAcommand.ExecuteReader
              While SQLReadORA.Read
                NomPers = SQLReadORA(0).ToString '-nom
                SexePers = SQLReadORA(1).ToString '-sexe
                SrvPers = SQLReadORA(2).ToString '-Srv
              End While
              SQLReadORA.Close()
              ORAcommand.Parameters.Clear()

            End If
          ElseIf My.Settings.plat_form = 2 Then
            With ORAcommand
              .Connection = sqlORA
              .Parameters.Clear()
              ' In this branch the enroll id is passed unpadded and without rownum, so when there
              ' are several mappings the last row read wins.
              .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte"
              .Parameters.AddWithValue("n_carte", Enrollnumber)
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
              CodSoc = SQLReadORA(0).ToString '-cod_soc
              MatPers = SQLReadORA(1).ToString '-mat_pers
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()

            With ORAcommand
              .Connection = sqlORA
              .Parameters.Clear()
              ' Column names differ from plat_form 1 (PREN_PERS, SEXE, COD_SERV, LIB_SERV), and
              ' the result order is name, regime, sex, service.
              .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
              .Parameters.AddWithValue("cod_soc", CodSoc)
              .Parameters.AddWithValue("mat_pers", MatPers)
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
              NomPers = SQLReadORA(0).ToString '-nom
              CodReg = SQLReadORA(1).ToString '-cod_reg
              SexePers = SQLReadORA(2).ToString '-sexe
              SrvPers = SQLReadORA(3).ToString '-Srv
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
          End If


          '----------------------------------------

          With Me.lvLogs
            ' Column 0 is the company code. It comes from the device row only in single-company
            ' mode (or plat_form 1) without correspondence (plat_form 0 maps no cards), and from the lookup otherwise.
            If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
              If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                .Items.Add(ListDevicesConnection.Items(2).SubItems(7).Text)
              Else
                .Items.Add(CodSoc)
              End If
            Else
              .Items.Add(CodSoc)
            End If

            ' After the company text in column 0, sub-items are appended in a fixed order: 1 staff
            ' number, 2 enroll id, 3 name, 4 service, 5 date, 6 time, 7 terminal number, 8 status.
            ' The styling and write loops read them by these indexes.
            With .Items(.Items.Count - 1).SubItems()
              If My.Settings.plat_form = 0 Then 'JD_Edwards_World
                .Add(MatPers) 'Mat
              ElseIf My.Settings.plat_form = 1 Then 'Oracle

                If Not My.Settings.corresp_mat_pers Then
                  ' Column 1 holds the padded enroll id, the same value that was used as MAT_PERS
                  ' in the lookup.
                  .Add(Enrollnumber.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                Else
                  .Add(MatPers)
                End If
              ElseIf My.Settings.plat_form = 2 Then
                .Add(MatPers)
              End If

              .Add(Enrollnumber.ToString) 'Enroll_id
              .Add(NomPers) 'nom

              ' The labels show the running read total and reset the write progress to zero while
              ' reading is still under way.
              CountCurr = CountCurr + 1
              Me.LblReadCount.Text = CountCurr & " ligne(s)"
              Me.LblWriteCount.Text = "0/" & CountCurr & " ligne(s)"


              .Add(SrvPers) 'srv
              ' The date is day/month/year with two-digit day and month and an unpadded year, so
              ' day 7 of month 9 gives "07/09/" followed by the year. The time is hours:minutes
              ' with seconds dropped: 8h45 gives "08:45".
              .Add(LogDay.ToString("00") & "/" & LogMonth.ToString("00") & "/" & LogYear.ToString) 'jour
              .Add(LogHour.ToString("00") & ":" & LogMinute.ToString("00")) 'heure
              .Add(ListDevicesConnection.Items(2).SubItems(2).Text) 'num_point
              ' The status cell starts empty and is later coloured by the result of the insert.
              .Add("") 'statut
            End With
            ' CodReg is Nothing except under plat_form 2.
            .Items(.Items.Count - 1).Tag = CodReg

            ' "Homme" or "M" selects image 0, "Femme" or "F" selects image 1, and anything else,
            ' including a person not found, selects image 2.
            If SexePers = "Homme" Or SexePers = "M" Then
              Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf SexePers = "Femme" Or SexePers = "F" Then
              Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 1
            Else
              Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 2
            End If
          End With
        End While

        ' This loop visits every row, but only this terminal's rows get the device colour in
        ' column 7.
        If Me.lvLogs.Items.Count <> 0 Then
          For Each item2 As ListViewItem In Me.lvLogs.Items
            If item2.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
              ' Turning off UseItemStyleForSubItems is what makes the per-cell BackColor and Font
              ' set below appear instead of the item's own style.
              item2.UseItemStyleForSubItems = False
              ' Sub-item 6 of the device row is read as three 3-digit groups for red, green and
              ' blue, so "255128000" gives 255, 128 and 0. Shorter text, or a group above 255,
              ' throws here.
              item2.SubItems(7).BackColor = Color.FromArgb(CType(CType(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(0, 3), Integer), Integer), _
                                                           CType(CType(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(3, 3), Integer), Integer), _
                                                           CType(CType(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(6, 3), Integer), Integer))
            End If
            ' In VB an empty string compares equal to Nothing, so only rows with a name found get
            ' the bold font.
            If Not (item2.SubItems(3).Text = Nothing) Then
              item2.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            End If
          Next
        End If
        If Me.lvLogs.Items.Count <> 0 Then
        ' Scrolls to the last row, which is the newest record added.
        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).EnsureVisible()

        ' Only the newest row's name cell is highlighted. The other rows' cells are set back
        ' to white.
        For Each item2 As ListViewItem In Me.lvLogs.Items
            ' White is reset on every row first, so earlier highlights disappear before the last
            ' row is marked.
            item2.SubItems(3).BackColor = Color.White
        Next
        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        End If

        '------------------------------------------------------
        If Me.lvLogs.Items.Count <> 0 Then
          ' Columns 0, 2, 4 and 6 of every row, from all terminals, are shaded grey as alternating
          ' bands. The status column keeps its own colour.
          For Each item2 As ListViewItem In Me.lvLogs.Items
            item2.UseItemStyleForSubItems = False
            item2.SubItems(0).BackColor = Color.Gainsboro
            item2.SubItems(2).BackColor = Color.Gainsboro
            item2.SubItems(4).BackColor = Color.Gainsboro
            item2.SubItems(6).BackColor = Color.Gainsboro
          Next
        End If
        '----------------------------------------------------------------------
        Me.Pic1A.Image = My.Resources.ok24 : Me.Pic1Loading.Image = Nothing
        Me.Pic2Loading.Image = My.Resources.arrowright24 : Me.Pic2B.Image = My.Resources.waitgif24

        ' Rows are written in list order, and only this terminal's rows. Each row has its own Try,
        ' so one failed insert does not stop the others.
        For Each item2 As ListViewItem In Me.lvLogs.Items
          If item2.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
            CountWrite = CountWrite + 1
            Me.LblWriteCount.Text = CountWrite & "/" & CountCurr & " ligne(s)"
            Try
              If My.Settings.plat_form = 0 Then 'JD_Edwards_World
                ' Parses the dd/MM/yyyy text with the current culture. CodeJour is the year followed by
                ' the day of the year padded to three digits, so day 36 gives the year digits
                ' followed by "036".
                Dim Mydate_pnt As Date = CType(item2.SubItems(5).Text, Date)
                ' Year and day-of-year make seven digits, which fit in the Integer CodeJour.
                CodeJour = Mydate_pnt.Year & Mydate_pnt.DayOfYear.ToString.PadLeft(3, "0"c)
                With mycommand
                  .Connection = sqlcon
                  .Parameters.Clear()
                  ' Date and time go in as the list's text, with the constant 'A' for mouchard.
                  .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                  .Parameters.AddWithValue("@cod_soc", item2.SubItems(0).Text)
                  .Parameters.AddWithValue("@enroll_id", item2.SubItems(2).Text)
                  .Parameters.AddWithValue("@jour", item2.SubItems(5).Text)
                  .Parameters.AddWithValue("@heure", item2.SubItems(6).Text)
                  .Parameters.AddWithValue("@num_point", item2.SubItems(7).Text)
                  .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                  mycommand.ExecuteNonQuery()
                  .Parameters.Clear()
                End With
              ElseIf My.Settings.plat_form = 1 Then 'Oracle
                With ORAcommand
                  .Connection = sqlORA
                  .Parameters.Clear()
                  ' The card value is lvLogs column 2, the unpadded enroll id. REF and IND are the
                  ' constant '0'.
                  .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                  .Parameters.AddWithValue("cod_soc", item2.SubItems(0).Text)
                  .Parameters.AddWithValue("num_carte", item2.SubItems(2).Text)
                  .Parameters.AddWithValue("jour", item2.SubItems(5).Text)
                  .Parameters.AddWithValue("heure", item2.SubItems(6).Text)
                  .Parameters.AddWithValue("num_point", item2.SubItems(7).Text)
                  ORAcommand.ExecuteNonQuery()
                  .Parameters.Clear()
                End With
              ElseIf My.Settings.plat_form = 2 Then
                With ORAcommand
                  .Connection = sqlORA
                  .Parameters.Clear()
                  ' Constants: NAT_POINT and NUM_POINT are empty, ETAT_IND is 'I' and TYP_VALID is
                  ' 'M'.
                  .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:jours,:mois,:annee,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                  .Parameters.AddWithValue("cod_soc", item2.SubItems(0).Text)
                  .Parameters.AddWithValue("mat_pers", item2.SubItems(1).Text)
                  ' Time and date are cut by character position. "08:45" gives "08" and "45". The
                  ' day is characters 0–1, the month 3–4, and the year 8–9, which are the last two
                  ' digits of a four-digit year; a shorter year makes Substring throw, and the row
                  ' is marked as failed.
                  .Parameters.AddWithValue("h_point", item2.SubItems(6).Text.Substring(0, 2))
                  .Parameters.AddWithValue("min_point", item2.SubItems(6).Text.Substring(3, 2))
                  .Parameters.AddWithValue("jours", item2.SubItems(5).Text.Substring(0, 2))
                  .Parameters.AddWithValue("mois", item2.SubItems(5).Text.Substring(3, 2))
                  .Parameters.AddWithValue("annee", item2.SubItems(5).Text.Substring(8, 2))
                  .Parameters.AddWithValue("n_carte", item2.SubItems(2).Text)
                  .Parameters.AddWithValue("num_pointeuse", item2.SubItems(7).Text)
                  ' The regime code read from PERSONNEL is kept in the row's Tag when the row was
                  ' listed.
                  .Parameters.AddWithValue("cod_reg", CStr(item2.Tag) & "")
                  ORAcommand.ExecuteNonQuery()
                  .Parameters.Clear()
                End With
              End If
              ' Green marks a row whose insert ran without an exception.
              item2.SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
              ' Errors are appended to a log only when back_report holds the text "back_report".
              ' The file is str_startup_path, a backslash, strPath and ".log", opened for
              ' appending, with one line per error: long date, short time, message.
              If My.Settings.back_report = "back_report" Then
                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                Dim str As New StreamWriter(myExportFile, True)
                str.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                str.Close()
              End If
              ' Salmon marks a failed row. The exception goes no further, and the loop continues
              ' with the next row.
              item2.SubItems(8).BackColor = Color.Salmon
            End Try
          End If
        Next

        Me.Pic2B.Image = My.Resources.ok24

        '----------------fin---------------------------
      Else
        ' A non-zero code means the read failed, and the code appears in the message. Zero means
        ' the terminal held no records. Either message shows only when GetMessageBox is true.
        axCZKEM3.GetLastError(idwErrorCode)
        If idwErrorCode <> 0 Then
          If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
          If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        ' Only this path re-enables ToolStrip2 and hides PnlLoading in this method.
        ToolStrip2.Enabled = True
        Me.PnlLoading.Hide()
      End If

      Finally
        ' Runs after success, after the no-data path, or after an exception. It closes the shared
        ' readers and re-enables the terminal that was disabled above.
        CloseReaders()
        axCZKEM3.EnableDevice(iMachineNumber3, True)
      End Try
    Else
      ' Used for every connection type other than TFT and IFace. GetGeneralLogData gives an
      ' Integer CardNo and no seconds or work code; otherwise the flow matches the string-id
      ' branch.
      Dim NomPers, SexePers, MatPers, SrvPers, CodSoc, CodReg As String
      Dim dwTMachineNumber, CardNo, dwEMachineNumber, VerifyMode, InOutMode, LogYear, LogMonth, LogDay, LogHour, LogMinute As Integer
      Dim CodeJour As Integer

      'Effacement de la liste
      Dim lvItem As New ListViewItem("Items", 0)
      ' Same per-terminal clearing as the string-id branch, iterating over a copy so that removal
      ' is allowed.
      If Me.lvLogs.Items.Count <> 0 Then
        For Each item2 As ListViewItem In Me.lvLogs.Items.Cast(Of ListViewItem).ToArray()
          If item2.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then item2.Remove()
        Next
      End If

      ' Disabled for the read and write. The Finally of this branch re-enables the terminal.
      axCZKEM3.EnableDevice(iMachineNumber3, False)
      Try

      '------------------------------------lecture----------------------------------------------   
      If sReadLogData Then

        ' Loops until the device call returns False. CardNo is converted to text wherever a string
        ' id is needed.
        While axCZKEM3.GetGeneralLogData(iMachineNumber3, dwTMachineNumber, CardNo, dwEMachineNumber, VerifyMode, InOutMode, LogYear, LogMonth, LogDay, LogHour, LogMinute)
          '-----
          NomPers = Nothing
          SexePers = Nothing
          MatPers = Nothing
          SrvPers = Nothing
          CodSoc = Nothing
          CodReg = Nothing

          If My.Settings.plat_form = 0 Then 'JD_Edwards_World
            With mycommand
              .Connection = sqlcon
              .Parameters.Clear()
              If Not My.Settings.multi_cmp_mode Then
                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                .Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                ' Unpadded CardNo text, in the same order as the ? markers.
                .Parameters.AddWithValue("@enroll_id", CardNo.ToString)
              Else
                .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                .Parameters.AddWithValue("@enroll_id", CardNo.ToString)
              End If
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
              NomPers = SQLread(0).ToString '-nom
              SexePers = SQLread(1).ToString '-sexe
              MatPers = SQLread(2).ToString '-Mat
              SrvPers = SQLread(3).ToString '-Srv
              If My.Settings.multi_cmp_mode Then CodSoc = SQLread(4).ToString '-cod_soc
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
          ElseIf My.Settings.plat_form = 1 Then 'Oracle
            'Oracle
            If Not My.Settings.corresp_mat_pers Then
              With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(2).SubItems(7).Text)
                ' Same zero padding as the string-id branch: card 42 with matricule_length 6
                ' becomes "000042".
                .Parameters.AddWithValue("mat_pers", CardNo.ToString.PadLeft(My.Settings.matricule_length, "0"c))
              End With
              SQLReadORA = ORAcommand.ExecuteReader
              While SQLReadORA.Read
                NomPers = SQLReadORA(0).ToString '-nom
                SexePers = SQLReadORA(1).ToString '-sexe
                SrvPers = SQLReadORA(2).ToString '-Srv
              End While
              SQLReadORA.Close()
              ORAcommand.Parameters.Clear()
            Else
              'get workcodetemp
              With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                If Not My.Settings.disabled_pers Then
                  .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1"
                Else
                  .CommandText = "Select COD_SOC,MAT_PERS From point_personnel Where NUM_CARTE=:num_carte And rownum=1 and (select ACTIVE from PERSONNEL where PERSONNEL.COD_SOC=point_personnel.COD_SOC and PERSONNEL.MAT_PERS=point_personnel.MAT_PERS)='O'"
                End If
                .Parameters.AddWithValue("num_carte", CardNo.ToString.PadLeft(My.Settings.matricule_length, "0"c))
              End With
              SQLReadORA = ORAcommand.ExecuteReader
              While SQLReadORA.Read
                CodSoc = SQLReadORA(0).ToString '-cod_soc
                MatPers = SQLReadORA(1).ToString '-Mat
              End While
              SQLReadORA.Close()
              ORAcommand.Parameters.Clear()
              'get NomPers, SexePers and SrvPers
              With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", CodSoc)
                .Parameters.AddWithValue("mat_pers", MatPers)
              End With
              SQLReadORA = ORAcommand.ExecuteReader
              While SQLReadORA.Read
                NomPers = SQLReadORA(0).ToString '-nom
                SexePers = SQLReadORA(1).ToString '-sexe
                SrvPers = SQLReadORA(2).ToString '-Srv
              End While
              SQLReadORA.Close()
              ORAcommand.Parameters.Clear()

            End If
          ElseIf My.Settings.plat_form = 2 Then
            With ORAcommand
              .Connection = sqlORA
              .Parameters.Clear()
              ' Unlike the string-id branch, here the card number is padded to matricule_length
              ' and rownum=1 keeps one mapping row.
              .CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:n_carte And rownum=1"
              .Parameters.AddWithValue("n_carte", CardNo.ToString.PadLeft(My.Settings.matricule_length, "0"c))
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
              CodSoc = SQLReadORA(0).ToString '-cod_soc
              MatPers = SQLReadORA(1).ToString '-mat_pers
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()

            With ORAcommand
              .Connection = sqlORA
              .Parameters.Clear()
              .CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
              .Parameters.AddWithValue("cod_soc", CodSoc)
              .Parameters.AddWithValue("mat_pers", MatPers)
            End With
            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
              NomPers = SQLReadORA(0).ToString '-nom
              CodReg = SQLReadORA(1).ToString '-cod_reg
              SexePers = SQLReadORA(2).ToString '-sexe
              SrvPers = SQLReadORA(3).ToString '-Srv
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
          End If


          '----------------------------------------

          With Me.lvLogs
            ' Same company-column rule as the string-id branch.
            If Not My.Settings.multi_cmp_mode Or My.Settings.plat_form = 1 Then
              If Not My.Settings.corresp_mat_pers Or My.Settings.plat_form = 0 Then
                .Items.Add(ListDevicesConnection.Items(2).SubItems(7).Text)
              Else
                .Items.Add(CodSoc)
              End If
            Else
              .Items.Add(CodSoc)
            End If

            With .Items(.Items.Count - 1).SubItems()
              If My.Settings.plat_form = 0 Then 'JD_Edwards_World
                .Add(MatPers) 'Mat
              ElseIf My.Settings.plat_form = 1 Then 'Oracle

                If Not My.Settings.corresp_mat_pers Then
                  ' Column 1 gets the padded card number, while column 2 below keeps it unpadded.
                  ' Card 42 with length 6 gives "000042" and "42", and POINT_BRUT receives the
                  ' unpadded value.
                  .Add(CardNo.ToString.PadLeft(My.Settings.matricule_length, "0"c))
                Else
                  .Add(MatPers)
                End If
              ElseIf My.Settings.plat_form = 2 Then
                .Add(MatPers)
              End If

              .Add(CardNo.ToString) 'Enroll_id
              .Add(NomPers) 'nom
              CountCurr = CountCurr + 1
              Me.LblReadCount.Text = CountCurr & " ligne(s)"
              Me.LblWriteCount.Text = "0/" & CountCurr & " ligne(s)"
              .Add(SrvPers) 'srv
              .Add(LogDay.ToString("00") & "/" & LogMonth.ToString("00") & "/" & LogYear.ToString) 'jour
              .Add(LogHour.ToString("00") & ":" & LogMinute.ToString("00")) 'heure
              .Add(ListDevicesConnection.Items(2).SubItems(2).Text) 'num_point
              .Add("") 'statut
            End With
            ' Kept on the row for the plat_form 2 insert. It is Nothing under the other layouts.
            .Items(.Items.Count - 1).Tag = CodReg


            ' Same image choice: male values select 0, female values select 1, and anything else
            ' selects 2.
            If SexePers = "Homme" Or SexePers = "M" Then
              Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf SexePers = "Femme" Or SexePers = "F" Then
              Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 1
            Else
              Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).ImageIndex = 2
            End If
          End With
          '----------------fin---------------------------
        End While

        If Me.lvLogs.Items.Count <> 0 Then
          For Each item2 As ListViewItem In Me.lvLogs.Items
            If item2.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
              item2.UseItemStyleForSubItems = False
              ' The device colour comes from three 3-digit groups, as in the string-id branch.
              item2.SubItems(7).BackColor = Color.FromArgb(CType(CType(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(0, 3), Integer), Integer), _
                                                           CType(CType(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(3, 3), Integer), Integer), _
                                                           CType(CType(ListDevicesConnection.Items(2).SubItems(6).Text.Substring(6, 3), Integer), Integer))
            End If
            ' Bold only where a name was found, because an empty name compares equal to Nothing.
            If Not (item2.SubItems(3).Text = Nothing) Then
              item2.SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)
            End If
          Next
        End If
        If Me.lvLogs.Items.Count <> 0 Then
        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).EnsureVisible()

        ' All name cells are reset to white before the newest row is highlighted.
        For Each item2 As ListViewItem In Me.lvLogs.Items
            item2.SubItems(3).BackColor = Color.White
        Next
        Me.lvLogs.Items(Me.lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
        End If

        '------------------------------------------------------
        If Me.lvLogs.Items.Count <> 0 Then
          ' Grey bands on columns 0, 2, 4 and 6 of every row. UseItemStyleForSubItems must be off
          ' for them to show.
          For Each item2 As ListViewItem In Me.lvLogs.Items
            item2.UseItemStyleForSubItems = False
            item2.SubItems(0).BackColor = Color.Gainsboro
            item2.SubItems(2).BackColor = Color.Gainsboro
            item2.SubItems(4).BackColor = Color.Gainsboro
            item2.SubItems(6).BackColor = Color.Gainsboro
          Next
        End If
        '----------------------------------------------------------------------
        Me.Pic1A.Image = My.Resources.ok24 : Me.Pic1Loading.Image = Nothing
        Me.Pic2Loading.Image = My.Resources.arrowright24 : Me.Pic2B.Image = My.Resources.waitgif24

        ' Inserts only this terminal's rows, with one Try per row.
        For Each item2 As ListViewItem In Me.lvLogs.Items
          If item2.SubItems(7).Text = ListDevicesConnection.Items(2).SubItems(2).Text Then
            CountWrite = CountWrite + 1
            Me.LblWriteCount.Text = CountWrite & "/" & CountCurr & " ligne(s)"
            Try
              If My.Settings.plat_form = 0 Then 'JD_Edwards_World
                ' Parsed with the current culture, and CodeJour is derived exactly as in the
                ' string-id branch.
                Dim Mydate_pnt As Date = CType(item2.SubItems(5).Text, Date)
                CodeJour = Mydate_pnt.Year & Mydate_pnt.DayOfYear.ToString.PadLeft(3, "0"c)
                With mycommand
                  .Connection = sqlcon
                  .Parameters.Clear()
                  .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
                  .Parameters.AddWithValue("@cod_soc", item2.SubItems(0).Text)
                  .Parameters.AddWithValue("@enroll_id", item2.SubItems(2).Text)
                  .Parameters.AddWithValue("@jour", item2.SubItems(5).Text)
                  .Parameters.AddWithValue("@heure", item2.SubItems(6).Text)
                  .Parameters.AddWithValue("@num_point", item2.SubItems(7).Text)
                  .Parameters.AddWithValue("@cod_jour", CStr(CodeJour))
                  mycommand.ExecuteNonQuery()
                  .Parameters.Clear()
                End With
              ElseIf My.Settings.plat_form = 1 Then 'Oracle
                With ORAcommand
                  .Connection = sqlORA
                  .Parameters.Clear()
                  .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                  ' Column 0 is either the device's company or the looked-up one, depending on the
                  ' settings used when the row was listed.
                  .Parameters.AddWithValue("cod_soc", item2.SubItems(0).Text)
                  .Parameters.AddWithValue("num_carte", item2.SubItems(2).Text)
                  .Parameters.AddWithValue("jour", item2.SubItems(5).Text)
                  .Parameters.AddWithValue("heure", item2.SubItems(6).Text)
                  .Parameters.AddWithValue("num_point", item2.SubItems(7).Text)
                  ORAcommand.ExecuteNonQuery()
                  .Parameters.Clear()
                End With
              ElseIf My.Settings.plat_form = 2 Then
                With ORAcommand
                  .Connection = sqlORA
                  .Parameters.Clear()
                  .CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:cod_soc,:mat_pers,:h_point,:min_point,:jours,:mois,:annee,:n_carte,:num_pointeuse,'',:cod_reg,'I','','M')"
                  .Parameters.AddWithValue("cod_soc", item2.SubItems(0).Text)
                  .Parameters.AddWithValue("mat_pers", item2.SubItems(1).Text)
                  ' The same position-based cutting of time and date. A year with fewer than four
                  ' digits throws here and the row is marked salmon.
                  .Parameters.AddWithValue("h_point", item2.SubItems(6).Text.Substring(0, 2))
                  .Parameters.AddWithValue("min_point", item2.SubItems(6).Text.Substring(3, 2))
                  .Parameters.AddWithValue("jours", item2.SubItems(5).Text.Substring(0, 2))
                  .Parameters.AddWithValue("mois", item2.SubItems(5).Text.Substring(3, 2))
                  .Parameters.AddWithValue("annee", item2.SubItems(5).Text.Substring(8, 2))
                  .Parameters.AddWithValue("n_carte", item2.SubItems(2).Text)
                  .Parameters.AddWithValue("num_pointeuse", item2.SubItems(7).Text)
                  ' Concatenating with "" turns a Nothing Tag into an empty string for rows
                  ' without a regime code.
                  .Parameters.AddWithValue("cod_reg", CStr(item2.Tag) & "")
                  ORAcommand.ExecuteNonQuery()
                  .Parameters.Clear()
                End With
              End If
              ' Green marks a successful insert.
              item2.SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
              If My.Settings.back_report = "back_report" Then
                myExportFile = My.Settings.str_startup_path & "\" & strPath & ".log"
                Dim str As New StreamWriter(myExportFile, True)
                str.WriteLine(Today.ToLongDateString & " " & TimeOfDay.ToShortTimeString & " " & ex.Message)
                str.Close()
              End If
              ' Salmon marks a failed insert. Logging follows the same back_report rule as the
              ' string-id branch.
              item2.SubItems(8).BackColor = Color.Salmon
            End Try
          End If
        Next

        Me.Pic2B.Image = My.Resources.ok24

        '----------------fin---------------------------
      Else
        ' Tells a read failure apart from an empty log by the last device error code.
        axCZKEM3.GetLastError(idwErrorCode)
        If idwErrorCode <> 0 Then
          If GetMessageBox Then MsgBox("La lecture des données est échouée,Code d'erreur = " & idwErrorCode, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
          If GetMessageBox Then MsgBox("Pas de données dans la machine", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
        ToolStrip2.Enabled = True
        Me.PnlLoading.Hide()
      End If

      Finally
        ' Closes the shared readers and re-enables the terminal whatever the outcome.
        CloseReaders()
        axCZKEM3.EnableDevice(iMachineNumber3, True)
      End Try
    End If
    '--------------------------------------------
  End Sub
End Class
