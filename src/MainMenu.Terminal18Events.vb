' Reacts to real-time events raised by the axCZKEM18 clock control, which is bound to row 17 of
' ListDevicesConnection: that row supplies the company code (column 7), the device value (column
' 2) and a colour string (column 6). The attendance handler writes a trace to lbRTShow and checks
' a per-person warning flag. It then looks the person up on the database chosen by plat_form (0
' uses mycommand/sqlcon, 1 and 2 use ORAcommand/sqlORA), appends and styles a row in lvLogs, shows
' a picture, and inserts the punch. It shares the form-level commands and readers, so each step
' clears parameters before and after use. The other handlers only write messages to lbRTShow.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Security.Permissions
Imports System.Math
Imports System.Runtime.InteropServices
Imports StaffManager.SearchComboInsideListView
Imports StaffManager.MySub
Imports StaffManager.ClassCon
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports System.Data.OracleClient

Partial Public Class MainMenu
  Inherits System.Windows.Forms.Form

#Region "Real[Time Event"
  ''' <summary>
  ''' Runs in this fixed order: trace, warning voice, activation check, person lookup, lvLogs row,
  ''' styling, then the database insert. The insert reads its values back from the new lvLogs row,
  ''' so that row must exist and keep its column layout before the insert runs.
  ''' </summary>
  Private Sub axCZKEM18_OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
    Dim idwErrorCode As Integer
    '----------------------------------------
    lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
    lbRTShow.Items.Add("...UserID:" & sEnrollNumber)
    lbRTShow.Items.Add("...isInvalid:" & iIsInValid.ToString())
    lbRTShow.Items.Add("...attState:" & iAttState.ToString())
    lbRTShow.Items.Add("...VerifyMethod:" & iVerifyMethod.ToString())
    lbRTShow.Items.Add("...Workcode:" & iWorkCode.ToString())
    ' Day and month are zero-padded, so day 3 and month 7 show as "03/07/" followed by the year.
    lbRTShow.Items.Add("...Date:" & iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
    ' Only seconds are padded here: hour 9, minute 5, second 7 shows as "9:5:07". The lvLogs row
    ' built later uses a different format.
    lbRTShow.Items.Add("...Time:" & iHour.ToString() & ":" & iMinute.ToString() & ":" & iSecond.ToString("00"))
    '-----------------------------------------
    Try
      ' The warning check exists only for plat_form 0; the other branches do nothing. Any
      ' exception in this block is swallowed so that the punch is still logged.
      If My.MySettings.Default.plat_form = 0 Then
        '-------
        Dim swarning As String = Nothing
        mycommand.Connection = sqlcon
        ' The placeholders are positional "?" markers, so the order of the AddWithValue calls, not
        ' their names, decides which value fills which marker.
        mycommand.CommandText = "select swarning from V_PERS where COD_SOC=? and enroll_id =?"
        mycommand.Parameters.Clear()
        mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
        ' A Nothing enroll number is sent as an empty string.
        mycommand.Parameters.AddWithValue("@enroll_id", If(sEnrollNumber, ""))
        SQLread = mycommand.ExecuteReader
        ' If several rows match, the last one read wins; if none match, swarning stays Nothing and
        ' no voice is played.
        While SQLread.Read
          swarning = SQLread(0).ToString()
        End While
        SQLread.Close()
        mycommand.Parameters.Clear()

        ' Only the exact text "Yes" triggers the voice.
        If swarning = "Yes" Then

          Dim VoiceIndex As Integer = Convert.ToInt32("13")

          ' The flag is cleared only after the clock reports the voice as played, so a failed play
          ' warns again on the next punch. The update filters on the clock's company and enroll_id,
          ' so it clears the flag in that company only.
          If axCZKEM18.PlayVoiceByIndex(VoiceIndex) Then
            mycommand.Connection = sqlcon
            mycommand.CommandText = "Update TblPersonnel set swarning='' where cod_soc=? and enroll_id=?"
            mycommand.Parameters.Clear()
            mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
            mycommand.Parameters.AddWithValue("@enroll_id", If(sEnrollNumber, ""))
            mycommand.ExecuteNonQuery()
            mycommand.Parameters.Clear()
          Else
            axCZKEM18.GetLastError(idwErrorCode)
          End If
        End If

      ElseIf My.MySettings.Default.plat_form = 1 Then
        '-------

      ElseIf My.MySettings.Default.plat_form = 2 Then
        '------

      End If


    Catch ex As Exception
      ' Closes the shared reader on failure so the later queries on the same connection can open a
      ' new one.
      If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
    End Try

    ' The check runs after the warning voice, so a flagged person can still hear the voice even
    ' when BlCheck stops the handler. In that case no lvLogs row is added and nothing is inserted.
    Product_Activation()
    If ClassCon.BlCheck = True Then Exit Sub

    ' These stay Nothing when a lookup finds no row, which later leads to the unknown-person
    ' display.
    Dim nom_prenom As String = Nothing
    Dim sexe As String = Nothing
    Dim mat_pers As String = Nothing
    Dim serv As String = Nothing
    Dim cod_soc As String = Nothing
    Dim reg As String = Nothing

    If My.MySettings.Default.plat_form = 0 Then
      mycommand.Connection = sqlcon
      mycommand.Parameters.Clear()
      ' In single-company mode the lookup is limited to the clock's company. In multi-company mode
      ' only enroll_id is matched and the company is read from the row, so when an enroll_id
      ' exists in several companies the last row read wins.
      If My.MySettings.Default.multi_cmp_mode = False Then
        mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
        mycommand.Parameters.AddWithValue("@cod_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
        mycommand.Parameters.AddWithValue("@enroll_id", If(sEnrollNumber, ""))
      Else
        mycommand.CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
        mycommand.Parameters.AddWithValue("@enroll_id", If(sEnrollNumber, ""))
      End If
      SQLread = mycommand.ExecuteReader
      While SQLread.Read
        nom_prenom = SQLread(0).ToString()
        sexe = SQLread(1).ToString()
        mat_pers = SQLread(2).ToString()
        serv = SQLread(3).ToString()
        If My.MySettings.Default.multi_cmp_mode = True Then
          cod_soc = SQLread(4).ToString()
        End If
      End While
      SQLread.Close()
      mycommand.Parameters.Clear()
      '-----
    ElseIf My.MySettings.Default.plat_form = 1 Then
      ' Platform 1 takes the company from the clock and never sets mat_pers; the matricule column
      ' is rebuilt from the padded enroll number instead.
      cod_soc = ListDevicesConnection.Items(17).SubItems(7).Text
      ORAcommand.Connection = sqlORA
      ORAcommand.CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS,SEX_PERS,(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:p_soc and MAT_PERS =:p_mat"
      ORAcommand.Parameters.Clear()
      ORAcommand.Parameters.AddWithValue("p_soc", ListDevicesConnection.Items(17).SubItems(7).Text)
      ' The enroll number is left-padded with zeros to matricule_length, so "42" with a length of
      ' 6 becomes "000042".
      ORAcommand.Parameters.AddWithValue("p_mat", sEnrollNumber.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))
      SQLReadORA = ORAcommand.ExecuteReader
      While SQLReadORA.Read
        nom_prenom = SQLReadORA(0).ToString()
        sexe = SQLReadORA(1).ToString()

        serv = SQLReadORA(2).ToString()

      End While
      SQLReadORA.Close()
      ORAcommand.Parameters.Clear()
      '-----------
    ElseIf My.MySettings.Default.plat_form = 2 Then

      ORAcommand.Connection = sqlORA
      ' Platform 2 treats the enroll number as a card number. It first maps the card to a company
      ' and matricule, then reads the person with those values. If the card is unknown, the second
      ' query runs with empty strings.
      ORAcommand.CommandText = "Select COD_SOC,MAT_PERS From PERS_CARTE Where N_CARTE=:p_card"
      ORAcommand.Parameters.Clear()
      ORAcommand.Parameters.AddWithValue("p_card", If(sEnrollNumber, ""))
      SQLReadORA = ORAcommand.ExecuteReader
      While SQLReadORA.Read
        cod_soc = SQLReadORA(0).ToString()
        mat_pers = SQLReadORA(1).ToString()

      End While
      SQLReadORA.Close()
      ORAcommand.Parameters.Clear()

      ORAcommand.Connection = sqlORA
      ORAcommand.CommandText = "select NOM_PERS||' '||PREN_PERS NOM_PERS,COD_REG,SEXE,(select LIB_SERV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SERV=SERVICE.COD_SERV) as SRV from PERSONNEL where COD_SOC=:p_soc and MAT_PERS =:p_mat"
      ORAcommand.Parameters.AddWithValue("p_soc", If(cod_soc, ""))
      ORAcommand.Parameters.AddWithValue("p_mat", If(mat_pers, ""))
      SQLReadORA = ORAcommand.ExecuteReader
      While SQLReadORA.Read
        nom_prenom = SQLReadORA(0).ToString()
        ' The COD_REG value kept here is written to POINTER_IND by the insert below.
        reg = SQLReadORA(1).ToString()
        sexe = SQLReadORA(2).ToString()

        serv = SQLReadORA(3).ToString()

      End While
      SQLReadORA.Close()
      ORAcommand.Parameters.Clear()
      '----------------
    End If

    '-------
    With lvLogs

      ' In multi-company mode cod_soc is filled by platform 0, 1 and 2.
      If My.MySettings.Default.multi_cmp_mode = False Then
        ' The first column is the company code. It comes from the clock unless multi-company mode
        ' uses the company found by the lookup.
        .Items.Add(ListDevicesConnection.Items(17).SubItems(7).Text)
      Else
        .Items.Add(cod_soc)
      End If

      ' For platforms 0 to 2 the resulting columns are: 0 company, 1 matricule, 2 enroll number, 3
      ' name, 4 service, 5 date, 6 time, 7 device, 8 insert status. Styling and the insert index
      ' these columns directly.
      With .Items(.Items.Count - 1).SubItems

        If My.MySettings.Default.plat_form = 0 Then
          .Add(mat_pers)
        ElseIf My.MySettings.Default.plat_form = 1 Then
          .Add(sEnrollNumber.ToString.PadLeft(My.MySettings.Default.matricule_length, "0"))
        ElseIf My.MySettings.Default.plat_form = 2 Then
          .Add(mat_pers)
        End If

        .Add(sEnrollNumber.ToString)
        .Add(nom_prenom)
        .Add(serv)
        .Add(iDay.ToString("00") & "/" & iMonth.ToString("00") & "/" & iYear.ToString())
        ' Unlike the trace, both parts are padded here: hour 9 and minute 5 become "09:05".
        ' Seconds are dropped.
        .Add(iHour.ToString("00") & ":" & iMinute.ToString("00"))
        .Add(ListDevicesConnection.Items(17).SubItems(2).Text)
        .Add("")

      End With

    End With

    If lvLogs.Items.Count <> 0 Then
      ' Column 7 was just filled from the same device value, so the new row's device cell gets the
      ' device colour.
      If (lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(17).SubItems(2).Text) Then
        ' UseItemStyleForSubItems must be False for a subitem's own BackColor to show.
        lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
        ' The colour string is read as three 3-digit fields for red, green and blue, so
        ' "255128000" gives (255, 128, 0); a shorter string throws.
        lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(17).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(17).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(17).SubItems(6).Text.Substring(6, 3)))
      End If
    End If

    lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

    'LvLog
    If lvLogs.Items.Count >= 2 Then
      lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White
    End If

    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue
    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

    If lvLogs.Items.Count <> 0 Then
      ' Every existing row is recoloured on each punch, so columns 0, 2, 4 and 6 stay grey across
      ' the whole log. The cost grows with the number of rows.
      For Each _Li As ListViewItem In lvLogs.Items
        _Li.UseItemStyleForSubItems = False
        _Li.SubItems(0).BackColor = Color.Gainsboro
        _Li.SubItems(2).BackColor = Color.Gainsboro
        _Li.SubItems(4).BackColor = Color.Gainsboro
        _Li.SubItems(6).BackColor = Color.Gainsboro
      Next
    End If

    PnlRealTime.BackgroundImage = Nothing

    TxtLbl.Show()

    ' Both the long and the one-letter sex codes are accepted. The image index (0 male, 1 female,
    ' 2 unknown) selects the row icon.
    If sexe = "Homme" Or sexe = "M" Then
      PicPers.Image = My.Resources.male96
      TxtLbl.ForeColor = Color.Blue
      TxtLbl.Text = nom_prenom

      lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0

    ElseIf sexe = "Femme" Or sexe = "F" Then
      PicPers.Image = My.Resources.femelle96
      TxtLbl.ForeColor = Color.Red
      TxtLbl.Text = nom_prenom

      lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1

    Else
      PicPers.Image = My.Resources.anonymous96
      TxtLbl.ForeColor = Color.Black
      ' Any other value, including Nothing when the lookup failed, shows the unknown-person label.
      TxtLbl.Text = "Personnel inconnu"

      lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2

    End If

    Try
      If My.MySettings.Default.plat_form = 0 Then

        ' The date is parsed back from column 5 with CDate, so reading "dd/MM/yyyy" correctly
        ' depends on the current culture. A failed parse falls into the Catch and marks the row as
        ' failed.
        Dim dateP As Date = CDate(lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
        ' cod_jour is the year followed by the day of year padded to three digits; day 45 gives
        ' the year digits then "045", a seven-digit number.
        Dim vcod_jour As Integer = CInt(dateP.Year & dateP.DayOfYear.ToString.PadLeft(3, "0"))

        mycommand.Connection = sqlcon
        mycommand.CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'A')"
        mycommand.Parameters.Clear()
        mycommand.Parameters.AddWithValue("@cod_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
        ' The enroll number comes from column 2 and the device from column 7 of the row just
        ' added.
        mycommand.Parameters.AddWithValue("@enroll_id", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
        mycommand.Parameters.AddWithValue("@jour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
        mycommand.Parameters.AddWithValue("@heure", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
        mycommand.Parameters.AddWithValue("@num_point", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
        mycommand.Parameters.AddWithValue("@cod_jour", CStr(vcod_jour))
        mycommand.ExecuteNonQuery()
        mycommand.Parameters.Clear()
      ElseIf My.MySettings.Default.plat_form = 1 Then
        '---------
        ORAcommand.Connection = sqlORA
        ORAcommand.CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:p_soc,:p_card,:p_day,:p_hour,:p_device,'0','0')"
        ORAcommand.Parameters.Clear()
        ORAcommand.Parameters.AddWithValue("p_soc", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
        ' NUM_CARTE receives the raw enroll number from column 2, not the padded matricule.
        ORAcommand.Parameters.AddWithValue("p_card", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
        ORAcommand.Parameters.AddWithValue("p_day", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
        ORAcommand.Parameters.AddWithValue("p_hour", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
        ORAcommand.Parameters.AddWithValue("p_device", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
        ORAcommand.ExecuteNonQuery()
        ORAcommand.Parameters.Clear()
      ElseIf My.MySettings.Default.plat_form = 2 Then
        '-----------
        ORAcommand.Connection = sqlORA
        ' Platform 2 stores the time and date as separate fields, taken directly from the event
        ' arguments rather than from the lvLogs row.
        ORAcommand.CommandText = "Insert into POINTER_IND(COD_SOC,MAT_PERS,H_POINT,MIN_POINT,DAYS,MONTHS,YEARS,N_CARTE,NUM_POINTEUSE,NAT_POINT,COD_REG,ETAT_IND,NUM_POINT,TYP_VALID)values(:p_soc,:p_mat,:p_hour,:p_min,:p_day,:p_month,:p_year,:p_card,:p_device,'',:p_reg,'I','','M')"
        ORAcommand.Parameters.Clear()
        ORAcommand.Parameters.AddWithValue("p_soc", If(cod_soc, ""))
        ORAcommand.Parameters.AddWithValue("p_mat", If(mat_pers, ""))
        ORAcommand.Parameters.AddWithValue("p_hour", iHour.ToString("00"))
        ORAcommand.Parameters.AddWithValue("p_min", iMinute.ToString("00"))
        ORAcommand.Parameters.AddWithValue("p_day", iDay.ToString("00"))
        ORAcommand.Parameters.AddWithValue("p_month", iMonth.ToString("00"))
        ' A four-digit year keeps only its last two digits.
        ORAcommand.Parameters.AddWithValue("p_year", iYear.ToString.Substring(2, 2))
        ORAcommand.Parameters.AddWithValue("p_card", If(sEnrollNumber, ""))
        ORAcommand.Parameters.AddWithValue("p_device", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
        ORAcommand.Parameters.AddWithValue("p_reg", If(reg, ""))
        ORAcommand.ExecuteNonQuery()
        ORAcommand.Parameters.Clear()
        '-----------

      End If

      ' Green in the status column means the insert block ran without an exception.
      lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen

    Catch ex As Exception
      ' Salmon marks any exception in the insert block, including the date parse.
      lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon

    End Try

  End Sub

  Private Sub axCZKEM18_OnFingerFeature(ByVal iScore As Integer)
    ' A negative score is reported as poor fingerprint quality; any other score is shown as is.
    If (iScore < 0) Then
      lbRTShow.Items.Add("The quality of your fingerprint is poor")
    Else
      lbRTShow.Items.Add("RTEvent OnFingerFeature Has been Triggered...Score:" & iScore.ToString())
    End If
  End Sub

  Private Sub axCZKEM18_OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
    lbRTShow.Items.Add("RTEvent OnDeleteTemplate Has been Triggered...")
    lbRTShow.Items.Add("...UserID=" & iEnrollNumber.ToString() & " FingerIndex=" & iFingerIndex.ToString())
  End Sub

  Private Sub axCZKEM18_OnNewUser(ByVal iEnrollNumber As Integer)
    lbRTShow.Items.Add("RTEvent OnNewUser Has been Triggered...")
    lbRTShow.Items.Add("...NewUserID=" & iEnrollNumber.ToString())
  End Sub

  Private Sub axCZKEM18_OnHIDNum(ByVal iCardNumber As Integer)
    lbRTShow.Items.Add("RTEvent OnHIDNum Has been Triggered...")
    lbRTShow.Items.Add("...Cardnumber=" & iCardNumber.ToString())
  End Sub

  Private Sub axCZKEM18_OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
    ' An action result of 0 is treated as success and logs the user, finger index and template
    ' length; any other value is logged as an error code.
    If iActionResult = 0 Then
      lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered....")

      lbRTShow.Items.Add(".....UserID: " & sEnrollNumber & " Index: " & iFingerIndex.ToString() & " tmpLen: " & iTemplateLength.ToString())

    Else
      lbRTShow.Items.Add("RTEvent OnEnrollFigerEx Has been Triggered Error,actionResult=" & iActionResult.ToString())
    End If
  End Sub

  Private Sub axCZKEM18_OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
    lbRTShow.Items.Add("RTEvnet OnAlarm Has been Triggered...")
    lbRTShow.Items.Add("...alarmType=" & iAlarmType.ToString())
    lbRTShow.Items.Add("...enrollNumber=" & iEnrollNumber.ToString())
    lbRTShow.Items.Add("...verified=" & iVerified.ToString())
  End Sub

  Private Sub axCZKEM18_OnDoor(ByVal iEventType As Integer)
    lbRTShow.Items.Add("RTEvent Ondoor Has been Triggered...")
    lbRTShow.Items.Add("...EventType=" & iEventType.ToString())
  End Sub

  Private Sub axCZKEM18_OnEmptyCard(ByVal iActionResult As Integer)
    lbRTShow.Items.Add("RTEvent OnEmptyCard Has been Triggered...")
    ' Only a result of 0 counts as a successful card wipe.
    If (iActionResult = 0) Then
      lbRTShow.Items.Add("...Empty Mifare Card OK")
    Else
      lbRTShow.Items.Add("...Empty Failed")
    End If
  End Sub

  Private Sub axCZKEM18_OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)
    lbRTShow.Items.Add("RTEvent OnWriteCard Has been Triggered...")
    ' Only a result of 0 counts as a successful card write; the enroll number and length are shown
    ' only in that case.
    If (iActionResult = 0) Then
      lbRTShow.Items.Add("...Write Mifare Card OK")
      lbRTShow.Items.Add("...EnrollNumber=" & iEnrollNumber.ToString())
      lbRTShow.Items.Add("...TmpLength=" & iLength.ToString())
    Else
      lbRTShow.Items.Add("...Write Failed")
    End If
  End Sub

#End Region
End Class
