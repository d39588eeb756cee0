''' <summary>
''' Contrôle ▸ Alimentation de la base de données. Feeds the program's database with the clock-ins
''' of an attendance database (the .mdb named by str_mdb_att, tables CHECKINOUT and USERINFO, opened
''' with ClassCon.EstablishConnection_Mdb): every clock-in of the period whose badge (Badgenumber)
''' is the enroll_id of a person of the chosen company is inserted into TblPointages with mouchard
''' 'I' (imported). Clock-ins already there are refused by the table's key and counted as such.
''' The trial check of ClassCon.Product_Activation applies, as for the PNT file import.
''' </summary>
Public Class FrmAlimentationDB

    Private Sub FrmAlimentationDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        If MainMenu.LblCompany.Tag IsNot Nothing Then
            Dim Pos As Integer = TblSocieteBindingSource.Find("cod_soc", MainMenu.LblCompany.Tag)
            If Pos >= 0 Then TblSocieteBindingSource.Position = Pos
        End If
        TxtFilename.Text = My.Settings.str_mdb_att
        DTP1.Value = Today.AddDays(-3)
        DTP2.Value = Today
        ProgressBar1.Value = 0
        LblProgress.Text = "0/0 ligne(s)"
    End Sub

    Private Sub FrmAlimentationDB_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbCompany.Enabled = My.Settings.multi_cmp_mode
    End Sub

    Private Sub BtnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFile.Click
        FrmExportPointagesBrutToDB.Choose_Mdb(TxtFilename)
    End Sub

    Private Sub TxtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFilename.TextChanged
        My.Settings.str_mdb_att = TxtFilename.Text
        My.Settings.Save()
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If TxtFilename.Text = Nothing OrElse Not System.IO.File.Exists(TxtFilename.Text) Then
            MsgBox("Svp sélectionner un fichier base de données.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If
        If DTP1.Value.Date > DTP2.Value.Date Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        Call Product_Activation()
        ' Product_Activation sets BlCheck; when it is True nothing is imported.
        If BlCheck = True Then
            Exit Sub
        End If
        Dim CodSoc As String = ""
        If TblSocieteBindingSource.Current IsNot Nothing Then CodSoc = Convert.ToString(CType(TblSocieteBindingSource.Current, DataRowView)("cod_soc"))

        Me.Cursor = Cursors.WaitCursor
        ' Badges of the company's staff.
        Dim Badges As New Dictionary(Of String, Boolean)
        ' Badge and date-time of each clock-in of the period in the attendance database.
        Dim Rows As New List(Of Object())
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select enroll_id from V_PERS where cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@cod_soc", CodSoc)
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                Badges(SQLread(0).ToString) = True
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()

            If sqlconMdb.State <> ConnectionState.Closed Then sqlconMdb.Close()
            If Not EstablishConnection_Mdb() Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            With mycommandMdb
                .Connection = sqlconMdb
                .CommandText = "select USERINFO.Badgenumber,CHECKINOUT.CHECKTIME from CHECKINOUT,USERINFO where USERINFO.USERID=CHECKINOUT.USERID and CHECKINOUT.CHECKTIME>=? and CHECKINOUT.CHECKTIME<? order by CHECKINOUT.CHECKTIME"
                .Parameters.Clear()
                .Parameters.AddWithValue("@CHECKTIME1", DTP1.Value.Date)
                .Parameters.AddWithValue("@CHECKTIME2", DTP2.Value.Date.AddDays(1))
            End With
            SQLreadMdb = mycommandMdb.ExecuteReader
            While SQLreadMdb.Read
                Rows.Add(New Object() {SQLreadMdb(0).ToString, CDate(SQLreadMdb(1))})
            End While
            SQLreadMdb.Close()
            mycommandMdb.Parameters.Clear()
            sqlconMdb.Close()
        Catch ex As Exception
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
            If SQLreadMdb IsNot Nothing AndAlso Not SQLreadMdb.IsClosed Then SQLreadMdb.Close()
            mycommand.Parameters.Clear()
            mycommandMdb.Parameters.Clear()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        If Rows.Count = 0 Then
            MsgBox("Pas de pointages pour cette période", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        If MsgBox("Le nombre des lignes de pointages dans la base de données est " & Rows.Count & "." & vbCrLf & "Voulez vous continuer l'alimentation ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        BtnValider.Enabled = False
        Dim Written As Integer = 0
        Dim Existing As Integer = 0
        Dim Unknown As Integer = 0
        For i As Integer = 0 To Rows.Count - 1
            Dim Badge As String = Rows(i)(0)
            Dim CheckTime As Date = Rows(i)(1)
            If Not Badges.ContainsKey(Badge) Then
                Unknown += 1
            Else
                Dim CodJour As Integer = CheckTime.Year & CheckTime.DayOfYear.ToString.PadLeft(3, "0")
                Try
                    With mycommand
                        .Connection = sqlcon
                        .CommandText = "Insert into TblPointages(cod_soc,enroll_id,jour,heure,num_point,cod_jour,mouchard)values(?,?,?,?,?,?,'I')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@cod_soc", CodSoc)
                        .Parameters.AddWithValue("@enroll_id", Badge)
                        .Parameters.AddWithValue("@jour", CheckTime.ToShortDateString)
                        .Parameters.AddWithValue("@heure", CheckTime.ToShortTimeString)
                        .Parameters.AddWithValue("@num_point", "0")
                        .Parameters.AddWithValue("@cod_jour", CodJour)
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                    Written += 1
                Catch ex As Exception
                    ' The key (cod_soc, enroll_id, jour, heure, cod_jour) refuses a clock-in
                    ' already in the table.
                    mycommand.Parameters.Clear()
                    Existing += 1
                End Try
            End If
            ProgressBar1.Value = CInt((i + 1) / Rows.Count * 100)
            LblProgress.Text = (i + 1) & "/" & Rows.Count & " ligne(s)"
            If i Mod 50 = 0 Then Application.DoEvents()
        Next
        BtnValider.Enabled = True
        Me.Cursor = Cursors.Default
        MessageBox.Show("Alimentation terminée : " & Written & " pointage(s) ajouté(s), " & Existing & " déjà existant(s), " & Unknown & " badge(s) inconnu(s).", "Alimentation de la base de données", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
