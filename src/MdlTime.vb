''' <summary>
''' Formats a duration in seconds as an hh:mm:ss string.
''' </summary>
Module MdlTime
    'Function Convert TimeValue(Seconds) To hh:mm:ss
    Public Function GetTime(ByVal Time As Double) As String
        Dim Secondes As Integer
        Dim Minutes As Integer
        Dim Heures As Integer
        Secondes = Time Mod 60
        ' For example, 3725 gives seconds 5, minutes (3720/60) Mod 60 = 2 and hours 1, so the
        ' result is 01:02:05.
        Minutes = (Time - Secondes) / 60 Mod 60
        Heures = (Time - (Secondes + Minutes * 60)) / 3600
        Return Format(Heures, "00") & ":" & Format(Minutes, "00") & ":" & Format(Secondes, "00")
    End Function
End Module
