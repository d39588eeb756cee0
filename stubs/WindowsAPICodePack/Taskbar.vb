' Stands in for Microsoft.WindowsAPICodePack.Taskbar (the Windows 7 taskbar overlay icon and progress bar), which
' is not available here. There is no taskbar to draw on, so the calls FrmInitialCalendar makes do nothing.
Namespace Global.Microsoft.WindowsAPICodePack.Taskbar

    Public Enum TaskbarProgressBarState
        NoProgress = 0
        Indeterminate = 1
        Normal = 2
        [Error] = 4
        Paused = 8
    End Enum

    Public Class TaskbarManager
        Private Shared ReadOnly _instance As New TaskbarManager

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Instance As TaskbarManager
            Get
                Return _instance
            End Get
        End Property

        Public Sub SetOverlayIcon(icon As System.Drawing.Icon, accessibilityText As String)
        End Sub

        Public Sub SetProgressValue(currentValue As Integer, maximumValue As Integer)
        End Sub

        Public Sub SetProgressState(state As TaskbarProgressBarState)
        End Sub
    End Class

End Namespace
