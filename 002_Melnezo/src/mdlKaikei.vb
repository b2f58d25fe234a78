' Holds the connection strings used across the program and two helpers that run a query through
' clsDB on a new connection built from the given connection string.
Imports System.Data.OleDb

Module mdlKaikei

    Public pubNendo As Integer
    Public pubConnStr As String = ""                                        '基本ファイルのDB接続文字列
    Public pubConnStrKaikei As String = ""                                  '会計ファイルのDB接続文字列

    Public Function ExecuteScalar(pSql As String, pConStr As String) As Object
        Using con As New OleDbConnection(pConStr)
            Dim db As New clsDB(pSql)
            db.pConn = con
            db.read()

            ' When pTable has no rows, DBNull.Value is returned instead of Nothing, so callers
            ' should test for DBNull.
            If db.pTable.Rows.Count > 0 Then
                Return db.pTable.Rows(0).Item(0)            '該当レコードのある場合、第1レコードの第1項目を返す
            End If

            Return DBNull.Value                             '該当レコードなし
        End Using
    End Function

    Public Function ExecuteRtnTbl(pSql As String, pConStr As String) As DataTable
        Using con As New OleDbConnection(pConStr)
            Dim db As New clsDB(pSql)
            db.pConn = con
            db.read()

            Return db.pTable
        End Using
    End Function

End Module
