' Stands in for System.Data.OracleClient: the rows a query returned (see OracleConnection.vb).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OracleClient

    ''' <summary>
    ''' Rows of one query, read in full when it ran. Values come back as Oracle gives them: numbers as Decimal,
    ''' DATE columns (stored as "yyyy-MM-dd[ HH:mm:ss]" text) as Date, and an empty string as DBNull.
    ''' </summary>
    Public NotInheritable Class OracleDataReader
        Inherits DbDataReader

        Private ReadOnly _names As String()
        Private ReadOnly _types As Type()
        Private ReadOnly _rows As New List(Of Object())
        Private ReadOnly _recordsAffected As Integer = -1
        Private _position As Integer = -1
        Private _closed As Boolean

        Friend Sub New(recordsAffected As Integer)
            _names = New String() {}
            _types = New Type() {}
            _recordsAffected = recordsAffected
        End Sub

        Friend Sub New(reader As SqliteDataReader)
            Dim count As Integer = reader.FieldCount
            ReDim _names(count - 1)
            ReDim _types(count - 1)
            Dim declared(count - 1) As Boolean
            For i As Integer = 0 To count - 1
                _names(i) = reader.GetName(i)
                declared(i) = reader.GetDataTypeName(i) <> ""
            Next
            While reader.Read()
                Dim row(count - 1) As Object
                For i As Integer = 0 To count - 1
                    row(i) = OracleSql.FromSqlite(reader.GetValue(i), declared(i))
                    If _types(i) Is Nothing AndAlso Not TypeOf row(i) Is DBNull Then _types(i) = row(i).GetType()
                Next
                _rows.Add(row)
            End While
            For i As Integer = 0 To count - 1
                If _types(i) Is Nothing Then
                    Dim fieldType As Type = reader.GetFieldType(i)
                    If fieldType Is GetType(DateTime) Then
                        _types(i) = fieldType
                    ElseIf fieldType Is GetType(Long) OrElse fieldType Is GetType(Double) OrElse fieldType Is GetType(Integer) Then
                        _types(i) = GetType(Decimal)
                    Else
                        _types(i) = GetType(String)
                    End If
                End If
            Next
        End Sub

        Public Overrides Function Read() As Boolean
            If _closed OrElse _position >= _rows.Count Then Return False
            _position += 1
            Return _position < _rows.Count
        End Function

        Public Overrides Sub Close()
            _closed = True
        End Sub

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _recordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Length
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            For i As Integer = 0 To _names.Length - 1
                If String.Equals(_names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            If _types(ordinal) Is GetType(Decimal) Then Return "NUMBER"
            If _types(ordinal) Is GetType(DateTime) Then Return "DATE"
            Return "VARCHAR2"
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If _closed OrElse _position < 0 OrElse _position >= _rows.Count Then
                Throw New InvalidOperationException("Invalid attempt to read when no data is present.")
            End If
            Return _rows(_position)(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim count As Integer = Math.Min(values.Length, _names.Length)
            For i As Integer = 0 To count - 1
                values(i) = GetValue(i)
            Next
            Return count
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return New Guid(GetString(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Dim data() As Byte = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return data.Length
            Dim count As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, count)
            Return count
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Dim data() As Char = GetString(ordinal).ToCharArray()
            If buffer Is Nothing Then Return data.Length
            Dim count As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, count)
            Return count
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As New DataTable("SchemaTable")
            schema.Columns.Add("ColumnName", GetType(String))
            schema.Columns.Add("ColumnOrdinal", GetType(Integer))
            schema.Columns.Add("ColumnSize", GetType(Integer))
            schema.Columns.Add("DataType", GetType(Type))
            schema.Columns.Add("AllowDBNull", GetType(Boolean))
            For i As Integer = 0 To _names.Length - 1
                schema.Rows.Add(_names(i), i, -1, _types(i), True)
            Next
            Return schema
        End Function
    End Class

End Namespace
