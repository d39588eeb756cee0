''' <summary>
''' Contrôle ▸ Validation Pointage. Checks the calendar of a company's active staff against their
''' clock-ins (TblPointages) over a period, then writes the result to TblCalendar:
''' a day marked present ("PR") with no clock-in gets the chosen absence reason, and a day carrying
''' that absence reason that does have clock-ins goes back to "PR". Rest days, holidays and other
''' reasons are left as they are. The checked rows of the list are the ones written.
''' List columns: 0 matricule, 1 name, 2 day, 3 clock-in count, 4 current reason, 5 validated
''' reason; the item's Tag holds cod_jour.
''' </summary>
Public Class FrmValidationPnt

    Private Sub FrmValidationPnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TblSocieteTableAdapter.Fill(Me.EnrollPntDataSet.TblSociete)
        Me.TblMotifsTableAdapter.Fill(Me.EnrollPntDataSet.TblMotifs)
        If MainMenu.LblCompany.Tag IsNot Nothing Then
            Dim Pos As Integer = TblSocieteBindingSource.Find("cod_soc", MainMenu.LblCompany.Tag)
            If Pos >= 0 Then TblSocieteBindingSource.Position = Pos
        End If
        ' The first reason that is not presence, rest day or holiday is offered as the absence.
        For i As Integer = 0 To TblMotifsBindingSource.Count - 1
            Dim Cod As String = Convert.ToString(CType(TblMotifsBindingSource(i), DataRowView)("COD_MOTIF"))
            If Cod <> "PR" And Cod <> "RH" And Cod <> "JF" Then
                TblMotifsBindingSource.Position = i
                Exit For
            End If
        Next
        DTP1.Value = New Date(Today.Year, Today.Month, 1)
        DTP2.Value = Today
    End Sub

    Private Sub FrmValidationPnt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbCompany.Enabled = My.Settings.multi_cmp_mode
        If CmbMotif.Items.Count = 0 Then
            BtnCheck.Enabled = False
            MsgBox("Aucun motif d'absence n'est défini", MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub

    Private Function CodSoc() As String
        If TblSocieteBindingSource.Current Is Nothing Then Return ""
        Return Convert.ToString(CType(TblSocieteBindingSource.Current, DataRowView)("cod_soc"))
    End Function

    Private Function CodMotif() As String
        If TblMotifsBindingSource.Current Is Nothing Then Return ""
        Return Convert.ToString(CType(TblMotifsBindingSource.Current, DataRowView)("COD_MOTIF"))
    End Function

    Private Sub BtnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheck.Click
        If DTP1.Value.Date > DTP2.Value.Date Then
            MsgBox("Vérifier la date", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        Dim Absence As String = CodMotif()
        If Absence = "" Or Absence = "PR" Then
            MsgBox("Svp sélectionner un motif d'absence", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        Dim Day1 As Integer = DTP1.Value.Year & DTP1.Value.DayOfYear.ToString.PadLeft(3, "0")
        Dim Day2 As Integer = DTP2.Value.Year & DTP2.Value.DayOfYear.ToString.PadLeft(3, "0")
        Me.Cursor = Cursors.WaitCursor
        LvValidation.Items.Clear()
        BtnValider.Enabled = False
        Try
            ' Number of clock-ins per badge and day over the period.
            Dim Counts As New Dictionary(Of String, Integer)
            With mycommand
                .Connection = sqlcon
                .CommandText = "select enroll_id,cod_jour,count(*) from TblPointages where cod_soc=? and cod_jour>=? and cod_jour<=? group by enroll_id,cod_jour"
                .Parameters.Clear()
                .Parameters.AddWithValue("@cod_soc", CodSoc())
                .Parameters.AddWithValue("@cod_jour1", Day1)
                .Parameters.AddWithValue("@cod_jour2", Day2)
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                Counts(SQLread(0).ToString & "|" & SQLread(1).ToString) = CInt(SQLread(2))
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()

            With mycommand
                .Connection = sqlcon
                .CommandText = "select mat_pers,nom_pers,JOUR,cod_jour,COD_MOTIF,enroll_id from V_CALENDAR where cod_soc=? and cod_jour>=? and cod_jour<=? and activ_prv='Oui' order by nom_pers,cod_jour"
                .Parameters.Clear()
                .Parameters.AddWithValue("@cod_soc", CodSoc())
                .Parameters.AddWithValue("@cod_jour1", Day1)
                .Parameters.AddWithValue("@cod_jour2", Day2)
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                Dim Motif As String = SQLread("COD_MOTIF").ToString
                Dim Nbr As Integer = 0
                Counts.TryGetValue(SQLread("enroll_id").ToString & "|" & SQLread("cod_jour").ToString, Nbr)
                Dim NewMotif As String = Nothing
                If Motif = "PR" And Nbr = 0 Then
                    NewMotif = Absence
                ElseIf Motif = Absence And Nbr > 0 Then
                    NewMotif = "PR"
                End If
                If NewMotif IsNot Nothing Then
                    Dim Itm As ListViewItem = LvValidation.Items.Add(SQLread("mat_pers").ToString)
                    Itm.SubItems.Add(SQLread("nom_pers").ToString)
                    Itm.SubItems.Add(CDate(SQLread("JOUR")).ToShortDateString)
                    Itm.SubItems.Add(Nbr.ToString)
                    Itm.SubItems.Add(Motif)
                    Itm.SubItems.Add(NewMotif)
                    Itm.Tag = SQLread("cod_jour").ToString
                    Itm.Checked = True
                    If NewMotif <> "PR" Then Itm.BackColor = ColorTranslator.FromHtml("#FFC0C0")
                End If
            End While
            SQLread.Close()
            mycommand.Parameters.Clear()
        Catch ex As Exception
            If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
            mycommand.Parameters.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        LblCount.Text = LvValidation.Items.Count & " ligne(s) à valider"
        BtnValider.Enabled = LvValidation.Items.Count > 0
        Me.Cursor = Cursors.Default
        If LvValidation.Items.Count = 0 Then
            MsgBox("Aucune anomalie trouvée pour cette période", MsgBoxStyle.Information, My.Application.Info.Title)
        End If
    End Sub

    Private Sub BtnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValider.Click
        If LvValidation.CheckedItems.Count = 0 Then
            MsgBox("Aucune ligne cochée", MsgBoxStyle.Information, My.Application.Info.Title)
            Exit Sub
        End If
        If MsgBox("Valider " & LvValidation.CheckedItems.Count & " jour(s) ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim Nbr As Integer = 0
        Try
            For Each Itm As ListViewItem In LvValidation.CheckedItems
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "Update TblCalendar set COD_MOTIF=? where cod_soc=? and mat_pers=? and cod_jour=?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@COD_MOTIF", Itm.SubItems(5).Text)
                    .Parameters.AddWithValue("@cod_soc", CodSoc())
                    .Parameters.AddWithValue("@mat_pers", Itm.Text)
                    .Parameters.AddWithValue("@cod_jour", CInt(Itm.Tag))
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                Nbr += 1
            Next
            Me.Cursor = Cursors.Default
            MessageBox.Show(Nbr & " jour(s) validé(s) avec succès", "Validation des pointages", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LvValidation.Items.Clear()
            LblCount.Text = "0 ligne(s)"
            BtnValider.Enabled = False
        Catch ex As Exception
            mycommand.Parameters.Clear()
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub Criteria_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged, DTP2.ValueChanged, CmbCompany.SelectedIndexChanged, CmbMotif.SelectedIndexChanged
        LvValidation.Items.Clear()
        BtnValider.Enabled = False
        LblCount.Text = "0 ligne(s)"
    End Sub

    Private Sub FrmValidationPnt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F5 And BtnCheck.Enabled Then BtnCheck_Click(Nothing, Nothing)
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
