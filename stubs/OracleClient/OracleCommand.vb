' Stands in for System.Data.OracleClient: commands run on the SQLite HR file (see OracleConnection.vb).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OracleClient

    ''' <summary>An SQL statement in Oracle's dialect, run on the connection's HR file.</summary>
    Public NotInheritable Class OracleCommand
        Inherits DbCommand

        Private _connection As OracleConnection
        Private _commandText As String = ""
        Private _commandType As CommandType = CommandType.Text
        Private _commandTimeout As Integer = 30
        Private ReadOnly _parameters As New OracleParameterCollection()
        Private _transaction As OracleTransaction
        Private _designTimeVisible As Boolean = True
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Sub New()
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(value As String)
                _commandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _commandType
            End Get
            Set(value As CommandType)
                If value <> CommandType.Text Then Throw New NotSupportedException("CommandType " & value.ToString())
                _commandType = value
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _commandTimeout
            End Get
            Set(value As Integer)
                _commandTimeout = value
            End Set
        End Property

        Public Shadows Property Connection As OracleConnection
            Get
                Return _connection
            End Get
            Set(value As OracleConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OracleConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OracleParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Shadows Property Transaction As OracleTransaction
            Get
                Return _transaction
            End Get
            Set(value As OracleTransaction)
                _transaction = value
            End Set
        End Property

        ' No OracleTransaction can be made (the program begins none), so there is never one to hand back.
        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Nothing
            End Get
            Set(value As DbTransaction)
                If value IsNot Nothing Then Throw New NotSupportedException("Transaction")
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _designTimeVisible
            End Get
            Set(value As Boolean)
                _designTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        ' A statement runs to its end inside Execute*, so there is nothing left to cancel or prepare.
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OracleParameter()
        End Function

        Public Shadows Function ExecuteReader() As OracleDataReader
            Return Run(True)
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim reader As OracleDataReader = Run(True)
            If (behavior And CommandBehavior.CloseConnection) = CommandBehavior.CloseConnection Then _connection.Close()
            Return reader
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Run(False).RecordsAffected
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Dim reader As OracleDataReader = Run(True)
            If reader.Read() AndAlso reader.FieldCount > 0 Then Return reader.GetValue(0)
            Return Nothing
        End Function

        ''' <summary>
        ''' Translates the text, binds the parameters and runs it on SQLite while holding the connection's lock.
        ''' A query's rows are all read before the lock is let go, so the reader handed back needs the database no more.
        ''' </summary>
        Private Function Run(query As Boolean) As OracleDataReader
            Dim connection As OracleConnection = _connection
            If connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            Dim values As New List(Of Object)
            Dim sql As String = OracleSql.Translate(_commandText, _parameters.Snapshot(), values)
            SyncLock connection.Gate
                If connection.Sqlite Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
                Try
                    Using command As SqliteCommand = connection.Sqlite.CreateCommand()
                        command.CommandText = sql
                        command.CommandTimeout = _commandTimeout
                        For Each value As Object In values
                            Dim parameter As New SqliteParameter()
                            parameter.Value = value
                            command.Parameters.Add(parameter)
                        Next
                        If Not query Then Return New OracleDataReader(command.ExecuteNonQuery())
                        Using reader As SqliteDataReader = command.ExecuteReader()
                            Return New OracleDataReader(reader)
                        End Using
                    End Using
                Catch ex As SqliteException
                    Throw OracleSql.ToOracleError(ex)
                End Try
            End SyncLock
        End Function
    End Class

    ''' <summary>Fills DataTables through an OracleCommand.</summary>
    Public NotInheritable Class OracleDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Shadows Property SelectCommand As OracleCommand
            Get
                Return CType(MyBase.SelectCommand, OracleCommand)
            End Get
            Set(value As OracleCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OracleCommand
            Get
                Return CType(MyBase.InsertCommand, OracleCommand)
            End Get
            Set(value As OracleCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OracleCommand
            Get
                Return CType(MyBase.UpdateCommand, OracleCommand)
            End Get
            Set(value As OracleCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OracleCommand
            Get
                Return CType(MyBase.DeleteCommand, OracleCommand)
            End Get
            Set(value As OracleCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace
