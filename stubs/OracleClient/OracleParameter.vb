' Stands in for System.Data.OracleClient: parameters bound to ":name" placeholders (see OracleConnection.vb).
Imports System.Data.Common

Namespace Global.System.Data.OracleClient

    ''' <summary>Oracle data types the program names when it adds a parameter.</summary>
    Public Enum OracleType
        [Char]
    End Enum

    ''' <summary>A value bound by name to a ":name" placeholder.</summary>
    Public NotInheritable Class OracleParameter
        Inherits DbParameter

        Private _name As String = ""
        Private _value As Object
        Private _dbType As DbType = DbType.String
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _isNullable As Boolean
        Private _size As Integer
        Private _sourceColumn As String = ""
        Private _sourceColumnNullMapping As Boolean
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current

        Public Sub New()
        End Sub

        Public Sub New(parameterName As String, value As Object)
            _name = If(parameterName, "")
            _value = value
        End Sub

        Public Sub New(parameterName As String, oracleType As OracleType)
            _name = If(parameterName, "")
            _dbType = DbType.AnsiStringFixedLength
        End Sub

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Return _dbType
            End Get
            Set(value As DbType)
                _dbType = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _dbType = DbType.String
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _isNullable
            End Get
            Set(value As Boolean)
                _isNullable = value
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _size
            End Get
            Set(value As Integer)
                _size = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _sourceColumnNullMapping
            End Get
            Set(value As Boolean)
                _sourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property
    End Class

    ''' <summary>Parameters of an OracleCommand. Changes are locked, as the shared command is used from several threads.</summary>
    Public NotInheritable Class OracleParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OracleParameter)

        Friend Sub New()
        End Sub

        Public Function AddWithValue(parameterName As String, value As Object) As OracleParameter
            Dim parameter As New OracleParameter(parameterName, value)
            Add(parameter)
            Return parameter
        End Function

        Public Overloads Function Add(parameterName As String, oracleType As OracleType) As OracleParameter
            Dim parameter As New OracleParameter(parameterName, oracleType)
            Add(parameter)
            Return parameter
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            Dim parameter As OracleParameter = Cast(value)
            SyncLock _items
                _items.Add(parameter)
                Return _items.Count - 1
            End SyncLock
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            SyncLock _items
                _items.Clear()
            End SyncLock
        End Sub

        ''' <summary>A copy of the parameters as they are now, taken when a statement runs.</summary>
        Friend Function Snapshot() As OracleParameter()
            SyncLock _items
                Return _items.ToArray()
            End SyncLock
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                SyncLock _items
                    Return _items.Count
                End SyncLock
            End Get
        End Property

        Public Overloads Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            Snapshot().CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return Snapshot().GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(index As Integer) As DbParameter
            SyncLock _items
                Return _items(index)
            End SyncLock
        End Function

        Protected Overloads Overrides Function GetParameter(parameterName As String) As DbParameter
            Dim index As Integer = IndexOf(parameterName)
            If index < 0 Then Throw New IndexOutOfRangeException(parameterName)
            Return GetParameter(index)
        End Function

        Public Overloads Overrides Function IndexOf(value As Object) As Integer
            SyncLock _items
                Return _items.IndexOf(TryCast(value, OracleParameter))
            End SyncLock
        End Function

        Public Overloads Overrides Function IndexOf(parameterName As String) As Integer
            SyncLock _items
                Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
            End SyncLock
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            Dim parameter As OracleParameter = Cast(value)
            SyncLock _items
                _items.Insert(index, parameter)
            End SyncLock
        End Sub

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides Sub Remove(value As Object)
            SyncLock _items
                _items.Remove(TryCast(value, OracleParameter))
            End SyncLock
        End Sub

        Public Overloads Overrides Sub RemoveAt(index As Integer)
            SyncLock _items
                _items.RemoveAt(index)
            End SyncLock
        End Sub

        Public Overloads Overrides Sub RemoveAt(parameterName As String)
            SyncLock _items
                Dim index As Integer = _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
                If index >= 0 Then _items.RemoveAt(index)
            End SyncLock
        End Sub

        Protected Overloads Overrides Sub SetParameter(index As Integer, value As DbParameter)
            Dim parameter As OracleParameter = Cast(value)
            SyncLock _items
                _items(index) = parameter
            End SyncLock
        End Sub

        Protected Overloads Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            Dim parameter As OracleParameter = Cast(value)
            SyncLock _items
                Dim index As Integer = _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
                If index < 0 Then Throw New IndexOutOfRangeException(parameterName)
                _items(index) = parameter
            End SyncLock
        End Sub

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Private Shared Function Cast(value As Object) As OracleParameter
            Dim parameter As OracleParameter = TryCast(value, OracleParameter)
            If parameter Is Nothing Then Throw New InvalidCastException("Only OracleParameter objects are accepted.")
            Return parameter
        End Function
    End Class

End Namespace
