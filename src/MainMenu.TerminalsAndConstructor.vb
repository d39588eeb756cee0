' Gives the main menu form twenty terminal objects from the zkemkeeper library, one per device
' slot, each created by its field initializer when the form is built. The constructor sets twenty
' matching connection flags to False before InitializeComponent builds the controls, so every slot
' starts out disconnected. Dispose frees the designer's component container and then always passes
' on to the base form.
Imports DevComponents.DotNetBar
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports Win32Interop
Imports System.Runtime.InteropServices

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form

    Public axCZKEM1 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM2 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM3 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM4 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM5 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM6 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM7 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM8 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM9 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM10 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM11 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM12 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM13 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM14 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM15 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM16 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM17 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM18 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM19 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    Public axCZKEM20 As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
    ''' <summary>
    ''' Both style counters start at 1, not 0.
    ''' </summary>
    Dim intNRStyleOuvert As Integer = 1
    Dim intNRStyleOuvert2 As Integer = 1
    Dim GetMessageBox As Boolean = False

    ''' <summary>
    ''' Read once, when the form is created, from the running operating system.
    ''' </summary>
    Dim osVer As Version = Environment.OSVersion.Version
    Dim strUSBFile As String = ""

    Dim strWidthNomPers As Integer = 165
    Dim strWidthSrv As Integer = 145
    Dim strLvWidth As Integer = 757

    ''' <summary>
    ''' Declared as Object, so after the constructor it holds a boxed Boolean rather than a typed
    ''' one.
    ''' </summary>
    Dim bIsConnected As Object
    Sub New()
        ' Each flag is cleared before InitializeComponent, so anything that runs while the
        ' controls are built sees every terminal as disconnected.
        bIsConnected = False
        bIsConnected2 = False
        bIsConnected3 = False
        bIsConnected4 = False
        bIsConnected5 = False
        bIsConnected6 = False
        bIsConnected7 = False
        bIsConnected8 = False
        bIsConnected9 = False
        bIsConnected10 = False
        bIsConnected11 = False
        bIsConnected12 = False
        bIsConnected13 = False
        bIsConnected14 = False
        bIsConnected15 = False
        bIsConnected16 = False
        bIsConnected17 = False
        bIsConnected18 = False
        bIsConnected19 = False
        bIsConnected20 = False

        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The managed container is released only on an explicit Dispose, not during
            ' finalization, and only if the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup runs even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
