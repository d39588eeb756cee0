' Collects a device's code, name, type, IP address, port, colour and auto-connection options, and
' hands saving to FrmDevice.Action_Save after the user confirms. On load it locks the code field
' in edit mode and looks up the company label in TBLSOCIETE, using the code in LblCodSoc and the
' shared mycommand, sqlcon and SQLread objects. Key filters limit which characters each field
' accepts. Pressing Enter moves focus from code to name, type, IP and port, and then runs the save
' validation. Each required field that fails is flagged with ErrorProvider1 and its mandatory
' marker is hidden. TextChanged handlers clear that flag once the field has text, and closing the
' form resets every flag.
Imports System.Data.OleDb
Imports System.Windows.Forms.LinkLabel

Public Class FrmSaveDevice

    Private Sub FrmSaveDevice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The code field is disabled only when CmdSave.Tag is "EDIT". Any other tag value,
        ' including none, leaves it editable.
        If CmdSave.Tag = "EDIT" Then
            TxtCodDev.Enabled = False
        Else
            TxtCodDev.Enabled = True
        End If
        ' Any exception during the lookup is swallowed, so the form still opens and LblLibSoc
        ' keeps whatever text it had.
        Try
            With mycommand
                .Connection = sqlcon
                .CommandText = "select LIB_SOC from TBLSOCIETE where cod_soc=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@cod_soc", LblCodSoc.Text)
            End With
            SQLread = mycommand.ExecuteReader
            ' The parameters are cleared right after execution, so the shared command carries none
            ' into the next query that uses it.
            mycommand.Parameters.Clear()
            ' If several rows match, the label ends up with the last one read. If no row matches,
            ' the label is not touched.
            While SQLread.Read
                LblLibSoc.Text = SQLread(0).ToString
            End While
            SQLread.Close()
        Catch ex As Exception

        End Try
    End Sub


#Region "BOUTON PRINCIPAL"


    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The values are trimmed, so a field holding only spaces counts as empty in the checks
        ' below.
        Dim COD_DEV As String = Trim(TxtCodDev.Text)
        Dim LIB_DEV As String = Trim(TxtNameDev.Text)
        Dim TYPE_DEV As String
        Dim IP_DEV As String = Trim(TxtIP.Text)
        Dim PORT_DEV As String = Trim(TxtPort.Text)

        ' The checks run in the order code, name, IP, port and stop at the first empty field. Only
        ' one field is flagged per click, and its mandatory marker is hidden while the error icon
        ' shows.
        If COD_DEV = String.Empty Then
            PicMandatoryField1.Hide()
            ErrorProvider1.SetError(TxtCodDev, "Ajouter le code machine")
            TxtCodDev.Focus()
            Return
        End If

        If LIB_DEV = String.Empty Then
            PicMandatoryField2.Hide()
            ErrorProvider1.SetError(TxtNameDev, "Ajouter le libellé")
            TxtNameDev.Focus()
            Return
        End If

        If IP_DEV = String.Empty Then
            PicMandatoryField4.Hide()
            ErrorProvider1.SetError(TxtIP, "Ajouter l'adresse ip")
            TxtIP.Focus()
            Return
        End If

        If PORT_DEV = String.Empty Then
            PicMandatoryField5.Hide()
            ErrorProvider1.SetError(TxtPort, "Ajouter le port")
            TxtPort.Focus()
            Return
        End If

        ' No values are passed to Action_Save. A No answer returns with all input left in place so
        ' the user can correct it.
        If MsgBox("Êtes-vous sûr que vous voulez enregistrer la machine ?", vbQuestion + vbYesNo, "Machines") = vbYes Then
            'Save New Device
            FrmDevice.Action_Save()
        Else
            Return
        End If
    End Sub


#End Region

#Region "BOUTON ANNULER"

    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub

#End Region

