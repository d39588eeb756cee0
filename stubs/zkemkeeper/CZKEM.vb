' Stand-in for the fingerprint terminals (time clocks) and the COM library "zkemkeeper" the program
' talks to them through. It has only the members the program calls. Each terminal is a plain text
' file, so the program can be used and tested without a device.
'
' WHERE: the folder named by the environment variable STAFFMANAGER_TERMINALS holds one file per
' terminal, named after the address the program connects to, exactly as given, plus ".txt"
' (Connect_Net("192.0.2.10", 4370) opens "192.0.2.10.txt"). Connect_Net fails for an address that has
' no file (and when the variable is not set).
'
' FORMAT: UTF-8 text, one item a line, fields separated by "|". Blank lines and lines starting with
' "#" are comments. Lines that fit none of the forms below are kept as they are and ignored.
'   SerialNumber=<text>    ProductCode=<text>    Vendor=<text>    Platform=<text>    SDKVersion=<text>
'                          what the information getters return (a getter fails when its line is absent)
'   Port=<number>          optional: when present, Connect_Net must give this port
'   DeviceTime=<yyyy-MM-dd HH:mm:ss>   written by SetDeviceTime: when the clock was last set to the PC's time
'   USER|<enroll no.>|<name>|<password>|<privilege>|<enabled 1/0>|<card no.>
'   TEMPLATE|<enroll no.>|<finger index 0-9>|<flag>|<template text>
'   LOG|<enroll no.>|<verify mode>|<in/out mode>|<yyyy-MM-dd HH:mm:ss>|<work code>
'   VOICE|<voice index>|<yyyy-MM-dd HH:mm:ss>          written by PlayVoiceByIndex: a prompt played
' Missing trailing fields read as empty / 0. Enroll numbers are compared as text (trimmed).
' Writes (SSR_SetUserInfo with SetStrCardNumber, SetUserTmpExStr, ClearGLog, ClearAdministrators,
' SetDeviceTime, PlayVoiceByIndex) change the file at once; names and texts lose any "|" or line break.
'
' EVENTS: after RegEvent, while connected and enabled, the file is read every second; each LOG line
' appended since the last look raises OnVerify (when the enroll number is numeric) and then
' OnAttTransactionEx, on the SynchronizationContext that called RegEvent (the UI thread), or on a
' pool thread when there is none. The other events are declared for the program's handlers; a file
' terminal has nothing that raises them.
'
' ERROR CODES (GetLastError): 0 no error (also a read that found nothing); -1 not connected;
' -2 no terminal file for that address (variable unset, address unusable as a file name, or port
' differs from Port=); -3 request not supported or bad argument; -4 the terminal holds no such value
' or user; -5 the file could not be read or written.

Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Globalization

Namespace Global.zkemkeeper

    ''' <summary>The members the program calls through a cast to IZKEM.</summary>
    Public Interface IZKEM
        Function PlayVoiceByIndex(ByVal index As Integer) As Boolean
        Sub GetLastError(ByRef errorCode As Integer)
    End Interface

    ''' <summary>One terminal connection, backed by the terminal's text file.</summary>
    Public Class CZKEM
        Implements IZKEM

        Public Event OnAttTransactionEx(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)
        Public Event OnVerify(ByVal iUserID As Integer)
        Public Event OnFinger()
        Public Event OnFingerFeature(ByVal iScore As Integer)
        Public Event OnDeleteTemplate(ByVal iEnrollNumber As Integer, ByVal iFingerIndex As Integer)
        Public Event OnNewUser(ByVal iEnrollNumber As Integer)
        Public Event OnHIDNum(ByVal iCardNumber As Integer)
        Public Event OnEnrollFingerEx(ByVal sEnrollNumber As String, ByVal iFingerIndex As Integer, ByVal iActionResult As Integer, ByVal iTemplateLength As Integer)
        Public Event OnAlarm(ByVal iAlarmType As Integer, ByVal iEnrollNumber As Integer, ByVal iVerified As Integer)
        Public Event OnDoor(ByVal iEventType As Integer)
        Public Event OnEmptyCard(ByVal iActionResult As Integer)
        Public Event OnWriteCard(ByVal iEnrollNumber As Integer, ByVal iActionResult As Integer, ByVal iLength As Integer)

        Private Const TimeFormat As String = "yyyy-MM-dd HH:mm:ss"

        Private Class ZkUser
            Public Enroll, Name, Password, Card As String
            Public Privilege As Integer
            Public Enabled As Boolean
        End Class

        Private Class ZkLog
            Public Enroll As String
            Public VerifyMode, InOutMode, WorkCode As Integer
            Public Time As Date
        End Class

        Private ReadOnly gate As New Object
        Private terminalPath As String
        Private connected As Boolean
        Private deviceEnabled As Boolean = True
        Private lastError As Integer

        Private userBuffer As List(Of ZkUser)
        Private userPos As Integer
        Private currentUser As ZkUser
        Private pendingCard As String
        Private templateBuffer As Dictionary(Of String, String())
        Private logBuffer As List(Of ZkLog)
        Private logPos As Integer

        Private pollTimer As System.Threading.Timer
        Private eventContext As SynchronizationContext
        Private knownLogCount As Integer

