' Stands in for the Jet 4.0 OLE DB provider behind System.Data.OleDb (Enroll.mdb and the attendance .mdb):
' the same class names, working on an SQLite file through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Opens the file named by "Data Source=" (|DataDirectory| resolved); Provider, password and the
    ''' other Jet keys are ignored. One instance is shared by the whole program, also from
    ''' BackgroundWorker threads, so every use of the SQLite handle goes through <see cref="Gate"/>.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits Global.System.Data.Common.DbConnection

        Private _connectionString As String = ""
        Friend Inner As SqliteConnection
        Friend ReadOnly Gate As New Object

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return JetSql.DataSourcePath(_connectionString)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner IsNot Nothing AndAlso Inner.State = ConnectionState.Open Then Return ConnectionState.Open
                Return ConnectionState.Closed
            End Get
        End Property

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("La connexion est déjà ouverte.")
            Dim path As String = JetSql.DataSourcePath(_connectionString)
            If path = "" Then Throw New InvalidOperationException("Aucune source de données (Data Source) dans la chaîne de connexion.")
            ' Jet does not create a missing file; SQLite would create an empty one.
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("Fichier introuvable : '" & path & "'.", path)
            JetSql.RegisterFunctions()
            Dim builder As New SqliteConnectionStringBuilder()
            builder.DataSource = path
            builder.DefaultTimeout = 30
            SyncLock Gate
                Inner = New SqliteConnection(builder.ConnectionString)
                Inner.Open()
                Using pragma As SqliteCommand = Inner.CreateCommand()
                    pragma.CommandText = "PRAGMA busy_timeout=30000"
                    pragma.ExecuteNonQuery()
                End Using
            End SyncLock
        End Sub

        Public Overrides Sub Close()
            SyncLock Gate
                If Inner IsNot Nothing Then
                    Inner.Close()
                    Inner = Nothing
                End If
            End SyncLock
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As Global.System.Data.Common.DbTransaction
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As Global.System.Data.Common.DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
