' Compacts an .mdb file with DAO. The file named pMdb in a DataSP2015 folder is compacted into
' wkS.mdb, the original is deleted, the compacted copy is copied back under the original name, and
' wkS.mdb is removed. The folder is under mdl_SeverName when that is non-empty, and the copy under
' the startup folder is then compacted as well. Returns True on success; otherwise it shows the
' error and returns False.
Imports DAO
Imports System.IO

Public Class clsSaiteki

    Public Function fSaiteki(ByVal pMdb As String) As Boolean
        Dim ss As String
        Dim dbe As New DAO.DBEngine

        Try
            If mdl_SeverName <> "" Then
                ss = mdl_SeverName & "\DataSP2015\"
            Else
                ss = System.Windows.Forms.Application.StartupPath & "\DataSP2015\"
            End If

            ' The missing-file message does not stop the method. CompactDatabase then fails, and
            ' the Catch returns False.
            If Not File.Exists(ss & pMdb) Then
                MessageBox.Show("ファイルなし")
            End If

            '再圧縮
            dbe.CompactDatabase(ss & pMdb, ss & "wkS.mdb")
            File.Delete(ss & pMdb)
            File.Copy(ss & "wkS.mdb", ss & pMdb)
            File.Delete(ss & "wkS.mdb")

            If ss <> System.Windows.Forms.Application.StartupPath & "\DataSP2015\" Then
                '再圧縮
                dbe.CompactDatabase(System.Windows.Forms.Application.StartupPath & "\DataSP2015\" & pMdb, System.Windows.Forms.Application.StartupPath & "\DataSP2015\wkS.mdb")
                File.Delete(System.Windows.Forms.Application.StartupPath & "\DataSP2015\" & pMdb)
                File.Copy(System.Windows.Forms.Application.StartupPath & "\DataSP2015\wkS.mdb", System.Windows.Forms.Application.StartupPath & "\DataSP2015\" & pMdb)
                File.Delete(System.Windows.Forms.Application.StartupPath & "\DataSP2015\wkS.mdb")
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "データベース最適化の失敗")
            Return False
        End Try

    End Function

End Class
