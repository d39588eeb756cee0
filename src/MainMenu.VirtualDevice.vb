' Simulates a punch from a biometric device: an enrollment ID typed into TxtID stands in for the
' fingerprint reading. The TxtID handlers keep the field to digits and decide whether BtnTest is
' enabled. BtnTest_Click then looks the person up, appends a row to lvLogs, shows their picture
' and writes the punch to the database. My.Settings.plat_form picks the back end: 0 uses mycommand
' on sqlcon with anonymous placeholders, 1 uses ORAcommand on sqlORA with named parameters, and 2
' does nothing. Both working branches read the first row of ListDevicesConnection: subitem 7 as
' the COD_SOC value, subitem 2 as the punch-point number and subitem 6 as a packed colour.
Imports System.Globalization.Calendar
Imports System.Globalization.CultureInfo
Imports System.Globalization.DateTimeFormatInfo
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OracleClient
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Security
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Xml.XPath
Imports Microsoft.Win32.Registry
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Threading.Thread
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one punch from TxtID.Text. It works only when ListDevicesConnection has at least one
    ''' row, because Items(0) is read throughout. The lbRTShow lines are fixed labels with no values
    ''' filled in.
    ''' </summary>
    Public Sub BtnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTest.Click

        '********CONNECTED BIO-METRIC DEVICE********
        '------REALTIME EVENT------
        If My.Settings.plat_form = 0 Then
            lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
            lbRTShow.Items.Add("...UserID:")
            lbRTShow.Items.Add("...isInvalid:")
            lbRTShow.Items.Add("...attState:")
            lbRTShow.Items.Add("...VerifyMethod:")
            lbRTShow.Items.Add("...Workcode:")
            lbRTShow.Items.Add("...Date:")
            lbRTShow.Items.Add("...Time:")
            ' Product_Activation runs before any query; if ClassCon.BlCheck is True afterwards,
            ' the handler leaves before anything is logged or saved.
            Product_Activation()
            If ClassCon.BlCheck Then
                Return
            End If
            ' These stay Nothing when no V_PERS row matches, which sends the sex test below to its
            ' unknown-person branch while the row is still logged and inserted.
            Dim N_Pers As String = Nothing
            Dim Sexe_Pers As String = Nothing
            Dim Serv_Pers As String = Nothing
            Dim mat_pers As String = Nothing

            Dim Cod_Soc As String = Nothing

            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                ' Single-company mode filters on the first device's COD_SOC; multi-company mode
                ' drops that filter and reads COD_SOC as a fifth column instead. The placeholders
                ' are anonymous, so values bind in the order they are added.
                If My.Settings.multi_cmp_mode = False Then
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv from V_PERS where COD_SOC=? and enroll_id =?"
                    .Parameters.AddWithValue("?", ListDevicesConnection.Items(0).SubItems(7).Text)
                    .Parameters.AddWithValue("?", TxtID.Text)
                Else
                    .CommandText = "select nom_pers,sexe,mat_pers,lib_srv,COD_SOC from V_PERS where enroll_id =?"
                    .Parameters.AddWithValue("?", TxtID.Text)
                End If
            End With

            SQLread = mycommand.ExecuteReader
            ' If several rows match, each pass overwrites the variables, so the last row read
            ' wins.
            While SQLread.Read
                N_Pers = SQLread(0).ToString
                Sexe_Pers = SQLread(1).ToString
                mat_pers = SQLread(2).ToString
                Serv_Pers = SQLread(3).ToString
                If My.Settings.multi_cmp_mode = True Then
                    Cod_Soc = SQLread(4).ToString
                End If
            End While
            ' The reader is closed before the same command object is reused for the insert further
            ' down.
            SQLread.Close()
            mycommand.Parameters.Clear()
            ' Row layout used by every later index: 0 COD_SOC, 1 mat_pers, 2 typed ID, 3 name, 4
            ' service, 5 date, 6 time, 7 punch point, 8 an empty cell later coloured with the
            ' insert result.
            With lvLogs
                If My.Settings.multi_cmp_mode = False Then
                    .Items.Add(ListDevicesConnection.Items(0).SubItems(7).Text)
                Else
                    .Items.Add(Cod_Soc)
                End If

                With .Items(.Items.Count - 1).SubItems
                    .Add(mat_pers)
                    .Add(TxtID.Text)
                    .Add(N_Pers)
                    .Add(Serv_Pers)
                    ' Day and month are zero-padded, so day 5 of month 3 gives "05/03/" followed
                    ' by the four-digit year.
                    .Add(Today.Day.ToString("00") & "/" & Today.Month.ToString("00") & "/" & Today.Year.ToString)
                    ' Seconds are dropped; 9:07 becomes "09:07".
                    .Add(TimeOfDay.Hour.ToString("00") & ":" & TimeOfDay.Minute.ToString("00"))
                    .Add(ListDevicesConnection.Items(0).SubItems(2).Text)
                    .Add("")
                End With
            End With
            'SCROLL TO THE BOTTOM
            If lvLogs.Items.Count <> 0 Then
                ' Column 7 was just filled from the same device cell, so this test holds and the
                ' colour is applied.
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    ' Subitem 6 must hold at least nine digits read as three 3-digit parts:
                    ' "255128000" gives red 255, green 128, blue 0. Shorter or non-numeric text
                    ' makes CInt or Substring throw.
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(6, 3)))
                End If

            End If
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

            ' Only the previous row's name cell is reset to white, so only the newest name stays
            ' SkyBlue. Earlier rows were already reset when they were the previous row.
            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White

            End If
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue

            ' A new Font object is created on each punch.
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            ' Every row is restyled on every punch: even-numbered columns get a gray band.
            ' UseItemStyleForSubItems must be False for per-cell BackColor to show. The count is
            ' never zero here, since a row was just added.
            If lvLogs.Items.Count <> 0 Then
                For Each l As ListViewItem In lvLogs.Items
                    l.UseItemStyleForSubItems = False

                    l.SubItems(0).BackColor = Color.Gainsboro
                    l.SubItems(2).BackColor = Color.Gainsboro
                    l.SubItems(4).BackColor = Color.Gainsboro
                    l.SubItems(6).BackColor = Color.Gainsboro

                Next
            End If

            PnlRealTime.BackgroundImage = Nothing
            TxtLbl.Show()
            ' Both the words and the single letters are accepted. ImageIndex 0, 1 and 2 select
            ' entries in lvLogs' image list in the same order as the pictures.
            If Sexe_Pers = "Homme" Or Sexe_Pers = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Color.Blue
                TxtLbl.Text = N_Pers
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf Sexe_Pers = "Femme" Or Sexe_Pers = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Color.Red
                TxtLbl.Text = N_Pers
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Color.Black
                TxtLbl.Text = "Personnel inconnu"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2


            End If
            ' The dd/MM/yyyy text goes through VB's implicit String-to-Date conversion, which
            ' follows the current culture. A conversion failure lands in the Catch and marks the
            ' row Salmon, as a failed insert does.
            Dim JourPointage As Date
            Dim S_Jour As Integer
            Try
                JourPointage = lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text
                ' The year is concatenated with the day of the year padded to three digits, then
                ' stored as an Integer; day 45 becomes the year's digits followed by "045".
                S_Jour = JourPointage.Year & JourPointage.DayOfYear.ToString.PadLeft(3, "0")
                With mycommand
                    .Connection = sqlcon
                    .Parameters.Clear()
                    ' Values come from the new lvLogs row (columns 0, 2, 5, 6, 7) in placeholder
                    ' order, plus S_Jour; the last column is always the literal 'V'.
                    .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'V')"
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(0).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(2).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(5).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(6).Text)
                    .Parameters.AddWithValue("?", lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text)
                    .Parameters.AddWithValue("?", CStr(S_Jour))
                    .ExecuteNonQuery()
                End With
                ' Column 8 records the outcome: DarkSeaGreen when the insert ran, Salmon on any
                ' exception.
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
            End Try
            mycommand.Parameters.Clear()

        ElseIf My.Settings.plat_form = 1 Then
            lbRTShow.Items.Add("RTEvent OnAttTrasactionEx Has been Triggered,Verified OK")
            lbRTShow.Items.Add("...UserID:")
            lbRTShow.Items.Add("...isInvalid:")
            lbRTShow.Items.Add("...attState:")
            lbRTShow.Items.Add("...VerifyMethod:")
            lbRTShow.Items.Add("...Workcode:")
            lbRTShow.Items.Add("...Date:")
            lbRTShow.Items.Add("...Time:")
            Product_Activation()
            If ClassCon.BlCheck Then
                Return
            End If
            Dim NOM_Pers As String = Nothing
            Dim Sexe_Pers As String = Nothing
            Dim Serv_Pers As String = Nothing
            With ORAcommand
                .Connection = sqlORA
                .Parameters.Clear()
                ' Name and first name are joined with a space; the service label comes from a
                ' correlated subquery on COD_SOC and COD_SRV.
                .CommandText = "select NOM_PERS||' '||PRN_PERS NOM_PERS" & ",SEX_PERS," & "(select LIB_SRV from SERVICE where PERSONNEL.COD_SOC=SERVICE.COD_SOC and PERSONNEL.COD_SRV=SERVICE.COD_SRV) as SRV from PERSONNEL where COD_SOC=:cod_soc and MAT_PERS =:mat_pers"
                .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                ' The ID is left-padded with zeros to matricule_length; "42" with length 6 becomes
                ' "000042".
                .Parameters.AddWithValue("mat_pers", TxtID.Text.PadLeft(My.Settings.matricule_length, "0"))
            End With

            SQLReadORA = ORAcommand.ExecuteReader
            While SQLReadORA.Read
                NOM_Pers = SQLReadORA(0).ToString
                Sexe_Pers = SQLReadORA(1).ToString
                Serv_Pers = SQLReadORA(2).ToString
            End While
            SQLReadORA.Close()
            ORAcommand.Parameters.Clear()
            With lvLogs
                ' Column 0 always takes the first device's COD_SOC here, and column 1 holds the
                ' padded ID instead of a looked-up mat_pers.
                .Items.Add(ListDevicesConnection.Items(0).SubItems(7).Text)
                With .Items(.Items.Count - 1).SubItems
                    .Add(TxtID.Text.PadLeft(My.Settings.matricule_length, "0"))
                    .Add(TxtID.Text)
                    .Add(NOM_Pers)

                    .Add(Serv_Pers)
                    .Add(Today.Day.ToString("00") & "/" & Today.Month.ToString("00") & "/" & Today.Year.ToString)
                    .Add(TimeOfDay.Hour.ToString("00") & ":" & TimeOfDay.Minute.ToString("00"))
                    .Add(ListDevicesConnection.Items(0).SubItems(2).Text)
                    .Add("")
                End With
            End With
            'SCROLL TO THE BOTTOM
            If lvLogs.Items.Count <> 0 Then
                If lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).Text = ListDevicesConnection.Items(0).SubItems(2).Text Then
                    lvLogs.Items(lvLogs.Items.Count - 1).UseItemStyleForSubItems = False
                    lvLogs.Items(lvLogs.Items.Count - 1).SubItems(7).BackColor = Color.FromArgb(CInt(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(0, 3)), CInt(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(3, 3)), CInt(ListDevicesConnection.Items(0).SubItems(6).Text.Substring(6, 3)))

                End If

            End If
            lvLogs.Items(lvLogs.Items.Count - 1).EnsureVisible()

            If lvLogs.Items.Count >= 2 Then
                lvLogs.Items(lvLogs.Items.Count - 2).SubItems(3).BackColor = Color.White

            End If
            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).BackColor = Color.SkyBlue

            lvLogs.Items(lvLogs.Items.Count - 1).SubItems(3).Font = New Font("Tahoma", 8, FontStyle.Bold)

            If lvLogs.Items.Count <> 0 Then
                For Each l As ListViewItem In lvLogs.Items
                    l.UseItemStyleForSubItems = False

                    l.SubItems(0).BackColor = Color.Gainsboro
                    l.SubItems(2).BackColor = Color.Gainsboro
                    l.SubItems(4).BackColor = Color.Gainsboro
                    l.SubItems(6).BackColor = Color.Gainsboro

                Next
            End If

            PnlRealTime.BackgroundImage = Nothing
            TxtLbl.Show()
            ' Only the single letters are recognized on this platform, and the fallback label is
            ' in English.
            If Sexe_Pers = "M" Then
                PicPers.Image = My.Resources.male96
                TxtLbl.ForeColor = Color.Blue
                TxtLbl.Text = NOM_Pers
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 0
            ElseIf Sexe_Pers = "F" Then
                PicPers.Image = My.Resources.femelle96
                TxtLbl.ForeColor = Color.Red
                TxtLbl.Text = NOM_Pers
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 1
            Else
                PicPers.Image = My.Resources.anonymous96
                TxtLbl.ForeColor = Color.Black
                TxtLbl.Text = "Unknown person"
                lvLogs.Items(lvLogs.Items.Count - 1).ImageIndex = 2
            End If

            Try
                With ORAcommand
                    .Connection = sqlORA
                    .Parameters.Clear()
                    ' REF and IND are fixed to '0'. No day-of-year code is sent on this platform.
                    .CommandText = "Insert into POINT_BRUT(COD_SOC,NUM_CARTE,JOUR,HEURE,NUM_POINT,REF,IND)values(:cod_soc,:num_carte,:jour,:heure,:num_point,'0','0')"
                    .Parameters.AddWithValue("cod_soc", ListDevicesConnection.Items(0).SubItems(7).Text)
                    .Parameters.AddWithValue("num_carte", TxtID.Text.PadLeft(My.Settings.matricule_length, "0"))
                    ' JOUR and HEURE are rebuilt from the clock in the same formats as columns 5
                    ' and 6, not read back from the row.
                    .Parameters.AddWithValue("jour", Today.Day.ToString("00") & "/" & Today.Month.ToString("00") & "/" & Today.Year.ToString)
                    .Parameters.AddWithValue("heure", TimeOfDay.Hour.ToString("00") & ":" & TimeOfDay.Minute.ToString("00"))
                    .Parameters.AddWithValue("num_point", ListDevicesConnection.Items(0).SubItems(2).Text)
                    .ExecuteNonQuery()
                End With
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.DarkSeaGreen
            Catch ex As Exception
                lvLogs.Items(lvLogs.Items.Count - 1).SubItems(8).BackColor = Color.Salmon
            End Try
            ORAcommand.Parameters.Clear()


        ElseIf My.Settings.plat_form = 2 Then


        End If
    End Sub


    ''' <summary>
    ''' Enter runs the click logic only while BtnTest is enabled, so the same gate TxtID_TextChanged
    ''' sets applies. The handler ignores sender and e, so Nothing is passed.
    ''' </summary>
    Private Sub TxtID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtID.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                If BtnTest.Enabled = True Then
                    BtnTest_Click(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every change to TxtID and decides whether BtnTest can fire. On platform 0 it runs a
    ''' count query per keystroke; on platform 1 it only checks that the box is not empty.
    ''' </summary>
    Private Sub TxtID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtID.TextChanged

        If My.Settings.plat_form = 0 Then
            ' In VB, a string compared with Nothing equals it when empty, so clearing the box
            ' hides PnlCheck.
            If TxtID.Text = Nothing Then
                PnlCheck.Hide()
            Else
                PnlCheck.Show()
            End If
            Dim C_Staff As Integer = 0
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                If My.Settings.multi_cmp_mode = False Then
                    ' Only persons with activ_prv 'Oui' are counted. In single-company mode the
                    ' company comes from LblCompany.Tag, converted to a string (Nothing gives an
                    ' empty string).
                    .CommandText = "select count('x') from TblPersonnel where enroll_id=?" & " and activ_prv='" & "Oui" & "'" & " and cod_soc=?"
                    .Parameters.AddWithValue("?", TxtID.Text)
                    .Parameters.AddWithValue("?", Convert.ToString(LblCompany.Tag))
                Else
                    .CommandText = "select count('x') from TblPersonnel where enroll_id=?" & " and activ_prv='" & "Oui" & "'"
                    .Parameters.AddWithValue("?", TxtID.Text)
                End If
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                ' A count query returns one row, so the loop assigns once.
                C_Staff = CInt(SQLread(0))
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
            ' The Integer is compared with the string "0", which VB converts to a number, so this
            ' is a numeric test for at least one match.
            If C_Staff > "0" Then
                PnlCheck.BackColor = Color.Green
                BtnTest.Enabled = True
            Else
                PnlCheck.BackColor = Color.Red
                BtnTest.Enabled = False
            End If

        ElseIf My.Settings.plat_form = 1 Then
            ' No database check is made here; any non-empty ID enables the button.
            If TxtID.Text = Nothing Then
                BtnTest.Enabled = False
            Else
                BtnTest.Enabled = True
            End If

        ElseIf My.Settings.plat_form = 2 Then

        End If
    End Sub

    ''' <summary>
    ''' Character 1 is what Ctrl+A produces in a TextBox, so it selects the whole ID.
    ''' </summary>
    Private Sub TxtID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtID.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            DirectCast(sender, TextBox).SelectAll()
            e.Handled = True
        End If
        Dim Cde As Short = Asc(e.KeyChar)
        ' InStr returns 0 when the character is missing from the allowed set, so every key except
        ' digits and Backspace is swallowed, including the Ctrl+A character after its selection
        ' has run.
        If InStr("0123456789" & ControlChars.Back, Chr(Cde)) = 0 Then e.Handled = True
    End Sub



End Class
