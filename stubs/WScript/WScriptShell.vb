' Stands in for the Windows Script Host COM server "WScript.Shell" (CreateObject under Mono finds this class of the
' program by its ProgId). Only CreateShortcut is used: the shortcut object takes TargetPath and WindowStyle, and
' Save writes the shortcut file at the given path as a small desktop-entry text file naming the target.
Imports System.Runtime.InteropServices

Namespace Global.WScript

    <ComVisible(True), ProgId("WScript.Shell")>
    Public Class Shell
        Public Function CreateShortcut(pathLink As String) As WshShortcut
            Return New WshShortcut(pathLink)
        End Function
    End Class

    <ComVisible(True)>
    Public Class WshShortcut
        Private ReadOnly _fullName As String

        Friend Sub New(pathLink As String)
            _fullName = pathLink
        End Sub

        Public ReadOnly Property FullName As String
            Get
                Return _fullName
            End Get
        End Property

        Public Property TargetPath As String = ""
        ' 1 normal window, 3 maximized, 7 minimized.
        Public Property WindowStyle As Integer = 1

        Public Sub Save()
            Dim name As String = System.IO.Path.GetFileNameWithoutExtension(_fullName.Replace("\"c, "/"c))
            Dim text As New System.Text.StringBuilder
            text.Append("[Desktop Entry]").Append(vbLf)
            text.Append("Type=Application").Append(vbLf)
            text.Append("Name=").Append(name).Append(vbLf)
            text.Append("Exec=mono """).Append(TargetPath).Append("""").Append(vbLf)
            If TargetPath <> "" Then text.Append("Path=").Append(System.IO.Path.GetDirectoryName(TargetPath.Replace("\"c, "/"c))).Append(vbLf)
            text.Append("TargetPath=").Append(TargetPath).Append(vbLf)
            text.Append("WindowStyle=").Append(WindowStyle).Append(vbLf)
            System.IO.File.WriteAllText(_fullName, text.ToString())
        End Sub
    End Class

End Namespace
