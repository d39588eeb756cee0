' A four-function calculator form that can work in binary, octal, decimal or hexadecimal. Digits
' and operators come from buttons or the keyboard and build a number in txtDISPLAY. Each operator
' press passes that number to faireOperation, which applies the pending operator to currentRESULT
' strictly left to right, with no precedence. mmode holds the base (0 binary, 1 octal, 2 decimal,
' 3 hexadecimal); doConvert turns non-decimal text into decimal before the arithmetic and back
' afterwards, and activation with desactivation enable only the keys valid in that base. The flags
' [OPERATOR], POINT and START are shared by every input path, and the skin and base choices are
' saved in My.Settings and restored on load.
Imports System.Math
Public Class calculatrices
    Inherits System.Windows.Forms.Form

#Region "Codes Methodes Secondaire"
    ''' <summary>
    ''' When True, faireOperation appends each step to history and each "=" result to allresult; the
    ''' extra-function buttons turn it off around their internal "=" so those steps go unrecorded.
    ''' </summary>
    Private historyop As Boolean = True
    Private Const cEGAL As Integer = 0
    Private Const cMULT As Integer = 1
    Private Const cADD As Integer = 2
    Private Const cMOINS As Integer = 3
    Private Const cDIV As Integer = 4
    ''' <summary>
    ''' True after an operator, at start-up or after clearing, so the next digit replaces the
    ''' display instead of being appended.
    ''' </summary>
    Private [OPERATOR] As Boolean
    ''' <summary>
    ''' True means no decimal comma may be added, either because the number already has one or
    ''' because no digit has been typed yet.
    ''' </summary>
    Private POINT As Boolean
    Private currentRESULT As Double
    ''' <summary>
    ''' The operator waiting for its right operand; it is applied when the next operator arrives,
    ''' then replaced by that operator.
    ''' </summary>
    Private currentOperation As Byte
    ''' <summary>
    ''' True means the next operator takes the display as the first operand instead of combining it
    ''' with currentRESULT.
    ''' </summary>
    Private START As Boolean = True
    ''' <summary>
    ''' One entry per operator press, built as base, value and operator code separated by "-" and
    ''' ending in "/". Str puts a leading space before non-negative numbers, so pressing + on 5 in
    ''' decimal adds " 2-5- 2/".
    ''' </summary>
    Private history As String
    ''' <summary>
    ''' Base of the display: 0 binary, 1 octal, 2 decimal (the start-up value), 3 hexadecimal.
    ''' </summary>
    Private mmode As Byte = 2

    Public Sub New()
        InitializeComponent()
        currentRESULT = 0
        [OPERATOR] = True
        currentOperation = cADD
        txtDISPLAY.Text = "0.00"
        POINT = True
        ' Sets the enabled keys for the start-up base before any setting is loaded.
        Call activation()
    End Sub

    ''' <summary>
    ''' Worked chain: 5 then + loads currentRESULT = 5 through the START branch; 3 then * applies
    ''' the pending + to give 8 and shows it; 2 then = gives 16. After "=", the pending operator is
    ''' cEGAL, so the next operator press starts again from the number then on the display.
    ''' </summary>
    Private Sub faireOperation(ByVal newOP As Byte)
        Dim varTMP As Double
        If txtDISPLAY.Text = "" Then txtDISPLAY.Text = "0"
        ' The logged text is the display as typed, in the current base, before any conversion.
        If historyop Then history = history & Str(mmode) & "-" & txtDISPLAY.Text & "-" & Str(newOP) & "/"
        If mmode <> 2 Then
            varTMP = CType(doConvert(mmode, 2, txtDISPLAY.Text), Double)
        Else
            ' CDbl throws on non-numeric display text. An empty display was set to "0" above.
            varTMP = CDbl(txtDISPLAY.Text)
        End If
        If START Then
            currentRESULT = varTMP
            START = False
            currentOperation = newOP
            ' In this first-operand branch the display is left unchanged and nothing is added to
            ' allresult.
            [OPERATOR] = True
        Else
            Select Case currentOperation
                Case cEGAL
                    currentRESULT = varTMP
                Case cMULT
                    currentRESULT *= varTMP
                Case cDIV
                    Try
                        ' Double division by zero yields Infinity rather than throwing, so the
                        ' explicit throw is what reaches the catch. The catch resets the state
                        ' through effacer and empties history.
                        If varTMP = 0 Then Throw New DivideByZeroException("Division par Zéro interdit")
                        currentRESULT /= varTMP
                    Catch ex As DivideByZeroException
                        MessageBox.Show(ex.Message, "Message erreur", MessageBoxButtons.OK)
                        effacer(Nothing, Nothing)
                        history = ""
                        Exit Sub
                    End Try
                Case cADD
                    currentRESULT += varTMP
                Case cMOINS
                    currentRESULT -= varTMP
            End Select
            If mmode <> 2 Then
                ' Str gives a "." decimal and a leading space, which doConvert trims and cuts at
                ' the ".", so results in other bases are whole numbers. Example: 7 / 2 in binary
                ' shows "11". The result is a Double, so whole numbers up to fifteen digits keep
                ' every digit.
                txtDISPLAY.Text = doConvert(2, mmode, Str(currentRESULT))
                If newOP = cEGAL And historyop Then allresult.Add(txtDISPLAY.Text)
            Else
                ' Decimal results are shown to seven significant digits, as 10 / 3 gives "3,333333".
                txtDISPLAY.Text = CType(CSng(currentRESULT), String)
                If newOP = cEGAL And historyop Then allresult.Add(txtDISPLAY.Text)
            End If
            currentOperation = newOP
            [OPERATOR] = True
            ' Selects the last character of the display.
            txtDISPLAY.Select(txtDISPLAY.Text.Length - 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Clears POINT on the first digit of a new number, which is what lets ajouterPOINT add one
    ''' comma to it.
    ''' </summary>
    Private Sub displayCar(ByVal iDigit As String)
        If [OPERATOR] Then
            txtDISPLAY.Text = iDigit
            [OPERATOR] = False
            POINT = False
        Else
            txtDISPLAY.Text &= iDigit
        End If
    End Sub

    ''' <summary>
    ''' The button caption is the digit, so the letter keys a to e enter hex digits the same way;
    ''' cmdf has its own handler below.
    ''' </summary>
    Private Sub mettreDigit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, cmd2.Click, cmd3.Click, _
cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmda.Click, cmdb.Click, cmdc.Click, cmdd.Click, cmde.Click
        Dim btn As Button = sender
        Call displayCar(btn.Text)
    End Sub

    Private Sub ajouterPOINT(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPOINT.Click
        ' A comma can't start a number or appear twice: it is refused right after an operator or
        ' clear, and after one has already been added.
        If POINT Or [OPERATOR] Then
            Exit Sub
        Else
            POINT = True
        End If
        ' The separator inserted is a comma, the same one the decimal results show, and CDbl in
        ' faireOperation reads it back.
        Call displayCar(",")
    End Sub

    Private Sub mettreOperateur(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDIV.Click, cmdMUL.Click, _
    cmdMOINS.Click, cmdPLUS.Click, cmdEGAL.Click
        Dim newOP As Byte = 255
        Dim btn As Button = sender
        ' GiveOperator returns the Byte default 0, which equals cEGAL, for any text it does not
        ' match.
        Call faireOperation(GiveOperator(btn.Text))
    End Sub

    Private Sub effacer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCLEAR.Click
        txtDISPLAY.Text = ""
        [OPERATOR] = True
        POINT = True
        ' currentRESULT is not reset; START alone makes the next operator overwrite it. history is
        ' kept as well.
        START = True
        txtDISPLAY.Text = "0"
    End Sub

    Private Sub calculatrices_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim btn As String
        Dim btnn As Integer
        ' btn is the upper-cased character, so a typed lowercase hex letter is displayed in upper
        ' case.
        btn = UCase(e.KeyChar)
        btnn = Convert.ToInt32(Char.ToUpper(e.KeyChar))
        ' Code 8 is Backspace. It returns before e.Handled is set, so the key is not marked as
        ' handled.
        If btnn = 8 Then
            backspace()
            Return
        End If
        ' Marks every other key as handled whether or not it is used below.
        e.Handled = True
        ''point décimal'''''''''''''''''''''''''''''''
        If mmode = 2 And btnn = 46 Then Call ajouterPOINT(Nothing, Nothing)

        ''mode operateur'''''''''''''''''''''''''''''''''
        If btnn = 42 Or btnn = 43 Or btnn = 45 Or btnn = 47 Or btnn = 61 Then
            ' 42, 43, 45, 47 and 61 are *, +, -, / and =, the characters GiveOperator maps.
            Call faireOperation(GiveOperator(btn))
        End If
        ''sortant des bits de données''''''''''''''''''''''''
        Select Case mmode
            Case 0
                ' In binary only 0 and 1 are accepted, in octal 0 to 7, in hex 0 to 9 and A to F
                ' (65 to 70 after upper-casing).
                If btnn = 48 Or btnn = 49 Then Call displayCar(btn)
            Case 1
                If (btnn >= 48) And (btnn <= 55) Then Call displayCar(btn)
            Case 2
                If ((btnn >= 48) And (btnn <= 57)) And btnn Then Call displayCar(btn)
            Case 3
                If (btnn >= 48 And btnn <= 57) Or (btnn >= 65 And btnn <= 70) Then Call displayCar(btn)
        End Select
    End Sub