#Region "FORM CLOSING - RELOADING"

    ''' <summary>
    ''' This runs on every close path: Cancel, Escape or the window's close box. It clears all
    ''' errors and shows all five markers again, including PicMandatoryField3, which nothing here
    ''' hides, so a reopened form starts unflagged.
    ''' </summary>
    Private Sub FrmSaveDevice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ErrorProvider1.Clear()
        PicMandatoryField1.Show()
        PicMandatoryField2.Show()
        PicMandatoryField3.Show()
        PicMandatoryField4.Show()
        PicMandatoryField5.Show()
    End Sub

#End Region

#Region "NEW DEVICE KEY_DOWN"

    ''' <summary>
    ''' Focus starts on the name field, which stays enabled in edit mode, unlike the code field.
    ''' </summary>
    Private Sub FrmSaveDevice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TxtNameDev.Focus()
    End Sub

    ''' <summary>
    ''' Escape closes through the same FormClosing reset as Cancel.
    ''' </summary>
    Private Sub FrmSaveDevice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
        End Select
    End Sub
#End Region

#Region "VIDER LA MEMOIRE"

    ''' <summary>
    ''' SaveMemory is called on both activation and deactivation. Any error it raises is ignored, so
    ''' switching windows is never interrupted.
    ''' </summary>
    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "LINK PORT"

    Private Sub LinkPort_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPort.LinkClicked
        ' This fills in 4370 as the port, and the user can still edit it afterwards.
        TxtPort.Text = "4370"
    End Sub

#End Region

#Region "TXTCOD DEV PRESS KEY"

    Private Sub TxtCodDev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodDev.KeyPress
        Dim iKeyAscii As Int16
        ' Ctrl+A arrives as character code 1. It selects all the text and is marked handled so it
        ' is not inserted.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
            e.Handled = True
        End If
        iKeyAscii = Asc(e.KeyChar)

        ' Only digits and Backspace pass. For example, typing "A" gives InStr 0, so e.Handled is
        ' set and the key is dropped.
        If InStr("0123456789" & vbBack, Chr(iKeyAscii)) = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "TXT NAME DEV PRESS KEY"

    Private Sub TxtNameDev_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNameDev.KeyPress
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
            e.Handled = True
        End If
    End Sub

#End Region

#Region "TxtIP KEY PRESS"

    Private Sub TxtIP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtIP.KeyPress
        Dim iKeyAscii As Int16
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
            e.Handled = True
        End If
        iKeyAscii = Asc(e.KeyChar)

        If InStr("0123456789." & vbBack, Chr(iKeyAscii)) = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "TxtPort KEY PRESS"

    Private Sub TxtPort_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPort.KeyPress
        Dim iKeyAscii As Int16
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, System.Windows.Forms.TextBox).SelectAll()
            e.Handled = True
        End If
        iKeyAscii = Asc(e.KeyChar)

        ' Only digits are allowed, but the number's size is not checked, so a port such as "99999"
        ' is accepted.
        If InStr("0123456789" & vbBack, Chr(iKeyAscii)) = 0 Then
            e.Handled = True
        End If
    End Sub

#End Region

#Region "KeyDown"

#Region "TxtCodDev KEY DOWN"
    Private Sub TxtCodDev_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodDev.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' In VB, comparing a string to Nothing treats an empty string as equal to it. So
                ' Enter on a blank code flags the field and keeps focus there, and otherwise focus
                ' moves to the name field.
                If TxtCodDev.Text <> Nothing Then
                Else
                    PicMandatoryField1.Hide()
                    ErrorProvider1.SetError(TxtCodDev, "Ajouter le code machine")
                    TxtCodDev.Focus()
                    Return
                End If
                TxtNameDev.Focus()
        End Select
    End Sub
#End Region

#Region "TxtNameDev KEY DOWN"

    Private Sub TxtNameDev_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameDev.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' This test is not trimmed, so a name made only of spaces passes here but is
                ' rejected later by CmdSave_Click.
                If TxtNameDev.Text <> Nothing Then
                Else
                    PicMandatoryField2.Hide()
                    ErrorProvider1.SetError(TxtNameDev, "Ajouter le libellé")
                    TxtNameDev.Focus()
                    Return
                End If
                CmbDeviceType.Focus()
        End Select
    End Sub

#End Region

#Region "cmbDeviceType KEYDOWN"

    ''' <summary>
    ''' The device type has no required check; Enter simply moves on to the IP field.
    ''' </summary>
    Private Sub CmbDeviceType_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbDeviceType.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                TxtIP.Focus()

        End Select

    End Sub
