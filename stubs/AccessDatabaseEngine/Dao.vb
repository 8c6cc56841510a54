' Stands in for DAO's DBEngine (Microsoft Office Access database engine object library) as
' frmDatabase calls it: CompactDatabase writes a compacted copy of a site file (SQLite) to the
' destination.
Imports Mono.Data.Sqlite

Namespace Global.Microsoft.Office.Interop.Access.Dao

    Public Class DBEngine

        Public Sub CompactDatabase(SrcName As String, DstName As String, Optional DstLocale As Object = Nothing, Optional Options As Object = Nothing, Optional SrcLocale As Object = Nothing)
            Dim source = System.Data.OleDb.AccessSql.LocalPath(SrcName)
            Dim destination = System.Data.OleDb.AccessSql.LocalPath(DstName)
            If Not IO.File.Exists(source) Then Throw New IO.FileNotFoundException("Could not find file '" & SrcName & "'.")
            If IO.File.Exists(destination) Then Throw New IO.IOException("Database '" & DstName & "' already exists.")
            Using con As New SqliteConnection("Data Source=" & source & ";FailIfMissing=True")
                con.Open()
                Using c As New SqliteCommand("VACUUM INTO @file", con)
                    c.Parameters.Add(New SqliteParameter("@file", destination))
                    c.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