#End Region

    Private Sub backspace()
        Try
            ' On an empty display Remove is given a start of -1 and throws; the empty catch leaves
            ' the display empty.
            txtDISPLAY.Text = txtDISPLAY.Text.Remove(txtDISPLAY.Text.Length - 1, 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub QuiActiver()
        ' Takes the first of the binary, octal, decimal and hex buttons whose Checked is False, in
        ' that order, sets mmode from it, then refreshes which keys are enabled.
        If rbbin.Checked = False Then
            mmode = 0
        ElseIf rbOct.Checked = False Then
            mmode = 1
        ElseIf rbDec.Checked = False Then
            mmode = 2
        ElseIf rbHex.Checked = False Then
            mmode = 3
        End If
        Call activation()
    End Sub

    Private Sub activation()
        Dim C As Control
        ' Everything is enabled first so that moving to a wider base brings back keys a narrower
        ' base had disabled; desactivation then disables the keys that don't belong.
        For Each C In PanelTous.Controls
            C.Enabled = True
        Next
        For Each C In PanelFonction.Controls
            C.Enabled = True
        Next
        cmdPOINT.Enabled = False
        Call desactivation()
    End Sub

    Private Sub desactivation()
        ' Letters a to f are for hex only, the comma for decimal only, and the PanelFonction
        ' controls for decimal only.
        If mmode <> 3 Then
            cmda.Enabled = False
            cmdb.Enabled = False
            cmdc.Enabled = False
            cmdd.Enabled = False
            cmde.Enabled = False
            cmdf.Enabled = False
        End If
        If mmode = 2 Then
            cmdPOINT.Enabled = True
        End If
        If mmode <> 2 Then
            Dim C As Control
            For Each C In PanelFonction.Controls
                C.Enabled = False
            Next
        End If
        ' Octal drops 8 and 9, and binary also drops 2 to 7, so the keys match the digits the
        ' KeyPress handler accepts for each base.
        If mmode <= 1 Then
            cmd9.Enabled = False
            cmd8.Enabled = False
            If mmode = 0 Then
                cmd7.Enabled = False
                cmd6.Enabled = False
                cmd5.Enabled = False
                cmd4.Enabled = False
                cmd3.Enabled = False
                cmd2.Enabled = False
            End If
        End If
    End Sub

    Private Function GiveOperator(ByVal s As String) As Byte
        Select Case s
            Case "-"
                Return cMOINS
            Case "+"
                Return cADD
            Case "*"
                Return cMULT
            Case "/"
                Return cDIV
            Case "="
                Return cEGAL
        End Select
    End Function

    ''' <summary>
    ''' Rewrites s from base anc to base nou (codes as in mmode) through a whole Int64, dropping
    ''' anything after a "." and ignoring surrounding spaces. Examples: (2, 0, " 6") gives "110",
    ''' (3, 2, "FF") gives "255", and (2, 2, s) returns s trimmed and cut. Text after a comma is not
    ''' cut. If a conversion throws, s is returned as it stood at that moment, so a failure in the
    ''' second step returns the decimal intermediate.
    ''' </summary>
    Private Function doConvert(ByVal anc As Byte, ByVal nou As Byte, ByVal s As String) As String
        s = s.Trim(New Char() {" "c})
        Dim commapos As Integer
        Try
            commapos = s.IndexOf(".")
            If commapos <> -1 Then
                s = s.Substring(0, commapos)
            End If
        Catch
        End Try

        Try
            Select Case anc
                Case 0
                    ' The Int64 result is stored back into the String s, so the second step always
                    ' reads decimal text.
                    s = Convert.ToInt64(s, 2)
                Case 1
                    s = Convert.ToInt64(s, 8)
                Case 2
                Case 3
                    s = Convert.ToInt64(s, 16)
            End Select
            Select Case nou
                Case 0
                    s = Convert.ToString(CLng(s), 2)
                Case 1
                    s = Convert.ToString(CLng(s), 8)
                Case 2
                Case 3
                    s = UCase(Convert.ToString(CLng(s), 16))
            End Select
            Return s
        Catch ex As Exception
            Return s
        End Try
    End Function

    ''' <summary>
    ''' c1 colors the form and the option group, c2 the PanelTous controls, c3 the PanelOp and
    ''' PanelFonction controls, and c4 is the text color for all of them.
    ''' </summary>
    Private Sub Skin(ByVal c1 As Color, ByVal c2 As Color, ByVal c3 As Color, ByVal c4 As Color)
        Dim C As Control
        For Each C In PanelTous.Controls
            C.BackColor = c2
            C.ForeColor = c4
        Next
        For Each C In PanelOp.Controls
            C.BackColor = c3
            C.ForeColor = c4
        Next
        For Each C In GBoxOption.Controls
            C.BackColor = c1
            C.ForeColor = c4
        Next
        For Each C In PanelFonction.Controls
            C.BackColor = c3
            C.ForeColor = c4
        Next
        GBoxOption.BackColor = c1
        GBoxOption.ForeColor = c4
        Me.BackColor = c1
    End Sub

#Region "Les Boutons Extras"

    Private Sub cmdcarre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcarre.Click
        historyop = False
        ' The internal "=" finishes any pending operation, so the function acts on the full
        ' result. Example: 3 then x² gives 9. Because the pending operator is then cEGAL, the next
        ' operator press takes that 9 as its first operand.
        faireOperation(GiveOperator("="))
        ' The display text is converted to a number for ^ and the Double result back to text;
        ' currentRESULT is not changed here.
        txtDISPLAY.Text = txtDISPLAY.Text ^ 2
        historyop = True
    End Sub

    Private Sub cmdcube_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcube.Click
        historyop = False
        faireOperation(GiveOperator("="))
        txtDISPLAY.Text = txtDISPLAY.Text ^ 3
        historyop = True
    End Sub

    Private Sub cmdlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdlog.Click
        historyop = False
        faireOperation(GiveOperator("="))
        ' Math.Log10 and Math.Log give NaN for a negative input and negative infinity for zero,
        ' and that text is what the display then shows.
        txtDISPLAY.Text = Log10(CDbl(txtDISPLAY.Text))
        historyop = True
    End Sub

    Private Sub cmdln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdln.Click
        historyop = False
        faireOperation(GiveOperator("="))
        txtDISPLAY.Text = Log(CDbl(txtDISPLAY.Text))
        historyop = True
    End Sub

    Private Sub cmdAbs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdabs.Click
        historyop = False
        faireOperation(GiveOperator("="))
        txtDISPLAY.Text = Abs(CDbl(txtDISPLAY.Text))
        historyop = True
    End Sub

#End Region

#Region "Les Boutons de  Skin"

    ''' <summary>
    ''' Same as mettreDigit for the F key, which desactivation leaves enabled only in hex.
    ''' </summary>
    Private Sub cmdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdf.Click
        Dim btn As Button = sender
        Call displayCar(btn.Text)
    End Sub

    Private Sub MetalToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetalToolStripMenuItem1.Click
        ' The menu items only check the radio button; its CheckedChanged handler applies and saves
        ' the skin.
        MetalRadioButton.Checked = True
    End Sub

    Private Sub SteelBlueToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteelBlueToolStripMenuItem1.Click
        SteelBlueRadioButton.Checked = True
    End Sub

    Private Sub SaharaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaharaToolStripMenuItem1.Click
        SaharaRadioButton.Checked = True
    End Sub

    ''' <summary>
    ''' Internal copy buffer used by the Copy and Paste menu items; the system clipboard is not
    ''' touched.
    ''' </summary>
    Private copyPaste As String

    Private Sub CopierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopierToolStripMenuItem.Click
        copyPaste = txtDISPLAY.Text
    End Sub

    Private Sub CollerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollerToolStripMenuItem.Click
        ' Pasting replaces the display without changing the input flags, so the next digit may
        ' still replace or extend it according to [OPERATOR].
        txtDISPLAY.Text = copyPaste
    End Sub

    Private Sub BinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BinToolStripMenuItem.Click
        rbbin.Checked = True
    End Sub

    Private Sub OctToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OctToolStripMenuItem.Click
        rbOct.Checked = True
    End Sub

    Private Sub DecToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecToolStripMenuItem.Click
        rbDec.Checked = True
    End Sub

    Private Sub HexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HexToolStripMenuItem.Click
        rbHex.Checked = True
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterToolStripMenuItem.Click
        Call BtnExit_Click(Nothing, Nothing)
    End Sub

#End Region

    Private Sub Calculatrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing setting means steel blue for the skin and decimal for the base; those two
        ' handlers store Nothing to match. Checking a button here runs its handler, which applies
        ' the choice and saves it again.
        If My.Settings.skin = Nothing Then
            SteelBlueRadioButton.Checked = True
        ElseIf My.Settings.skin = "metal" Then
            MetalRadioButton.Checked = True
        ElseIf My.Settings.skin = "sahara" Then
            SaharaRadioButton.Checked = True
        End If
        If My.Settings.option_bin_oct_dec_hex = Nothing Then
            rbDec.Checked = True
        ElseIf My.Settings.option_bin_oct_dec_hex = "bin" Then
            rbbin.Checked = True
        ElseIf My.Settings.option_bin_oct_dec_hex = "oct" Then
            rbOct.Checked = True
        ElseIf My.Settings.option_bin_oct_dec_hex = "hex" Then
            rbHex.Checked = True
        End If
    End Sub

#Region " Choix de SKIN "

    ''' <summary>
    ''' These handlers do not test Checked, so they run whenever CheckedChanged is raised, whether
    ''' the button is being checked or unchecked; the same holds for the base handlers below.
    ''' </summary>
    Private Sub MetalRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetalRadioButton.CheckedChanged
        Skin(Color.Gray, Color.DimGray, Color.DimGray, Color.White)
        MetalToolStripMenuItem1.Checked = True
        SteelBlueToolStripMenuItem1.Checked = False
        SaharaToolStripMenuItem1.Checked = False
        GBoxSkin.ForeColor = Color.White
        GBoxOption.ForeColor = Color.White
        MetalRadioButton.ForeColor = Color.White
        SteelBlueRadioButton.ForeColor = Color.White
        SaharaRadioButton.ForeColor = Color.White
        My.Settings.skin = "metal"
        My.Settings.Save()
    End Sub

    Private Sub SteelBlueRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteelBlueRadioButton.CheckedChanged
        Skin(Color.SteelBlue, Color.LightSteelBlue, Color.AliceBlue, Color.Black)
        MetalToolStripMenuItem1.Checked = False
        SteelBlueToolStripMenuItem1.Checked = True
        SaharaToolStripMenuItem1.Checked = False
        GBoxSkin.ForeColor = Color.Black
        GBoxOption.ForeColor = Color.Black
        MetalRadioButton.ForeColor = Color.Black
        SteelBlueRadioButton.ForeColor = Color.Black
        SaharaRadioButton.ForeColor = Color.Black
        My.Settings.skin = Nothing
        My.Settings.Save()
    End Sub

    Private Sub SaharaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaharaRadioButton.CheckedChanged
        Skin(Color.Tan, Color.Wheat, Color.Wheat, Color.Black)
        MetalToolStripMenuItem1.Checked = False
        SteelBlueToolStripMenuItem1.Checked = False
        SaharaToolStripMenuItem1.Checked = True
        GBoxSkin.ForeColor = Color.Black
        GBoxOption.ForeColor = Color.Black
        MetalRadioButton.ForeColor = Color.Black
        SteelBlueRadioButton.ForeColor = Color.Black
        SaharaRadioButton.ForeColor = Color.Black
        My.Settings.skin = "sahara"
        My.Settings.Save()
    End Sub

#End Region

#Region "Choix de base"

    Private Sub rbbin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbbin.CheckedChanged
        ' doConvert must run while mmode still holds the old base; after that mmode changes and
        ' the keys are reset for the new one.
        txtDISPLAY.Text = doConvert(mmode, 0, txtDISPLAY.Text)
        mmode = 0
        Call activation()
        ' Resetting START makes the next operator take the converted display as a new first
        ' operand instead of applying the pending one.
        START = True
        BinToolStripMenuItem.Checked = True
        OctToolStripMenuItem.Checked = False
        DecToolStripMenuItem.Checked = False
        HexToolStripMenuItem.Checked = False
        My.Settings.option_bin_oct_dec_hex = "bin"
        My.Settings.Save()
    End Sub

    Private Sub rbOct_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOct.CheckedChanged
        txtDISPLAY.Text = doConvert(mmode, 1, txtDISPLAY.Text)
        mmode = 1
        Call activation()
        BinToolStripMenuItem.Checked = False
        OctToolStripMenuItem.Checked = True
        DecToolStripMenuItem.Checked = False
        HexToolStripMenuItem.Checked = False
        My.Settings.option_bin_oct_dec_hex = "oct"
        My.Settings.Save()
    End Sub

    Private Sub rbDec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDec.CheckedChanged
        txtDISPLAY.Text = doConvert(mmode, 2, txtDISPLAY.Text)
        mmode = 2
        Call activation()
        BinToolStripMenuItem.Checked = False
        OctToolStripMenuItem.Checked = False
        DecToolStripMenuItem.Checked = True
        HexToolStripMenuItem.Checked = False
        My.Settings.option_bin_oct_dec_hex = Nothing
        My.Settings.Save()
    End Sub

    Private Sub rbHex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHex.CheckedChanged
        txtDISPLAY.Text = doConvert(mmode, 3, txtDISPLAY.Text)
        mmode = 3
        Call activation()
        BinToolStripMenuItem.Checked = False
        OctToolStripMenuItem.Checked = False
        DecToolStripMenuItem.Checked = False
        HexToolStripMenuItem.Checked = True
        My.Settings.option_bin_oct_dec_hex = "hex"
        My.Settings.Save()
    End Sub

#End Region


    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        Select Case Me.txtDISPLAY.Text.Length
            Case 0
            Case 1
                ' Deleting the last character leaves the display empty, which faireOperation reads
                ' as "0".
                Me.txtDISPLAY.Text = Nothing
            Case Else
                Me.txtDISPLAY.Text = txtDISPLAY.Text.Substring(0, txtDISPLAY.Text.Length - 1)
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate, Me.Activated
        Try
            ' Runs each time the form gains or loses activation, and any exception is discarded.
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
