' Stands in for JRO.JetEngine (Jet Replication Objects), created with CreateObject("JRO.JetEngine"):
' compacts a database file, here an SQLite file (see OleDbConnection.vb).
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

Namespace Global.JRO

    <ComVisible(True), ProgId("JRO.JetEngine")>
    Public Class JetEngine

        ''' <summary>
        ''' Writes a compacted copy of the source database to the destination; both are Jet connection
        ''' strings. Like Jet, it fails when the source is missing or the destination already exists.
        ''' </summary>
        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim source As String = Global.System.Data.OleDb.JetSql.DataSourcePath(SourceConnection)
            Dim destination As String = Global.System.Data.OleDb.JetSql.DataSourcePath(Destconnection)
            If Not IO.File.Exists(source) Then Throw New IO.FileNotFoundException("Fichier introuvable : '" & source & "'.", source)
            If IO.File.Exists(destination) Then Throw New IO.IOException("La base de données '" & destination & "' existe déjà.")
            Dim builder As New SqliteConnectionStringBuilder()
            builder.DataSource = source
            Using con As New SqliteConnection(builder.ConnectionString)
                con.Open()
                Using cmd As SqliteCommand = con.CreateCommand()
                    cmd.CommandText = "VACUUM INTO @dst"
                    cmd.Parameters.Add(New SqliteParameter("@dst", destination))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class

End Namespace
