''' <summary>
''' Closes on Escape, and on every activation or deactivation calls Reduce_RAM_Memory.SaveMemory,
''' ignoring any exception it throws so a focus change never shows an error.
''' </summary>
Public Class FrmCalendar

    Private Sub FrmCalendar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub
End Class
