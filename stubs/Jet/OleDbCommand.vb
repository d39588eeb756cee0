' Stands in for System.Data.OleDb.OleDbCommand (Jet 4.0 provider), see OleDbConnection.vb.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Runs Jet SQL on the connection's SQLite file: the text goes through <see cref="JetSql.Translate"/>
    ''' and the parameters are bound by position. As with OleDb, a command whose reader is still open
    ''' cannot run again.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits Global.System.Data.Common.DbCommand

        Private _connection As OleDbConnection
        Private ReadOnly _parameters As New OleDbParameterCollection
        Private _reader As OleDbDataReader

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As Global.System.Data.Common.DbConnection
            Get
                Return _connection
            End Get
            Set(value As Global.System.Data.Common.DbConnection)
                _connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As Global.System.Data.Common.DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As Global.System.Data.Common.DbTransaction
            Get
                Return Nothing
            End Get
            Set(value As Global.System.Data.Common.DbTransaction)
            End Set
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As Global.System.Data.Common.DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>The SQLite command for the current text and parameters; the caller holds the connection's Gate.</summary>
        Private Function Build() As SqliteCommand
            If _connection Is Nothing OrElse _connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("La connexion n'est pas ouverte.")
            End If
            If _reader IsNot Nothing AndAlso Not _reader.IsClosed Then
                Throw New InvalidOperationException("Un DataReader associé à cette commande est déjà ouvert ; il doit d'abord être fermé.")
            End If
            Dim count As Integer
            Dim sql As String = JetSql.Translate(CommandText, count)
            If count > _parameters.Count Then
                Throw New InvalidOperationException("Aucune valeur donnée pour un ou plusieurs des paramètres requis.")
            End If
            Dim cmd As SqliteCommand = _connection.Inner.CreateCommand()
            cmd.CommandText = sql
            For i As Integer = 0 To count - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i.ToString(), JetSql.ToStore(_parameters(i).Value)))
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim gate As Object = GateOf()
            SyncLock gate
                Using cmd As SqliteCommand = Build()
                    Return cmd.ExecuteNonQuery()
                End Using
            End SyncLock
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim gate As Object = GateOf()
            SyncLock gate
                Dim cmd As SqliteCommand = Build()
                Try
                    _reader = New OleDbDataReader(cmd, cmd.ExecuteReader(behavior), gate)
                Catch
                    cmd.Dispose()
                    Throw
                End Try
                Return _reader
            End SyncLock
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As Global.System.Data.Common.DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Private Function GateOf() As Object
            If _connection Is Nothing Then Throw New InvalidOperationException("La propriété Connection n'a pas été initialisée.")
            Return _connection.Gate
        End Function
    End Class

End Namespace
