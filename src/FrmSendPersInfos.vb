' Lists personnel rows from the V_PERS table, lets the user narrow them with a typed filter, and
' passes a send request to one of twenty numbered senders on MainMenu. Choosing a field in
' CmbSearchBy stores that field's column name in the combo's Tag, and TxtSearch_TextChanged reads
' that Tag to build a LIKE filter on V_PERSBindingSource. Load and the refresh button both refill
' the table and clear the search state. A timer repaints the title label with a turning gradient.
' The navigator's count text decides whether the send button is enabled.
Imports System.Drawing.Drawing2D
Imports System.Text.RegularExpressions

Public Class FrmSendPersInfos

    ''' <summary>
    ''' Refills before clearing the search controls, so the grid starts unfiltered whatever the
    ''' designer left in the combo or text box.
    ''' </summary>
    Private Sub FrmSendPersInfos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Data()
        Me.TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub

    ''' <summary>
    ''' The filter is dropped before the fill, so every fetched row is visible afterwards; this is
    ''' also how an emptied search box undoes a filter.
    ''' </summary>
    Private Sub Load_Data()
        V_PERSBindingSource.Filter = Nothing
        V_PERSTableAdapter.Fill(EnrollPntDataSet.V_PERS)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Try
            ' In VB a String compared with Nothing equals the empty string, so both an empty and a
            ' null text take the Else branch and reload everything.
            If Me.TxtSearch.Text <> Nothing Then
                Dim chaine As String = TxtSearch.Text
                ' The inner replace wraps each [, ], * and % in brackets so the DataView LIKE
                ' matches them literally, and the outer one doubles single quotes so the text
                ' stays inside the quoted literal. For example, "50%" becomes "50[%]" and "O'Neil"
                ' becomes "O''Neil".
                Dim Resultat As String = Regex.Replace(Regex.Replace(chaine, "[\[\]\*%]", "[$0]"), "'", "''")
                ' The check is on the combo's text, but the column name comes from Tag, which only
                ' CmbSearchBy_SelectedIndexChanged sets. With no field chosen, the message box
                ' reappears on every keystroke.
                If CmbSearchBy.Text <> Nothing Then
                    If Me.StartWithRadioButton.Checked = True Then
                        ' Example: Tag "nom_pers" and text "Ben" give the filter nom_pers like
                        ' 'Ben%'.
                        V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '" & Resultat & "%'"
                    ElseIf Me.ContainsRadioButton.Checked = True Then
                        ' With Tag "nom_pers" and text "Ben", this gives nom_pers like '%Ben%',
                        ' which matches "Ben" anywhere in the value.
                        V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '%" & Resultat & "%'"
                    ElseIf Me.ContainsExactRadioButton.Checked = True Then
                        ' No wildcard is added, so only values equal to the escaped text pass. If
                        ' no radio button is checked, the previous filter is left as it was.
                        V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '" & Resultat & "'"
                    ElseIf Me.EndWithRadioButton.Checked = True Then
                        ' With Tag "nom_pers" and text "Ben", this gives nom_pers like '%Ben',
                        ' which matches only values ending in "Ben".
                        V_PERSBindingSource.Filter = CmbSearchBy.Tag & " like '%" & Resultat & "'"
                    End If
                Else
                    MessageBox.Show("Sélectionner un champ de recherche", "Personnels", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Load_Data()
            End If
        Catch ex As Exception
            ' A filter the DataView rejects raises an exception here. The user sees the message,
            ' and the binding source keeps its earlier filter.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the combo index to a column name in V_PERS, so the order of the combo's items must
    ''' match these cases. Every case resets the mode to Contains and enables three of the radio
    ''' buttons, leaving ContainsExactRadioButton's Enabled state untouched. An index outside 0 to
    ''' 17, such as -1, leaves Tag unchanged. Changing the mode here does not reapply the filter
    ''' until the text changes.
    ''' </summary>
    Private Sub CmbSearchBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSearchBy.SelectedIndexChanged
        Select Case CmbSearchBy.SelectedIndex
            Case 0
                CmbSearchBy.Tag = "cod_soc"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 1
                CmbSearchBy.Tag = "Lib_Soc"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 2
                CmbSearchBy.Tag = "mat_pers"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 3
                CmbSearchBy.Tag = "enroll_id"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 4
                CmbSearchBy.Tag = "nom_pers"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 5
                CmbSearchBy.Tag = "sexe"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 6
                CmbSearchBy.Tag = "cin"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 7
                CmbSearchBy.Tag = "num_carte"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 8
                CmbSearchBy.Tag = "cod_dep"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 9
                CmbSearchBy.Tag = "lib_dep"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 10
                CmbSearchBy.Tag = "cod_srv"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 11
                CmbSearchBy.Tag = "lib_srv"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 12
                CmbSearchBy.Tag = "COD_SHIFT"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 13
                CmbSearchBy.Tag = "LIB_SHIFT"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 14
                CmbSearchBy.Tag = "DAYOFF"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 15
                CmbSearchBy.Tag = "cod_prv"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 16
                CmbSearchBy.Tag = "lib_prv"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
            Case 17
                CmbSearchBy.Tag = "activ_prv"
                Me.ContainsRadioButton.Checked = True
                Me.StartWithRadioButton.Enabled = True
                Me.ContainsRadioButton.Enabled = True
                Me.EndWithRadioButton.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' If the search box held text, clearing it raises TextChanged, and that handler sees empty
    ''' text and calls Load_Data a second time.
    ''' </summary>
    Private Sub CmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRefresh.Click
        Load_Data()
        Me.TxtSearch.Text = Nothing
        CmbSearchBy.Tag = Nothing
        CmbSearchBy.Text = Nothing
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refresh paints the label at once with the current angle, and only then does the angle
    ''' advance by one. Each tick therefore draws the gradient one degree further than the last.
    ''' </summary>
    Private Sub AnimationPendu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAffichage.Tick
        EtiPendu.Refresh()
        ClassCon.GradientAngle += 1
    End Sub

    Private Sub Rafraichisement(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles EtiPendu.Paint
        ' The brush spans the whole label, and RotateTransform turns its gradient by GradientAngle
        ' degrees, which produces the rotation driven by the timer.
        Dim RectDeg As New Rectangle(0, 0, EtiPendu.Width, EtiPendu.Height)
        Using degrade As New LinearGradientBrush(RectDeg, Color.White, Color.Red, LinearGradientMode.Vertical)
            degrade.RotateTransform(ClassCon.GradientAngle)
            Using PoliceTitre As New Font("Calibri", 38, FontStyle.Bold)
                e.Graphics.DrawString("Personnels", PoliceTitre, degrade, 0, 0)
            End Using
        End Using
        e.Graphics.RotateTransform(-90)
    End Sub

    ''' <summary>
    ''' The navigator shows its count as "de N", so "de 0" means the binding source holds no rows,
    ''' for example after a filter that matches nothing. Sending is disabled in that state.
    ''' </summary>
    Private Sub BindingNavigatorCountItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorCountItem.TextChanged
        If BindingNavigatorCountItem.Text = "de 0" Then
            CmdSendPersInfos.Enabled = False
        Else
            CmdSendPersInfos.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, just as the exit button does.
    ''' </summary>
    Private Sub FrmSendPersInfos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' A single handler serves both activation and deactivation, and the empty Catch keeps a
    ''' failure of the memory routine from interrupting a window switch.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmdSendPersInfos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSendPersInfos.Click
        ' CheckDevice is compared as text "1" to "20", and "1" maps to the unsuffixed sender. Any
        ' other value sends nothing and shows no message.
        If MainMenu.CheckDevice = "1" Then
            ' The sender methods take no arguments, so neither the filtered rows nor the current
            ' selection are passed from this form.
            MainMenu.Send_Pers_Infos()
        ElseIf MainMenu.CheckDevice = "2" Then
            MainMenu.Send_Pers_Infos2()
        ElseIf MainMenu.CheckDevice = "3" Then
            MainMenu.Send_Pers_Infos3()
        ElseIf MainMenu.CheckDevice = "4" Then
            MainMenu.Send_Pers_Infos4()
        ElseIf MainMenu.CheckDevice = "5" Then
            MainMenu.Send_Pers_Infos5()
        ElseIf MainMenu.CheckDevice = "6" Then
            MainMenu.Send_Pers_Infos6()
        ElseIf MainMenu.CheckDevice = "7" Then
            MainMenu.Send_Pers_Infos7()
        ElseIf MainMenu.CheckDevice = "8" Then
            MainMenu.Send_Pers_Infos8()
        ElseIf MainMenu.CheckDevice = "9" Then
            MainMenu.Send_Pers_Infos9()
        ElseIf MainMenu.CheckDevice = "10" Then
            MainMenu.Send_Pers_Infos10()
        ElseIf MainMenu.CheckDevice = "11" Then
            MainMenu.Send_Pers_Infos11()
        ElseIf MainMenu.CheckDevice = "12" Then
            MainMenu.Send_Pers_Infos12()
        ElseIf MainMenu.CheckDevice = "13" Then
            MainMenu.Send_Pers_Infos13()
        ElseIf MainMenu.CheckDevice = "14" Then
            MainMenu.Send_Pers_Infos14()
        ElseIf MainMenu.CheckDevice = "15" Then
            MainMenu.Send_Pers_Infos15()
        ElseIf MainMenu.CheckDevice = "16" Then
            MainMenu.Send_Pers_Infos16()
        ElseIf MainMenu.CheckDevice = "17" Then
            MainMenu.Send_Pers_Infos17()
        ElseIf MainMenu.CheckDevice = "18" Then
            MainMenu.Send_Pers_Infos18()
        ElseIf MainMenu.CheckDevice = "19" Then
            MainMenu.Send_Pers_Infos19()
        ElseIf MainMenu.CheckDevice = "20" Then
            MainMenu.Send_Pers_Infos20()
        End If
    End Sub

End Class
