' Designer part of the form class, whose constructor builds the controls, whose Dispose frees the
' component container before the base form, and which declares date fields shared across the
' class.
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTest
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even when releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim ShiftDate As Date
    ''' <summary>
    ''' In VB.NET, all four names take the Date type, each starting at its default value until
    ''' assigned.
    ''' </summary>
    Dim DebEnt1, FinEnt1, DebSrt1, FinSrt1 As Date
    Dim DebEnt2, FinEnt2, DebSrt2, FinSrt2 As Date

End Class
