' Edits the month kept in the PRNDLG column of the 管理 row with SEQ 2. On load, the form reads that
' row and shows its value, or 4 when the row or the value is missing. The button checks that the
' input is from 1 to 12, inserts the row with zero values if it is absent, and then updates PRNDLG
' through a parameter.
Imports System.Data.OleDb

Public Class frmStartMonth
    Private sqlStr As String
    Private wdb As clsDB

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' IsNumeric accepts decimals, so 3.5 passes this check and CInt later rounds it to 4,
        ' while 12.5 fails because it is above 12.
        If IsNumeric(txt年.Text.Trim()) = False OrElse (CDbl(txt年.Text) < 1 OrElse CDbl(txt年.Text) > 12) Then
            MessageBox.Show("月の指定がまちがっています。（１～１２）", "月チェック")
            Return
        End If

        Using conn As OleDbConnection = New OleDbConnection
            Using com As OleDbCommand = New OleDbCommand
                sqlStr = "select * from 管理 where SEQ=2"
                wdb = New clsDB(sqlStr)

                conn.ConnectionString = mdl_conn
                conn.Open()
                wdb.pConn = conn
                wdb.read()
                If wdb.pTable.Rows.Count = 0 Then
                    ' Creating the row first gives the following update a row to change.
                    sqlStr = "insert into 管理 values(2,0,0,0)"
                    com.Connection = conn
                    com.CommandText = sqlStr
                    com.ExecuteNonQuery()
                End If

                sqlStr = "update 管理 set PRNDLG=? where SEQ=2"
                com.Connection = conn
                com.CommandText = sqlStr
                ' OleDb binds parameters by position, so the name only labels the single ?
                ' placeholder.
                com.Parameters.AddWithValue("@PRNDLG", CInt(txt年.Text.Trim()))
                com.ExecuteNonQuery()

                MessageBox.Show("更新しました。", "開始月の変更")
            End Using
        End Using

    End Sub

    Private Sub frmStartMonth_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sqlStr = "select * from 管理 where SEQ=2"

        Using conn As OleDbConnection = New OleDbConnection
            wdb = New clsDB(sqlStr)
            conn.ConnectionString = mdl_conn
            wdb.pConn = conn
            wdb.read()
            If wdb.pTable.Rows.Count > 0 Then
                If IsDBNull(wdb.pTable.Rows(0)("PRNDLG")) = False Then
                    ' A stored value is shown as it is, without the 1 to 12 check that saving
                    ' applies.
                    txt年.Text = CInt(wdb.pTable.Rows(0)("PRNDLG"))
                Else
                    txt年.Text = 4
                End If
            Else
                txt年.Text = 4
            End If
        End Using
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
