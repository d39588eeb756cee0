' Declares part of the main form's state: designer-held controls (background workers, a button and
' context-menu items) plus private working fields. Most of these fields pair a connection flag
' with a machine number for each of several numbered devices.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Threading

Imports StaffManager.Common_Declarations
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.Drawing.Printing

Imports CloudToolkitN6

Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these workers' events, and assigning a
    ''' new worker to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents BackgroundWorker19 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker20 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerImportMdb As System.ComponentModel.BackgroundWorker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CMSGeneralLogDataFromMdb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSGeneralLogDataDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem

#Region " Variable Declaration "
    ''' <summary>
    ''' Shared, so one value is seen by every MainMenu instance rather than each form keeping its
    ''' own.
    ''' </summary>
    Public Shared CheckDevice As String
    ''' <summary>
    ''' A class-level Dim is Private, so these fields are visible only inside MainMenu, across all
    ''' of its partial declarations.
    ''' </summary>
    Dim intNRStyleAOuvrir As Integer
    Dim intNRStyleAOuvrir2 As Integer
    Dim strPath As String

    Dim sReadLogData As Object
    Private m_SortingColumn As ColumnHeader
    Dim strIdCmp As String
    ''' <summary>
    ''' Typed Integer despite its prefix, so assigning text to it goes through numeric conversion.
    ''' </summary>
    Dim strIdDev As Integer
    Dim strCountDev As Integer
    Dim cinticonyes As Integer
    Dim cinticonno As Integer

    ''' <summary>
    ''' iMachineNumber has no bIsConnected partner here; the paired fields run from 2 through 20.
    ''' </summary>
    Dim iMachineNumber As Integer
    ''' <summary>
    ''' Each flag is typed Object, so any test or use of its value is resolved at run time rather
    ''' than checked at compile time.
    ''' </summary>
    Dim bIsConnected2 As Object
    Dim iMachineNumber2 As Integer
    Dim bIsConnected3 As Object
    Dim iMachineNumber3 As Integer
    Dim bIsConnected4 As Object
    Dim iMachineNumber4 As Integer
    Dim bIsConnected5 As Object
    Dim iMachineNumber5 As Integer
    Dim bIsConnected6 As Object
    Dim iMachineNumber6 As Integer
    Dim bIsConnected7 As Object
    Dim iMachineNumber7 As Integer
    Dim bIsConnected8 As Object
    Dim iMachineNumber8 As Integer
    Dim bIsConnected9 As Object
    Dim iMachineNumber9 As Integer
    Dim bIsConnected10 As Object
    Dim iMachineNumber10 As Integer
    Dim bIsConnected11 As Object
    Dim iMachineNumber11 As Integer
    Dim bIsConnected12 As Object
    Dim iMachineNumber12 As Integer
    Dim bIsConnected13 As Object
    Dim iMachineNumber13 As Integer
    Dim bIsConnected14 As Object
    Dim iMachineNumber14 As Integer
    Dim bIsConnected15 As Object
    Dim iMachineNumber15 As Integer
    Dim bIsConnected16 As Object
    Dim iMachineNumber16 As Integer
    Dim bIsConnected17 As Object
    Dim iMachineNumber17 As Integer
    Dim bIsConnected18 As Object
    Dim iMachineNumber18 As Integer
    Dim bIsConnected19 As Object
    Dim iMachineNumber19 As Integer
    Dim bIsConnected20 As Object
    Dim iMachineNumber20 As Integer

#End Region

End Class
