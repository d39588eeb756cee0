' Stands in for System.Data.OracleClient, the client of the Oracle HR servers of platforms 1 and 2.
' The "server" is an SQLite file on this machine: "Data Source=" in the connection string is its path
' (make one with `sqlite3 hr.db < platform1.sql` or platform2.sql from this folder); user and password are ignored.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OracleClient

    ''' <summary>Connection to the HR database file named by "Data Source=".</summary>
    Public NotInheritable Class OracleConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _dataSource As String = ""
        Friend Sqlite As SqliteConnection
        ' One connection is shared by the UI thread and the BackgroundWorkers: every use of it holds this lock.
        Friend ReadOnly Gate As New Object

        Public Sub New()
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                SyncLock Gate
                    Dim builder As New DbConnectionStringBuilder()
                    builder.ConnectionString = If(value, "")
                    Dim source As Object = Nothing
                    _dataSource = If(builder.TryGetValue("Data Source", source), CStr(source).Trim(), "")
                    _connectionString = If(value, "")
                End SyncLock
            End Set
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _dataSource
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                If Sqlite Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>Opens the file; a name that is no file here fails as an unknown Oracle service does.</summary>
        Public Overrides Sub Open()
            SyncLock Gate
                If Sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
                If _dataSource = "" OrElse Not File.Exists(_dataSource) Then
                    Throw New OracleException("ORA-12154: TNS:could not resolve the connect identifier specified", Nothing)
                End If
                Dim connection As New SqliteConnection("Data Source=" & _dataSource & ";FailIfMissing=True")
                connection.Open()
                Sqlite = connection
            End SyncLock
        End Sub

        Public Overrides Sub Close()
            SyncLock Gate
                If Sqlite IsNot Nothing Then
                    Sqlite.Close()
                    Sqlite = Nothing
                End If
            End SyncLock
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException("ChangeDatabase")
        End Sub

        ' The program starts no transaction (it never calls BeginTransaction).
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException("BeginTransaction")
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Dim command As New OracleCommand()
            command.Connection = Me
            Return command
        End Function
    End Class

    ''' <summary>Error raised by the HR database, its message in Oracle's form ("ORA-nnnnn: ...").</summary>
    Public NotInheritable Class OracleException
        Inherits DbException

        Friend Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>Type of the TableAdapters' Transaction property; the program never starts a transaction.</summary>
    Public NotInheritable Class OracleTransaction
        Private Sub New()
        End Sub
    End Class

End Namespace
