' Stands in for the Jet 4.0 engine's SQL dialect and Date/Time handling, on SQLite (see OleDbConnection.vb).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Jet-to-SQLite helpers. Date/Time columns (declared DATETIME in the schema) hold one sortable text
    ''' form, 'yyyy-MM-dd HH:mm:ss'; a time-only value lies on Jet's base day 1899-12-30. The schema's
    ''' triggers pass every written DATETIME value through JETDATE, so culture text (dd/MM/yyyy, HH:mm,
    ''' dd/MM/yyyy HH:mm:ss) and Date parameters end in that form and keys, joins and ORDER BY work.
    ''' </summary>
    Friend NotInheritable Class JetSql

        Friend Const StoreFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly BaseDay As New Date(1899, 12, 30)
        Private Shared _registered As Boolean

        Private Sub New()
        End Sub

        Friend Shared Sub RegisterFunctions()
            SyncLock GetType(JetSql)
                If Not _registered Then
                    SqliteFunction.RegisterFunction(GetType(JetDateFunction))
                    _registered = True
                End If
            End SyncLock
        End Sub

        ''' <summary>The file path of "Data Source=", with |DataDirectory| resolved and separators of this system.</summary>
        Friend Shared Function DataSourcePath(connectionString As String) As String
            For Each part As String In If(connectionString, "").Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Dim path As String = part.Substring(eq + 1).Trim().Trim(""""c)
                    Const Token As String = "|DataDirectory|"
                    Dim at As Integer = path.IndexOf(Token, StringComparison.OrdinalIgnoreCase)
                    If at >= 0 Then
                        Dim dir As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                        If String.IsNullOrEmpty(dir) Then dir = AppDomain.CurrentDomain.BaseDirectory
                        path = path.Substring(0, at) & dir.TrimEnd("\"c, "/"c) & "\" & path.Substring(at + Token.Length).TrimStart("\"c, "/"c)
                    End If
                    If IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
                    Return path
                End If
            Next
            Return ""
        End Function

        ''' <summary>A parameter value as SQLite gets it: Date in the stored form, Decimal as Double.</summary>
        Friend Shared Function ToStore(value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            If TypeOf value Is Date Then Return FormatDate(CDate(value))
            If TypeOf value Is Decimal Then Return CDbl(value)
            If TypeOf value Is Char Then Return value.ToString()
            If TypeOf value Is TimeSpan Then Return FormatDate(BaseDay.Add(CType(value, TimeSpan)))
            Return value
        End Function

        Friend Shared Function FormatDate(d As Date) As String
            ' A Date with no day part (year 1, e.g. VB's #08:00#) is a time, as in Jet.
            If d.Date = Date.MinValue Then d = BaseDay.Add(d.TimeOfDay)
            Return d.ToString(StoreFormat, CultureInfo.InvariantCulture)
        End Function

        Private Shared ReadOnly TimeFormats As String() = {"H:mm", "H:mm:ss", "HH:mm", "HH:mm:ss", "h:mm tt", "h:mm:ss tt"}
        Private Shared ReadOnly DayFirstFormats As String() = {"d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "d-M-yyyy", "d.M.yyyy"}
        Private Shared ReadOnly IsoFormats As String() = {StoreFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss"}

        ''' <summary>
        ''' Reads a Date/Time value the way Jet converts text into a Date/Time column: time alone, ISO,
        ''' then the current culture (the program writes French dd/MM/yyyy), then day-first. Nothing when
        ''' the text is no date (Jet rejects it; NOT NULL columns then reject the row).
        ''' </summary>
        Friend Shared Function ParseDate(value As Object, Optional usLiteral As Boolean = False) As Date?
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is Date Then Return CDate(value)
            If TypeOf value Is Double OrElse TypeOf value Is Long OrElse TypeOf value Is Integer Then
                Dim n As Double = Convert.ToDouble(value)
                If n > -657435 AndAlso n < 2958466 Then Return Date.FromOADate(n)
                Return Nothing
            End If
            Dim s As String = value.ToString().Trim()
            If s = "" Then Return Nothing
            Dim d As Date
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            If Date.TryParseExact(s, IsoFormats, inv, DateTimeStyles.None, d) Then Return d
            If Date.TryParseExact(s, TimeFormats, inv, DateTimeStyles.NoCurrentDateDefault, d) Then Return BaseDay.Add(d.TimeOfDay)
            ' #literals# are read month first (US), as Jet does.
            Dim culture As CultureInfo = If(usLiteral, CultureInfo.GetCultureInfo("en-US"), CultureInfo.CurrentCulture)
            If Date.TryParse(s, culture, DateTimeStyles.NoCurrentDateDefault, d) OrElse
               Date.TryParseExact(s, DayFirstFormats, inv, DateTimeStyles.None, d) OrElse
               Date.TryParse(s, inv, DateTimeStyles.NoCurrentDateDefault, d) Then
                If d.Date = Date.MinValue Then Return BaseDay.Add(d.TimeOfDay)
                Return d
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Jet SQL to SQLite: every ? and @name placeholder becomes @pN in order of appearance (Jet binds
        ''' by position), #date# literals become stored-form text, Format(x,'fmt') becomes strftime, and a
        ''' leading SELECT [DISTINCT] TOP n becomes LIMIT n. Text in quotes and [names] is left alone.
        ''' </summary>
        Friend Shared Function Translate(sql As String, ByRef placeholders As Integer) As String
            placeholders = 0
            If sql Is Nothing Then Return ""
            Dim sb As New StringBuilder(sql.Length + 16)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    Dim j As Integer = EndOfQuoted(sql, i, c)
                    sb.Append(sql, i, j - i)
                    i = j
                ElseIf c = "["c Then
                    Dim j As Integer = sql.IndexOf("]"c, i)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "?"c Then
                    sb.Append("@p").Append(placeholders)
                    placeholders += 1
                    i += 1
                ElseIf c = "@"c AndAlso i + 1 < sql.Length AndAlso (Char.IsLetter(sql(i + 1)) OrElse sql(i + 1) = "_"c) Then
                    Dim j As Integer = i + 1
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    sb.Append("@p").Append(placeholders)
                    placeholders += 1
                    i = j
                ElseIf c = "#"c Then
                    Dim j As Integer = sql.IndexOf("#"c, i + 1)
                    Dim d As Date? = If(j > i, ParseDate(sql.Substring(i + 1, j - i - 1), True), Nothing)
                    If d.HasValue Then
                        sb.Append("'").Append(FormatDate(d.Value)).Append("'")
                        i = j + 1
                    Else
                        sb.Append(c)
                        i += 1
                    End If
                ElseIf (c = "F"c OrElse c = "f"c) AndAlso IsWordAt(sql, i, "format") AndAlso NextNonSpace(sql, i + 6) = "("c Then
                    Dim open As Integer = sql.IndexOf("("c, i + 6)
                    Dim close As Integer = MatchingParen(sql, open)
                    Dim args As String = sql.Substring(open + 1, close - open - 1)
                    Dim comma As Integer = LastTopLevelComma(args)
                    Dim fmt As String = If(comma > 0, args.Substring(comma + 1).Trim(), "")
                    If comma > 0 AndAlso fmt.Length >= 2 AndAlso fmt(0) = "'"c AndAlso fmt(fmt.Length - 1) = "'"c Then
                        Dim n As Integer
                        Dim inner As String = Translate(args.Substring(0, comma), n)
                        sb.Append("strftime('").Append(StrftimeFormat(fmt.Substring(1, fmt.Length - 2))).Append("', ").Append(RenumberPlaceholders(inner, placeholders)).Append(")")
                        placeholders += n
                        i = close + 1
                    Else
                        sb.Append(c)
                        i += 1
                    End If
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Dim result As String = sb.ToString()
            Dim top As Match = Regex.Match(result, "^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then
                result = top.Groups(1).Value & result.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(2).Value
            End If
            Return result
        End Function

        Private Shared Function RenumberPlaceholders(sql As String, offset As Integer) As String
            If offset = 0 Then Return sql
            Return Regex.Replace(sql, "@p(\d+)", Function(m) "@p" & (CInt(m.Groups(1).Value) + offset).ToString(CultureInfo.InvariantCulture))
        End Function

        Private Shared Function EndOfQuoted(sql As String, start As Integer, q As Char) As Integer
            Dim j As Integer = start + 1
            While j < sql.Length
                If sql(j) = q Then
                    If j + 1 < sql.Length AndAlso sql(j + 1) = q Then
                        j += 2
                        Continue While
                    End If
                    Return j + 1
                End If
                j += 1
            End While
            Return sql.Length
        End Function

        Private Shared Function IsWordAt(sql As String, i As Integer, word As String) As Boolean
            If i + word.Length > sql.Length Then Return False
            If String.Compare(sql, i, word, 0, word.Length, StringComparison.OrdinalIgnoreCase) <> 0 Then Return False
            If i > 0 AndAlso (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c) Then Return False
            Return True
        End Function

        Private Shared Function NextNonSpace(sql As String, i As Integer) As Char
            While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i))
                i += 1
            End While
            Return If(i < sql.Length, sql(i), ControlChars.NullChar)
        End Function

        Private Shared Function MatchingParen(sql As String, open As Integer) As Integer
            Dim depth As Integer = 0
            Dim j As Integer = open
            While j < sql.Length
                Dim c As Char = sql(j)
                If c = "'"c OrElse c = """"c Then
                    j = EndOfQuoted(sql, j, c)
                    Continue While
                End If
                If c = "("c Then depth += 1
                If c = ")"c Then
                    depth -= 1
                    If depth = 0 Then Return j
                End If
                j += 1
            End While
            Return sql.Length - 1
        End Function

        Private Shared Function LastTopLevelComma(args As String) As Integer
            Dim depth As Integer = 0
            Dim last As Integer = -1
            Dim j As Integer = 0
            While j < args.Length
                Dim c As Char = args(j)
                If c = "'"c OrElse c = """"c Then
                    j = EndOfQuoted(args, j, c)
                    Continue While
                End If
                If c = "("c Then depth += 1
                If c = ")"c Then depth -= 1
                If c = ","c AndAlso depth = 0 Then last = j
                j += 1
            End While
            Return last
        End Function

        ''' <summary>Jet Format() codes to strftime: yyyy, yy, mm/m (month, or minutes after an hour), dd/d, hh/h, nn, ss.</summary>
        Private Shared Function StrftimeFormat(fmt As String) As String
            Dim sb As New StringBuilder()
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            While i < fmt.Length
                Dim c As Char = Char.ToLowerInvariant(fmt(i))
                Dim run As Integer = 1
                While i + run < fmt.Length AndAlso Char.ToLowerInvariant(fmt(i + run)) = c
                    run += 1
                End While
                Select Case c
                    Case "y"c
                        sb.Append(If(run >= 4, "%Y", "%y")) : afterHour = False
                    Case "m"c
                        sb.Append(If(afterHour, "%M", "%m")) : afterHour = False
                    Case "d"c
                        sb.Append("%d") : afterHour = False
                    Case "h"c
                        sb.Append("%H") : afterHour = True
                    Case "n"c
                        sb.Append("%M") : afterHour = False
                    Case "s"c
                        sb.Append("%S") : afterHour = False
                    Case Else
                        sb.Append(fmt, i, run)
                End Select
                i += run
            End While
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>JETDATE(x): a written Date/Time value in the stored form (see JetSql); used by the schema's triggers.</summary>
    <SqliteFunction(Name:="JETDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetDateFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Try
                Dim d As Date? = JetSql.ParseDate(args(0))
                If d.HasValue Then Return JetSql.FormatDate(d.Value)
            Catch
            End Try
            Return DBNull.Value
        End Function
    End Class

End Namespace
