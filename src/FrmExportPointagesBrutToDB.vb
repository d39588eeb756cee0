Imports System.IO

''' <summary>
''' Contrôle ▸ Transfert des pointages vers base de données (Ctrl+T). Copies the raw clock-ins that
''' the program holds in TblPointages for a company and a period into an attendance database (the
''' .mdb named by str_mdb_att, opened with ClassCon.EstablishConnection_Mdb; the file must exist):
''' each badge becomes a USERINFO row (USERID, Badgenumber) and each clock-in a CHECKINOUT row
''' (USERID, CHECKTIME), the columns MainMenu reads back from such a database. Clock-ins already in
''' the database are not written twice. The two tables are created when the database has none.
''' The Shared members below are also used by FrmExportPointagesBrut.
''' </summary>
Public Class FrmExportPointagesBrutToDB

    ' USERID of each badge already found or added in the attendance database during this run.
    Private Shared UserIds As New Dictionary(Of String, Integer)
    Private Shared NextUserId As Integer

    ''' <summary>
    ''' Opens the attendance database named by str_mdb_att and makes sure it has the USERINFO and
    ''' CHECKINOUT tables. Returns False (after telling the user) when it cannot be used.
    ''' </summary>
    Friend Shared Function Prepare_Mdb() As Boolean
        Try
            If sqlconMdb.State <> ConnectionState.Closed Then sqlconMdb.Close()
            If Not EstablishConnection_Mdb() Then Return False
            If Not Table_Exists("USERINFO") Then
                Execute_Mdb("CREATE TABLE USERINFO (USERID INTEGER, Badgenumber VARCHAR(24))")
            End If
            If Not Table_Exists("CHECKINOUT") Then
                Execute_Mdb("CREATE TABLE CHECKINOUT (USERID INTEGER, CHECKTIME DATETIME)")
            End If
            UserIds.Clear()
            NextUserId = 0
            With mycommandMdb
                .Connection = sqlconMdb
                .Parameters.Clear()
                .CommandText = "select max(USERID) from USERINFO"
                Dim MaxId As Object = .ExecuteScalar()
                If MaxId IsNot Nothing AndAlso Not IsDBNull(MaxId) Then NextUserId = CInt(MaxId)
            End With
            Return True
        Catch ex As Exception
            MsgBox("Base de données inaccessible : " & ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function

    Private Shared Function Table_Exists(ByVal Table As String) As Boolean
        Try
            With mycommandMdb
                .Connection = sqlconMdb
                .Parameters.Clear()
                .CommandText = "select count(*) from " & Table
                .ExecuteScalar()
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Sub Execute_Mdb(ByVal Sql As String)
        With mycommandMdb
            .Connection = sqlconMdb
            .Parameters.Clear()
            .CommandText = Sql
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' USERID of a badge in the attendance database; a USERINFO row is added for a new badge.
    ''' </summary>
    Private Shared Function User_Id(ByVal Badge As String) As Integer
        Dim Id As Integer
        If UserIds.TryGetValue(Badge, Id) Then Return Id
        With mycommandMdb
            .Connection = sqlconMdb
            .CommandText = "select USERID from USERINFO where Badgenumber=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Badgenumber", Badge)
            Dim Found As Object = .ExecuteScalar()
            .Parameters.Clear()
            If Found IsNot Nothing AndAlso Not IsDBNull(Found) Then
                Id = CInt(Found)
            Else
                NextUserId += 1
                Id = NextUserId
                .CommandText = "Insert into USERINFO(USERID,Badgenumber)values(?,?)"
                .Parameters.AddWithValue("@USERID", Id)
                .Parameters.AddWithValue("@Badgenumber", Badge)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End If
        End With
        UserIds(Badge) = Id
        Return Id
    End Function

    ''' <summary>
    ''' Writes one clock-in to CHECKINOUT. Returns False when the same badge already has a clock-in
    ''' at that date and time.
    ''' </summary>
    Friend Shared Function Write_CheckInOut(ByVal Badge As String, ByVal CheckTime As Date) As Boolean
        Dim Id As Integer = User_Id(Badge)
        With mycommandMdb
            .Connection = sqlconMdb
            .CommandText = "select count(*) from CHECKINOUT where USERID=? and CHECKTIME=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@USERID", Id)
            .Parameters.AddWithValue("@CHECKTIME", CheckTime)
            Dim Nbr As Integer = CInt(.ExecuteScalar())
            .Parameters.Clear()
            If Nbr > 0 Then Return False
            .CommandText = "Insert into CHECKINOUT(USERID,CHECKTIME)values(?,?)"
            .Parameters.AddWithValue("@USERID", Id)
            .Parameters.AddWithValue("@CHECKTIME", CheckTime)
            .ExecuteNonQuery()
            .Parameters.Clear()
        End With
        Return True
    End Function

    ''' <summary>Lets the user pick the attendance database; the choice is kept in str_mdb_att.</summary>
    Friend Shared Sub Choose_Mdb(ByVal Txt As TextBox)
        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog
        If Txt.Text <> Nothing Then OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(Txt.Text)
        OpenFileDialog1.Title = "Base de données de pointage"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Fichiers mdb (*.mdb)|*.mdb"
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Txt.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub FrmExportPointagesBrutToDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        If MainMenu.LblCompany.Tag IsNot Nothing Then
            Dim Pos As Integer = TblSocieteBindingSource.Find("cod_soc", MainMenu.LblCompany.Tag)
            If Pos >= 0 Then TblSocieteBindingSource.Position = Pos
        End If
        TxtFilename.Text = My.Settings.str_mdb_att
        DTP1.Value = Today
        DTP2.Value = Today
        ProgressBar1.Value = 0
        LblProgress.Text = "0/0 ligne(s)"
    End Sub

    Private Sub FrmExportPointagesBrutToDB_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbCompany.Enabled = My.Settings.multi_cmp_mode
    End Sub

    Private Sub BtnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFile.Click
        Choose_Mdb(TxtFilename)
    End Sub

    Private Sub TxtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilename.TextChanged
        My.Settings.str_mdb_att = TxtFilename.Text
        My.Settings.Save()
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If TxtFilename.Text = Nothing OrElse Not File.Exists(TxtFilename.Text) Then
            MsgBox("Svp sélectionner un fichier base de données.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        If DTP1.Value.Date > DTP2.Value.Date Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        Dim CodSoc As String = ""
        If TblSocieteBindingSource.Current IsNot Nothing Then CodSoc = Convert.ToString(CType(TblSocieteBindingSource.Current, DataRowView)("cod_soc"))
        Dim Day1 As Integer = DTP1.Value.Year & DTP1.Value.DayOfYear.ToString.PadLeft(3, "0")
        Dim Day2 As Integer = DTP2.Value.Year & DTP2.Value.DayOfYear.ToString.PadLeft(3, "0")

        Me.Cursor = Cursors.WaitCursor
        ' Badge and date-time of each clock-in of the period.
        Dim Rows As New List(Of Object())
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select enroll_id,jour,heure from TblPointages where cod_soc=? and cod_jour>=? and cod_jour<=? order by jour,heure"
                .Parameters.Clear()
                .Parameters.AddWithValue("@cod_soc", CodSoc)
                .Parameters.AddWithValue("@cod_jour1", Day1)
                .Parameters.AddWithValue("@cod_jour2", Day2)
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                Dim CheckTime As Date = CDate(SQLread(1)).Date.Add(CDate(SQLread(2)).TimeOfDay)
                Rows.Add(New Object() {SQLread(0).ToString, CheckTime})
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
        Catch ex As Exception
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
            mycommand.Parameters.Clear()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        If Rows.Count = 0 Then
            MsgBox("Pas de pointages pour cette période", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        If MsgBox("Le nombre des lignes de pointages à transférer est " & Rows.Count & "." & vbCrLf & "Voulez vous continuer le transfert ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        If Not Prepare_Mdb() Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        BtnValider.Enabled = False
        Dim Written As Integer = 0
        Dim Skipped As Integer = 0
        Try
            For i As Integer = 0 To Rows.Count - 1
                If Write_CheckInOut(Rows(i)(0), Rows(i)(1)) Then
                    Written += 1
                Else
                    Skipped += 1
                End If
                ProgressBar1.Value = CInt((i + 1) / Rows.Count * 100)
                LblProgress.Text = (i + 1) & "/" & Rows.Count & " ligne(s)"
                If i Mod 50 = 0 Then Application.DoEvents()
            Next
            Me.Cursor = Cursors.Default
            MessageBox.Show("Transfert terminé : " & Written & " pointage(s) transféré(s), " & Skipped & " déjà existant(s).", "Transfert des pointages", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            mycommandMdb.Parameters.Clear()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        Finally
            sqlconMdb.Close()
            BtnValider.Enabled = True
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

End Class
