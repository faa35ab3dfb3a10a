' Stand-in for JRO (Jet and Replication Objects), which compacts the Jet database through
' CreateObject("JRO.JetEngine"). The database here is an SQLite file: compacting writes a
' defragmented copy of it with VACUUM INTO through Mono.Data.Sqlite.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace JRO

    <ProgId("JRO.JetEngine")>
    Public Class JetEngine

        ''' <summary>
        ''' Writes a compacted copy of the database named in SourceConnection to the new file named
        ''' in DestConnection (both OLE DB connection strings). The new file must not exist.
        ''' </summary>
        Public Sub CompactDatabase(SourceConnection As String, DestConnection As String)
            Dim dest As String = DataSource(DestConnection)
            If IO.File.Exists(dest) Then Throw New IO.IOException("Database already exists: " & dest)
            Using cn As New SqliteConnection("Data Source=" & DataSource(SourceConnection))
                cn.Open()
                Using cmd = cn.CreateCommand()
                    cmd.CommandText = "VACUUM INTO ?"
                    cmd.Parameters.Add(New SqliteParameter With {.Value = dest})
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ''' <summary>The file of "Data Source=path" or "Data Source='path'", with "/" for "\".</summary>
        Private Shared Function DataSource(connection As String) As String
            Dim m = Regex.Match(connection, "Data Source\s*=\s*('([^']*)'|[^;]*)", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("No Data Source: " & connection)
            Return If(m.Groups(2).Success, m.Groups(2).Value, m.Groups(1).Value.Trim()).Replace("\"c, "/"c)
        End Function
    End Class

End Namespace
