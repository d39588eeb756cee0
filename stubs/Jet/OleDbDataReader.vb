' Stands in for System.Data.OleDb.OleDbDataReader (Jet 4.0 provider), see OleDbConnection.vb.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Reads rows of an SQLite result as Jet would give them: DATETIME columns as Date, whole numbers
    ''' as Integer when they fit (Jet's Long and COUNT), text as String, BLOB as Byte().
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits Global.System.Data.Common.DbDataReader

        Private ReadOnly _command As SqliteCommand
        Private _inner As SqliteDataReader
        Private ReadOnly _gate As Object

        Friend Sub New(command As SqliteCommand, inner As SqliteDataReader, gate As Object)
            _command = command
            _inner = inner
            _gate = gate
        End Sub

        Public Overrides Function Read() As Boolean
            SyncLock _gate
                Return _inner.Read()
            End SyncLock
        End Function

        Public Overrides Sub Close()
            SyncLock _gate
                If _inner IsNot Nothing Then
                    _inner.Close()
                    _inner = Nothing
                    _command.Dispose()
                End If
            End SyncLock
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner Is Nothing
            End Get
        End Property

        Private ReadOnly Property Inner As SqliteDataReader
            Get
                If _inner Is Nothing Then Throw New InvalidOperationException("Tentative de lecture non valide lorsque le lecteur est fermé.")
                Return _inner
            End Get
        End Property

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Dim v As Object
            SyncLock _gate
                Try
                    v = Inner.GetValue(ordinal)
                Catch ex As FormatException
                    ' A DATETIME column holding text not in the stored form (written without the
                    ' schema's triggers): read it as Jet would convert it.
                    Dim d As Date? = JetSql.ParseDate(Inner.GetString(ordinal))
                    If Not d.HasValue Then Throw
                    v = d.Value
                End Try
            End SyncLock
            If TypeOf v Is Long Then
                Dim n As Long = CLng(v)
                If n >= Integer.MinValue AndAlso n <= Integer.MaxValue Then Return CInt(n)
            End If
            Return v
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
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

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Dim t As Type = Inner.GetFieldType(ordinal)
            If t Is GetType(Long) Then Return GetType(Integer)
            Return t
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return If(_inner Is Nothing, -1, _inner.RecordsAffected)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function NextResult() As Boolean
            SyncLock _gate
                Return Inner.NextResult()
            End SyncLock
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            SyncLock _gate
                Return Inner.GetSchemaTable()
            End SyncLock
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return Inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return Inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return Inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Dim data As Byte() = DirectCast(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return data.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Dim data As Char() = GetString(ordinal).ToCharArray()
            If buffer Is Nothing Then Return data.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return New Guid(GetString(ordinal))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New Global.System.Data.Common.DbEnumerator(Me)
        End Function
    End Class

End Namespace