#Region "Connection"

        Public Function Connect_Net(ByVal ipAddress As String, ByVal port As Integer) As Boolean
            Disconnect()
            SyncLock gate
                Dim folder As String = Environment.GetEnvironmentVariable("STAFFMANAGER_TERMINALS")
                Dim name As String = If(ipAddress, "").Trim
                If String.IsNullOrEmpty(folder) OrElse name = "" OrElse name.IndexOfAny(Path.GetInvalidFileNameChars) >= 0 OrElse name.Contains("\") Then
                    lastError = -2 : Return False
                End If
                Dim filePath As String = Path.Combine(folder, name & ".txt")
                If Not File.Exists(filePath) Then lastError = -2 : Return False
                terminalPath = filePath
                Dim lines As List(Of String) = Nothing
                If Not ReadLines(lines) Then terminalPath = Nothing : Return False
                Dim portText As String = Header(lines, "Port")
                If portText IsNot Nothing AndAlso ToInt(portText) <> port Then terminalPath = Nothing : lastError = -2 : Return False
                connected = True
                deviceEnabled = True
                lastError = 0
                Return True
            End SyncLock
        End Function

        Public Sub Disconnect()
            Dim t As System.Threading.Timer
            SyncLock gate
                t = pollTimer
                pollTimer = Nothing
                eventContext = Nothing
                connected = False
                terminalPath = Nothing
                userBuffer = Nothing : currentUser = Nothing : pendingCard = Nothing
                templateBuffer = Nothing : logBuffer = Nothing
            End SyncLock
            If t IsNot Nothing Then t.Dispose()
        End Sub

        ''' <summary>Starts raising the real-time events for records appended to the file from now on.</summary>
        Public Function RegEvent(ByVal machineNumber As Integer, ByVal eventMask As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                knownLogCount = ParseLogs(lines).Count
                eventContext = SynchronizationContext.Current
                If pollTimer Is Nothing Then pollTimer = New System.Threading.Timer(AddressOf Poll, Nothing, 1000, 1000)
                Return True
            End SyncLock
        End Function

        Public Function EnableDevice(ByVal machineNumber As Integer, ByVal enabled As Boolean) As Boolean
            SyncLock gate
                If Not Ready() Then Return False
                deviceEnabled = enabled
                Return True
            End SyncLock
        End Function

        Public Sub GetLastError(ByRef errorCode As Integer) Implements IZKEM.GetLastError
            errorCode = lastError
        End Sub

        ''' <summary>Writes already reach the file; this checks the file is still there and readable.</summary>
        Public Function RefreshData(ByVal machineNumber As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                Return Ready() AndAlso ReadLines(lines)
            End SyncLock
        End Function

#End Region

#Region "Clock-in records"

        Public Function ReadGeneralLogData(ByVal machineNumber As Integer) As Boolean
            Return LoadLogs(Date.MinValue, Date.MaxValue)
        End Function

        ''' <summary>Loads the records from startTime to endTime inclusive, both "yyyy-MM-dd HH:mm:ss".</summary>
        Public Function ReadTimeGLogData(ByVal machineNumber As Integer, ByVal startTime As String, ByVal endTime As String) As Boolean
            Dim t1, t2 As Date
            If Not Date.TryParseExact(startTime, TimeFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, t1) OrElse
               Not Date.TryParseExact(endTime, TimeFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, t2) Then
                lastError = If(connected, -3, -1) : Return False
            End If
            Return LoadLogs(t1, t2)
        End Function

        Public Function SSR_GetGeneralLogData(ByVal machineNumber As Integer, ByRef enrollNumber As String, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer, ByRef workCode As Integer) As Boolean
            SyncLock gate
                Dim r As ZkLog = NextLog(False)
                If r Is Nothing Then Return False
                enrollNumber = r.Enroll : verifyMode = r.VerifyMode : inOutMode = r.InOutMode
                year = r.Time.Year : month = r.Time.Month : day = r.Time.Day
                hour = r.Time.Hour : minute = r.Time.Minute : second = r.Time.Second
                workCode = r.WorkCode
                Return True
            End SyncLock
        End Function

        ''' <summary>The older form with a numeric enroll number: records whose number is not numeric are passed over.</summary>
        Public Function GetGeneralLogData(ByVal machineNumber As Integer, ByRef terminalNumber As Integer, ByRef enrollNumber As Integer, ByRef enrollTerminalNumber As Integer, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer) As Boolean
            SyncLock gate
                Dim r As ZkLog = NextLog(True)
                If r Is Nothing Then Return False
                terminalNumber = machineNumber : enrollTerminalNumber = machineNumber
                enrollNumber = Integer.Parse(r.Enroll, CultureInfo.InvariantCulture)
                verifyMode = r.VerifyMode : inOutMode = r.InOutMode
                year = r.Time.Year : month = r.Time.Month : day = r.Time.Day
                hour = r.Time.Hour : minute = r.Time.Minute
                Return True
            End SyncLock
        End Function

        ''' <summary>Status 6 is the number of clock-in records; no other status is kept.</summary>
        Public Function GetDeviceStatus(ByVal machineNumber As Integer, ByVal status As Integer, ByRef value As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() Then Return False
                If status <> 6 Then lastError = -3 : Return False
                If Not ReadLines(lines) Then Return False
                value = ParseLogs(lines).Count
                Return True
            End SyncLock
        End Function

        Public Function ClearGLog(ByVal machineNumber As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                lines.RemoveAll(Function(l) Kind(l) = "LOG")
                If Not WriteLines(lines) Then Return False
                logBuffer = Nothing
                knownLogCount = 0
                Return True
            End SyncLock
        End Function

        Private Function LoadLogs(ByVal fromTime As Date, ByVal toTime As Date) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                logBuffer = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                logBuffer = ParseLogs(lines).FindAll(Function(r) r.Time >= fromTime AndAlso r.Time <= toTime)
                logPos = 0
                Return logBuffer.Count > 0
            End SyncLock
        End Function

        Private Function NextLog(ByVal numericOnly As Boolean) As ZkLog
            Dim n As Integer
            If Not Ready() Then Return Nothing
            If logBuffer Is Nothing Then Return Nothing
            While logPos < logBuffer.Count
                Dim r As ZkLog = logBuffer(logPos)
                logPos += 1
                If Not numericOnly OrElse Integer.TryParse(r.Enroll, NumberStyles.None, CultureInfo.InvariantCulture, n) Then Return r
            End While
            Return Nothing
        End Function

#End Region

#Region "Users, cards and templates"

        Public Function ReadAllUserID(ByVal machineNumber As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                userBuffer = Nothing : currentUser = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                userBuffer = ParseUsers(lines)
                userPos = 0
                Return True
            End SyncLock
        End Function

        Public Function SSR_GetAllUserInfo(ByVal machineNumber As Integer, ByRef enrollNumber As String, ByRef name As String, ByRef password As String, ByRef privilege As Integer, ByRef enabled As Boolean) As Boolean
            SyncLock gate
                If Not Ready() Then Return False
                If userBuffer Is Nothing OrElse userPos >= userBuffer.Count Then currentUser = Nothing : Return False
                currentUser = userBuffer(userPos)
                userPos += 1
                enrollNumber = currentUser.Enroll : name = currentUser.Name : password = currentUser.Password
                privilege = currentUser.Privilege : enabled = currentUser.Enabled
                Return True
            End SyncLock
        End Function

        ''' <summary>The card number of the user last given by SSR_GetAllUserInfo.</summary>
        Public Function GetStrCardNumber(ByRef cardNumber As String) As Boolean
            SyncLock gate
                If Not Ready() Then Return False
                If currentUser Is Nothing Then lastError = -4 : Return False
                cardNumber = currentUser.Card
                Return True
            End SyncLock
        End Function

        ''' <summary>The card number the next SSR_SetUserInfo gives its user.</summary>
        Public Function SetStrCardNumber(ByVal cardNumber As String) As Boolean
            SyncLock gate
                If Not Ready() Then Return False
                pendingCard = If(cardNumber, "")
                Return True
            End SyncLock
        End Function

        ''' <summary>Adds the user, or changes the user with that enroll number.</summary>
        Public Function SSR_SetUserInfo(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal name As String, ByVal password As String, ByVal privilege As Integer, ByVal enabled As Boolean) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                Dim enroll As String = Clean(enrollNumber).Trim
                If Not Ready() Then Return False
                If enroll = "" Then lastError = -3 : Return False
                If Not ReadLines(lines) Then Return False
                Dim at As Integer = lines.FindIndex(Function(l) Kind(l) = "USER" AndAlso Field(l, 1).Trim = enroll)
                Dim card As String = If(pendingCard, If(at >= 0, Field(lines(at), 6), ""))
                Dim line As String = String.Join("|", "USER", enroll, Clean(name), Clean(password), privilege.ToString(CultureInfo.InvariantCulture), If(enabled, "1", "0"), Clean(card))
                If at >= 0 Then lines(at) = line Else lines.Add(line)
                If Not WriteLines(lines) Then Return False
                pendingCard = Nothing
                Return True
            End SyncLock
        End Function

        Public Function ReadAllTemplate(ByVal machineNumber As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                templateBuffer = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                templateBuffer = ParseTemplates(lines)
                Return True
            End SyncLock
        End Function

        Public Function GetUserTmpExStr(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal fingerIndex As Integer, ByRef flag As Integer, ByRef templateData As String, ByRef templateLength As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() Then Return False
                Dim templates As Dictionary(Of String, String()) = templateBuffer
                If templates Is Nothing Then
                    If Not ReadLines(lines) Then Return False
                    templates = ParseTemplates(lines)
                End If
                Dim t As String() = Nothing
                If Not templates.TryGetValue(TemplateKey(enrollNumber, fingerIndex), t) Then
                    ' No template for that finger: the outputs are emptied, not left from the last user.
                    flag = 0 : templateData = "" : templateLength = 0
                    Return False
                End If
                flag = ToInt(t(0)) : templateData = t(1) : templateLength = t(1).Length
                Return True
            End SyncLock
        End Function

        ''' <summary>Stores the template of a finger of a user the terminal already has.</summary>
        Public Function SetUserTmpExStr(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal fingerIndex As Integer, ByVal flag As Integer, ByVal templateData As String) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                Dim enroll As String = Clean(enrollNumber).Trim
                If Not Ready() Then Return False
                If fingerIndex < 0 OrElse fingerIndex > 9 OrElse Clean(templateData).Trim = "" Then lastError = -3 : Return False
                If Not ReadLines(lines) Then Return False
                If Not lines.Exists(Function(l) Kind(l) = "USER" AndAlso Field(l, 1).Trim = enroll) Then lastError = -4 : Return False
                Dim at As Integer = lines.FindIndex(Function(l) Kind(l) = "TEMPLATE" AndAlso Field(l, 1).Trim = enroll AndAlso ToInt(Field(l, 2)) = fingerIndex)
                Dim line As String = String.Join("|", "TEMPLATE", enroll, fingerIndex.ToString(CultureInfo.InvariantCulture), flag.ToString(CultureInfo.InvariantCulture), Clean(templateData).Trim)
                If at >= 0 Then lines(at) = line Else lines.Add(line)
                If Not WriteLines(lines) Then Return False
                If templateBuffer IsNot Nothing Then templateBuffer(TemplateKey(enroll, fingerIndex)) = {flag.ToString(CultureInfo.InvariantCulture), Clean(templateData).Trim}
                Return True
            End SyncLock
        End Function

        ''' <summary>Makes every user of the terminal an ordinary user (privilege 0).</summary>
        Public Function ClearAdministrators(ByVal machineNumber As Integer) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                For i As Integer = 0 To lines.Count - 1
                    If Kind(lines(i)) = "USER" AndAlso ToInt(Field(lines(i), 4)) <> 0 Then
                        Dim f As String() = lines(i).Split("|"c)
                        f(4) = "0"
                        lines(i) = String.Join("|", f)
                    End If
                Next
                Return WriteLines(lines)
            End SyncLock
        End Function

#End Region

#Region "Terminal"

        ''' <summary>Sets the terminal's clock to the PC's: records the moment as DeviceTime.</summary>
        Public Function SetDeviceTime(ByVal machineNumber As Integer) As Boolean
            Return SetHeader("DeviceTime", Date.Now.ToString(TimeFormat, CultureInfo.InvariantCulture))
        End Function

        ''' <summary>Plays a voice prompt: the terminal's speaker is a VOICE line in its file.</summary>
        Public Function PlayVoiceByIndex(ByVal index As Integer) As Boolean Implements IZKEM.PlayVoiceByIndex
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                lines.Add(String.Join("|", "VOICE", index.ToString(CultureInfo.InvariantCulture), Date.Now.ToString(TimeFormat, CultureInfo.InvariantCulture)))
                Return WriteLines(lines)
            End SyncLock
        End Function

        Public Function GetSerialNumber(ByVal machineNumber As Integer, ByRef serialNumber As String) As Boolean
            Return GetHeader("SerialNumber", serialNumber)
        End Function

        Public Function GetProductCode(ByVal machineNumber As Integer, ByRef productCode As String) As Boolean
            Return GetHeader("ProductCode", productCode)
        End Function

        Public Function GetVendor(ByRef vendor As String) As Boolean
            Return GetHeader("Vendor", vendor)
        End Function

        Public Function GetPlatform(ByVal machineNumber As Integer, ByRef platform As String) As Boolean
            Return GetHeader("Platform", platform)
        End Function

        Public Function GetSDKVersion(ByRef version As String) As Boolean
            Return GetHeader("SDKVersion", version)
        End Function

        Private Function GetHeader(ByVal key As String, ByRef value As String) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                Dim v As String = Header(lines, key)
                If v Is Nothing Then lastError = -4 : Return False
                value = v
                Return True
            End SyncLock
        End Function

        Private Function SetHeader(ByVal key As String, ByVal value As String) As Boolean
            SyncLock gate
                Dim lines As List(Of String) = Nothing
                If Not Ready() OrElse Not ReadLines(lines) Then Return False
                Dim at As Integer = lines.FindIndex(Function(l) HeaderKey(l) = key.ToUpperInvariant)
                If at >= 0 Then
                    lines(at) = key & "=" & value
                Else
                    ' After the comment lines that open the file.
                    Dim first As Integer = lines.FindIndex(Function(l) Not l.TrimStart.StartsWith("#"))
                    lines.Insert(If(first < 0, lines.Count, first), key & "=" & value)
                End If
                Return WriteLines(lines)
            End SyncLock
        End Function

#End Region

#Region "Real-time events"

        Private Sub Poll(ByVal state As Object)
            Dim fresh As List(Of ZkLog) = Nothing
            Dim context As SynchronizationContext = Nothing
            If Not Monitor.TryEnter(gate) Then Return
            Try
                If Not connected OrElse pollTimer Is Nothing OrElse Not deviceEnabled Then Return
                If Not File.Exists(terminalPath) Then Return
                Dim lines As New List(Of String)(File.ReadAllLines(terminalPath, Encoding.UTF8))
                Dim logs As List(Of ZkLog) = ParseLogs(lines)
                If logs.Count > knownLogCount Then fresh = logs.GetRange(knownLogCount, logs.Count - knownLogCount)
                knownLogCount = logs.Count
                context = eventContext
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return
            Finally
                Monitor.Exit(gate)
            End Try
            If fresh Is Nothing Then Return
            For Each r As ZkLog In fresh
                If context IsNot Nothing Then context.Post(Sub(o) RaisePunch(r), Nothing) Else RaisePunch(r)
            Next
        End Sub

        Private Sub RaisePunch(ByVal r As ZkLog)
            Dim id As Integer
            If Integer.TryParse(r.Enroll, NumberStyles.None, CultureInfo.InvariantCulture, id) Then RaiseEvent OnVerify(id)
            RaiseEvent OnAttTransactionEx(r.Enroll, 0, r.InOutMode, r.VerifyMode, r.Time.Year, r.Time.Month, r.Time.Day, r.Time.Hour, r.Time.Minute, r.Time.Second, r.WorkCode)
        End Sub

#End Region

#Region "The terminal file"

        Private Function Ready() As Boolean
            If connected Then lastError = 0 Else lastError = -1
            Return connected
        End Function

        Private Function ReadLines(ByRef lines As List(Of String)) As Boolean
            Try
                lines = New List(Of String)(File.ReadAllLines(terminalPath, Encoding.UTF8))
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                lastError = -5
                Return False
            End Try
        End Function

        Private Function WriteLines(ByVal lines As List(Of String)) As Boolean
            Try
                File.WriteAllLines(terminalPath, lines, New UTF8Encoding(False))
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                lastError = -5
                Return False
            End Try
        End Function

        Private Shared Function Kind(ByVal line As String) As String
            Dim bar As Integer = line.IndexOf("|"c)
            If bar < 0 Then Return ""
            Return line.Substring(0, bar).Trim.ToUpperInvariant
        End Function

        Private Shared Function Field(ByVal line As String, ByVal index As Integer) As String
            Dim f As String() = line.Split("|"c)
            If index < f.Length Then Return f(index)
            Return ""
        End Function

        Private Shared Function HeaderKey(ByVal line As String) As String
            Dim eq As Integer = line.IndexOf("="c)
            If eq <= 0 OrElse line.TrimStart.StartsWith("#") OrElse line.IndexOf("|"c) >= 0 Then Return ""
            Return line.Substring(0, eq).Trim.ToUpperInvariant
        End Function

        Private Shared Function Header(ByVal lines As List(Of String), ByVal key As String) As String
            Dim at As Integer = lines.FindIndex(Function(l) HeaderKey(l) = key.ToUpperInvariant)
            If at < 0 Then Return Nothing
            Return lines(at).Substring(lines(at).IndexOf("="c) + 1).Trim
        End Function

        Private Shared Function ToInt(ByVal text As String) As Integer
            Dim n As Integer
            Integer.TryParse(text.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, n)
            Return n
        End Function

        Private Shared Function Clean(ByVal text As String) As String
            Return If(text, "").Replace("|", " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Private Shared Function TemplateKey(ByVal enroll As String, ByVal finger As Integer) As String
            Return If(enroll, "").Trim & "|" & finger.ToString(CultureInfo.InvariantCulture)
        End Function

        Private Shared Function ParseUsers(ByVal lines As List(Of String)) As List(Of ZkUser)
            Dim users As New List(Of ZkUser)
            For Each l As String In lines
                If Kind(l) <> "USER" OrElse Field(l, 1).Trim = "" Then Continue For
                Dim en As String = Field(l, 5).Trim.ToUpperInvariant
                users.Add(New ZkUser With {.Enroll = Field(l, 1).Trim, .Name = Field(l, 2), .Password = Field(l, 3),
                          .Privilege = ToInt(Field(l, 4)), .Enabled = (en = "1" OrElse en = "TRUE"), .Card = Field(l, 6).Trim})
            Next
            Return users
        End Function

        Private Shared Function ParseTemplates(ByVal lines As List(Of String)) As Dictionary(Of String, String())
            Dim templates As New Dictionary(Of String, String())
            For Each l As String In lines
                If Kind(l) <> "TEMPLATE" OrElse Field(l, 1).Trim = "" OrElse Field(l, 4).Trim = "" Then Continue For
                templates(TemplateKey(Field(l, 1), ToInt(Field(l, 2)))) = {Field(l, 3), Field(l, 4).Trim}
            Next
            Return templates
        End Function

        Private Shared Function ParseLogs(ByVal lines As List(Of String)) As List(Of ZkLog)
            Dim logs As New List(Of ZkLog)
            Dim t As Date
            For Each l As String In lines
                If Kind(l) <> "LOG" OrElse Field(l, 1).Trim = "" Then Continue For
                If Not Date.TryParseExact(Field(l, 4).Trim, TimeFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, t) Then Continue For
                logs.Add(New ZkLog With {.Enroll = Field(l, 1).Trim, .VerifyMode = ToInt(Field(l, 2)), .InOutMode = ToInt(Field(l, 3)),
                         .Time = t, .WorkCode = ToInt(Field(l, 5))})
            Next
            Return logs
        End Function

#End Region

    End Class

    ''' <summary>The creatable class of the library; the program creates its terminals with New CZKEMClass.</summary>
    Public Class CZKEMClass
        Inherits CZKEM
    End Class

End Namespace
