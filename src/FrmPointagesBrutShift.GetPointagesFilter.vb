' Adds one private, parameterless method to the form; calling it changes no state.
Imports System.Data.OracleClient
Partial Public Class FrmPointagesBrutShift
    Inherits System.Windows.Forms.Form

    Private Sub Get_Pointages_Filter()

    End Sub

End Class
