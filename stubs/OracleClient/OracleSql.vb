' Stands in for System.Data.OracleClient: turns the Oracle SQL the program sends into SQLite SQL
' and values both ways (see OracleConnection.vb).
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OracleClient

    ''' <summary>
    ''' What the translation does, and only for what the program sends:
    ''' ":name" placeholders are bound by name (case ignored) to the command's parameters; "rownum=1" becomes LIMIT 1;
    ''' TO_NUMBER(x) becomes CAST(x AS NUMERIC); the "GRH_NEW." owner prefix is dropped; "a||b" keeps Oracle's rule
    ''' that a NULL part counts as empty; "" (literal or value) is NULL, as in Oracle; a dd/MM/yyyy text (literal or value)
    ''' and a Date value become the one sortable form dates are stored in, "yyyy-MM-dd" (with " HH:mm:ss" when there is a time).
    ''' </summary>
    Friend NotInheritable Class OracleSql

        Private Enum Kind
            Word
            Literal
            Bind
            Number
            Space
            Symbol
            Concat
        End Enum

        Private Class Token
            Public Kind As Kind
            Public Text As String
            Public Sub New(kind As Kind, text As String)
                Me.Kind = kind
                Me.Text = text
            End Sub
        End Class

        Private Shared ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "WHERE", "AND", "OR", "ON", "IN", "VALUES", "NOT", "EXISTS", "THEN", "ELSE", "WHEN",
            "BY", "FROM", "AS", "SET", "BETWEEN", "IS", "LIKE", "DISTINCT"}
        Private Shared ReadOnly TextDate As New Regex("^\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2}))?)?\s*$")
        Private Shared ReadOnly StoredDate As New Regex("^\d{4}-\d{2}-\d{2}(?: \d{2}:\d{2}:\d{2})?$")

        Private Sub New()
        End Sub

        ''' <summary>Returns the SQLite text with "?" placeholders; their values are added to values in order.</summary>
        Public Shared Function Translate(sql As String, parameters As OracleParameter(), values As List(Of Object)) As String
            Dim tokens As List(Of Token) = Tokenize(sql)
            ' Wrap each operand of || in IFNULL(...,'').
            Dim opens(tokens.Count) As Integer
            Dim closes(tokens.Count) As Integer
            Dim wrapped As New HashSet(Of String)
            For k As Integer = 0 To tokens.Count - 1
                If tokens(k).Kind <> Kind.Concat Then Continue For
                Dim leftEnd As Integer = PreviousSolid(tokens, k - 1)
                Dim leftStart As Integer = OperandStart(tokens, leftEnd)
                Dim rightStart As Integer = NextSolid(tokens, k + 1)
                Dim rightEnd As Integer = OperandEnd(tokens, rightStart)
                For Each span As Integer() In {New Integer() {leftStart, leftEnd}, New Integer() {rightStart, rightEnd}}
                    If span(0) >= 0 AndAlso span(1) >= span(0) AndAlso wrapped.Add(span(0) & ":" & span(1)) Then
                        opens(span(0)) += 1
                        closes(span(1)) += 1
                    End If
                Next
            Next

            Dim output As New StringBuilder()
            Dim castCloses As New HashSet(Of Integer)
            Dim limitOne As Boolean = False
            Dim i As Integer = 0
            While i < tokens.Count
                Dim token As Token = tokens(i)
                Dim last As Integer = i
                For n As Integer = 1 To opens(i)
                    output.Append("IFNULL(")
                Next
                Select Case token.Kind
                    Case Kind.Word
                        Dim nextIndex As Integer = NextSolid(tokens, i + 1)
                        If token.Text.Equals("GRH_NEW", StringComparison.OrdinalIgnoreCase) AndAlso i + 1 < tokens.Count AndAlso tokens(i + 1).Text = "." Then
                            last = i + 1
                        ElseIf token.Text.Equals("rownum", StringComparison.OrdinalIgnoreCase) AndAlso nextIndex >= 0 AndAlso tokens(nextIndex).Text = "=" _
                                AndAlso NextSolid(tokens, nextIndex + 1) >= 0 AndAlso tokens(NextSolid(tokens, nextIndex + 1)).Text = "1" Then
                            output.Append("1=1")
                            limitOne = True
                            last = NextSolid(tokens, nextIndex + 1)
                        ElseIf token.Text.Equals("TO_NUMBER", StringComparison.OrdinalIgnoreCase) AndAlso nextIndex >= 0 AndAlso tokens(nextIndex).Text = "(" Then
                            output.Append("CAST")
                            castCloses.Add(MatchingClose(tokens, nextIndex))
                        Else
                            output.Append(token.Text)
                        End If
                    Case Kind.Bind
                        Dim parameter As OracleParameter = Nothing
                        For Each candidate As OracleParameter In parameters
                            If String.Equals(candidate.ParameterName.TrimStart(":"c), token.Text, StringComparison.OrdinalIgnoreCase) Then
                                parameter = candidate
                                Exit For
                            End If
                        Next
                        If parameter Is Nothing Then Throw New OracleException("ORA-01008: not all variables bound", Nothing)
                        output.Append("?")
                        values.Add(ToSqlite(parameter.Value))
                    Case Kind.Symbol
                        If token.Text = ")" AndAlso castCloses.Contains(i) Then
                            output.Append(" AS NUMERIC)")
                        Else
                            output.Append(token.Text)
                        End If
                    Case Else
                        output.Append(token.Text)
                End Select
                For n As Integer = 1 To closes(last)
                    output.Append(",'')")
                Next
                i = last + 1
            End While
            If limitOne Then output.Append(" LIMIT 1")
            Return output.ToString()
        End Function

        Private Shared Function Tokenize(sql As String) As List(Of Token)
            Dim tokens As New List(Of Token)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim start As Integer = i
                If Char.IsWhiteSpace(c) Then
                    While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i))
                        i += 1
                    End While
                    tokens.Add(New Token(Kind.Space, " "))
                ElseIf c = "'"c Then
                    Dim content As New StringBuilder()
                    i += 1
                    While i < sql.Length
                        If sql(i) = "'"c Then
                            If i + 1 < sql.Length AndAlso sql(i + 1) = "'"c Then
                                content.Append("'"c)
                                i += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        content.Append(sql(i))
                        i += 1
                    End While
                    i += 1
                    Dim text As String = content.ToString()
                    If text = "" Then
                        tokens.Add(New Token(Kind.Literal, "NULL"))
                    Else
                        Dim stored As String = StoredForm(text)
                        tokens.Add(New Token(Kind.Literal, "'" & If(stored, text).Replace("'", "''") & "'"))
                    End If
                ElseIf c = ":"c AndAlso i + 1 < sql.Length AndAlso (Char.IsLetter(sql(i + 1)) OrElse sql(i + 1) = "_"c) Then
                    i += 1
                    While i < sql.Length AndAlso IsNameChar(sql(i))
                        i += 1
                    End While
                    tokens.Add(New Token(Kind.Bind, sql.Substring(start + 1, i - start - 1)))
                ElseIf c = "|"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "|"c Then
                    i += 2
                    tokens.Add(New Token(Kind.Concat, "||"))
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = """"c Then
                    If c = """"c Then
                        i = sql.IndexOf(""""c, i + 1)
                        i = If(i < 0, sql.Length, i + 1)
                    Else
                        While i < sql.Length AndAlso IsNameChar(sql(i))
                            i += 1
                        End While
                    End If
                    tokens.Add(New Token(Kind.Word, sql.Substring(start, i - start)))
                ElseIf Char.IsDigit(c) Then
                    While i < sql.Length AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c)
                        i += 1
                    End While
                    tokens.Add(New Token(Kind.Number, sql.Substring(start, i - start)))
                Else
                    i += 1
                    tokens.Add(New Token(Kind.Symbol, c.ToString()))
                End If
            End While
            Return tokens
        End Function

        Private Shared Function IsNameChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c OrElse c = "#"c
        End Function

        Private Shared Function PreviousSolid(tokens As List(Of Token), index As Integer) As Integer
            While index >= 0 AndAlso tokens(index).Kind = Kind.Space
                index -= 1
            End While
            Return index
        End Function

        Private Shared Function NextSolid(tokens As List(Of Token), index As Integer) As Integer
            While index < tokens.Count AndAlso tokens(index).Kind = Kind.Space
                index += 1
            End While
            Return If(index < tokens.Count, index, -1)
        End Function

        Private Shared Function MatchingClose(tokens As List(Of Token), open As Integer) As Integer
            Dim depth As Integer = 0
            For i As Integer = open To tokens.Count - 1
                If tokens(i).Text = "(" AndAlso tokens(i).Kind = Kind.Symbol Then depth += 1
                If tokens(i).Text = ")" AndAlso tokens(i).Kind = Kind.Symbol Then
                    depth -= 1
                    If depth = 0 Then Return i
                End If
            Next
            Return tokens.Count - 1
        End Function

        ''' <summary>First token of the operand that ends at index (a name, a.b, a literal, a bind, f(...) or (...)).</summary>
        Private Shared Function OperandStart(tokens As List(Of Token), index As Integer) As Integer
            If index < 0 Then Return -1
            Dim start As Integer = index
            If tokens(index).Kind = Kind.Symbol AndAlso tokens(index).Text = ")" Then
                Dim depth As Integer = 0
                For i As Integer = index To 0 Step -1
                    If tokens(i).Kind = Kind.Symbol AndAlso tokens(i).Text = ")" Then depth += 1
                    If tokens(i).Kind = Kind.Symbol AndAlso tokens(i).Text = "(" Then
                        depth -= 1
                        If depth = 0 Then
                            start = i
                            Exit For
                        End If
                    End If
                Next
                If start > 0 AndAlso tokens(start - 1).Kind = Kind.Word AndAlso Not Keywords.Contains(tokens(start - 1).Text) Then start -= 1
            ElseIf tokens(index).Kind = Kind.Word Then
                While start >= 2 AndAlso tokens(start - 1).Text = "." AndAlso tokens(start - 2).Kind = Kind.Word
                    start -= 2
                End While
            ElseIf tokens(index).Kind = Kind.Concat OrElse tokens(index).Kind = Kind.Symbol Then
                Return -1
            End If
            Return start
        End Function

        ''' <summary>Last token of the operand that starts at index.</summary>
        Private Shared Function OperandEnd(tokens As List(Of Token), index As Integer) As Integer
            If index < 0 Then Return -1
            Dim finish As Integer = index
            If tokens(index).Kind = Kind.Symbol AndAlso tokens(index).Text = "(" Then
                finish = MatchingClose(tokens, index)
            ElseIf tokens(index).Kind = Kind.Word Then
                If index + 1 < tokens.Count AndAlso tokens(index + 1).Text = "(" AndAlso Not Keywords.Contains(tokens(index).Text) Then
                    finish = MatchingClose(tokens, index + 1)
                Else
                    While finish + 2 < tokens.Count AndAlso tokens(finish + 1).Text = "." AndAlso tokens(finish + 2).Kind = Kind.Word
                        finish += 2
                    End While
                End If
            ElseIf tokens(index).Kind = Kind.Concat OrElse tokens(index).Kind = Kind.Symbol Then
                Return -1
            End If
            Return finish
        End Function

        ''' <summary>The stored form of a dd/MM/yyyy[ HH:mm[:ss]] text, or Nothing when the text is no such date.</summary>
        Private Shared Function StoredForm(text As String) As String
            Dim match As Match = TextDate.Match(text)
            If Not match.Success Then Return Nothing
            Try
                Dim value As New DateTime(CInt(match.Groups(3).Value), CInt(match.Groups(2).Value), CInt(match.Groups(1).Value),
                                          If(match.Groups(4).Success, CInt(match.Groups(4).Value), 0),
                                          If(match.Groups(5).Success, CInt(match.Groups(5).Value), 0),
                                          If(match.Groups(6).Success, CInt(match.Groups(6).Value), 0))
                Return StoredForm(value)
            Catch ex As ArgumentOutOfRangeException
                Return Nothing
            End Try
        End Function

        Private Shared Function StoredForm(value As DateTime) As String
            If value.TimeOfDay = TimeSpan.Zero Then Return value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A parameter value as it is given to SQLite.</summary>
        Private Shared Function ToSqlite(value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            If TypeOf value Is Char Then value = value.ToString()
            If TypeOf value Is String Then
                Dim text As String = CStr(value)
                If text = "" Then Return DBNull.Value
                Return If(StoredForm(text), text)
            End If
            If TypeOf value Is DateTime Then Return StoredForm(CDate(value))
            If TypeOf value Is Decimal Then
                Dim number As Decimal = CDec(value)
                If Decimal.Truncate(number) = number AndAlso number >= Long.MinValue AndAlso number <= Long.MaxValue Then Return CLng(number)
                Return CDbl(number)
            End If
            Return value
        End Function

        ''' <summary>A value read from SQLite as Oracle gives it back.</summary>
        Public Shared Function FromSqlite(value As Object, declaredColumn As Boolean) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            If TypeOf value Is String Then
                Dim text As String = CStr(value)
                If text = "" Then Return DBNull.Value
                ' A computed column (a view's expression) has no declared type: a text in the stored date form is a DATE.
                If Not declaredColumn AndAlso StoredDate.IsMatch(text) Then
                    Return DateTime.ParseExact(text, {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None)
                End If
                Return text
            End If
            If TypeOf value Is Long OrElse TypeOf value Is Integer OrElse TypeOf value Is Double Then Return Convert.ToDecimal(value)
            Return value
        End Function

        ''' <summary>An SQLite error with the Oracle number the program looks for.</summary>
        Public Shared Function ToOracleError(ex As SqliteException) As Exception
            Dim message As String = ex.Message.Replace(vbCr, "")
            Dim detail As String = message.Substring(message.LastIndexOf(vbLf) + 1)
            If detail.Contains("no such table") Then
                Return New OracleException("ORA-00942: table or view does not exist" & " (" & detail & ")", ex)
            ElseIf detail.Contains("UNIQUE constraint failed") Then
                Return New OracleException("ORA-00001: unique constraint violated" & " (" & detail & ")", ex)
            ElseIf detail.Contains("NOT NULL constraint failed") Then
                Return New OracleException("ORA-01400: cannot insert NULL" & " (" & detail & ")", ex)
            ElseIf detail.Contains("no such column") Then
                Return New OracleException("ORA-00904: invalid identifier" & " (" & detail & ")", ex)
            End If
            Return New OracleException(detail, ex)
        End Function
    End Class

End Namespace
