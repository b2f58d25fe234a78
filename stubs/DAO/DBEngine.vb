' Stand-in for DAO's DBEngine (a Windows COM library): CompactDatabase on the SQLite file that the
' OleDb stand-in keeps at an .mdb path.
Namespace Global.DAO
    Public Class DBEngine
        ''' <summary>
        ''' Writes a compacted copy of the database at src into the new file dst.
        ''' </summary>
        Public Sub CompactDatabase(ByVal src As String, ByVal dst As String)
            src = src.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
            dst = dst.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
            If Not System.IO.File.Exists(src) Then Throw New System.IO.FileNotFoundException("ファイルが見つかりません。", src)
            If System.IO.File.Exists(dst) Then Throw New System.IO.IOException("既に存在します: " & dst)
            Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & src)
                cn.Open()
                Using cmd As New Mono.Data.Sqlite.SqliteCommand("VACUUM INTO @dst", cn)
                    cmd.Parameters.AddWithValue("@dst", dst)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class
End Namespace