#End Region

#Region "TxtIP KEY DOWN"

    Private Sub TxtIP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtIP.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' An IP of only dots passes here and in the save check, since both test only for
                ' emptiness.
                If TxtIP.Text <> Nothing Then
                Else
                    PicMandatoryField4.Hide()
                    ErrorProvider1.SetError(TxtIP, "Ajouter l'adresse ip")
                    TxtIP.Focus()
                    Return
                End If
                TxtPort.Focus()
        End Select

    End Sub

#End Region

#Region "TxtPort KEY DOWN"

    Private Sub TxtPort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPort.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtPort.Text <> Nothing Then
                Else
                    PicMandatoryField5.Hide()
                    ErrorProvider1.SetError(TxtPort, "Ajouter le port")
                    TxtPort.Focus()
                    Return
                End If
                ' Enter on the last field runs the full save validation and confirmation.
                ' CmdSave_Click ignores its sender and e, so Nothing is safe to pass.
                CmdSave_Click(Nothing, Nothing)
        End Select
    End Sub
#End Region

#End Region

#Region "TXT CHANGED 'CmdSave_Click', 'CmdCancel_Click'"

#Region "TxtCodDev TXT CHANGED"

    Private Sub TxtCodDev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodDev.TextChanged
        ' Emptying the field again does not flag it. Flags are set only by Enter or by the save
        ' check.
        If TxtCodDev.Text <> Nothing Then
            ' Only this control's error is removed; other flagged fields keep theirs.
            ErrorProvider1.SetError(TxtCodDev, "")
            PicMandatoryField1.Show()
        End If
    End Sub

#End Region

#Region "TXTNAME DEV CHANGE"

    Private Sub TxtNameDev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNameDev.TextChanged
        If TxtNameDev.Text <> Nothing Then
            ErrorProvider1.SetError(TxtNameDev, "")
            PicMandatoryField2.Show()
        End If
    End Sub

#End Region

#Region "TXTIP TEXT CHANGED"

    Private Sub TxtIP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIP.TextChanged
        If TxtIP.Text <> Nothing Then
            ErrorProvider1.SetError(TxtIP, "")
            PicMandatoryField4.Show()
        End If
    End Sub

#End Region

#Region "TXT PORT CHANGE"

    Private Sub TxtPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPort.TextChanged
        ' This is the same clearing rule as the other fields, so port errors raised by Enter or
        ' save disappear as soon as a digit is typed.
        If TxtPort.Text <> Nothing Then
            ErrorProvider1.SetError(TxtPort, "")
            PicMandatoryField5.Show()
        End If
    End Sub

#End Region

#End Region

#Region "LINK COLOR"

    Private Sub LinkColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkColor.LinkClicked
        ' Any dialog result other than Cancel applies the chosen colour as LblColor's background,
        ' which then holds the device colour on the form.
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            LblColor.BackColor = ColorDialog1.Color
        End If
    End Sub

#End Region

#Region "LINK SELECT SOC"

    Private Sub LinkSelectSoc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkSelectSoc.LinkClicked
        ' The company picker opens modally, so this form waits until it closes.
        FrmAddCompany.ShowDialog()
    End Sub

#End Region

#Region "AUTO CONNEXION"

    Private Sub AutoConnCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoConnCheckBox.CheckedChanged
        ' Auto log data depends on auto connection. Unticking auto connection disables and unticks
        ' it. Ticking auto connection only re-enables it and leaves it unticked.
        AutoLogDataCheckBox.Enabled = AutoConnCheckBox.Checked
        If AutoConnCheckBox.Checked = False Then AutoLogDataCheckBox.Checked = False
    End Sub

#End Region

End Class
