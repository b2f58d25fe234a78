' Edits the one row with SEQ=1 in the 基本情報 table. On load, its 学校名 and 事務長氏名 columns fill two text
' boxes. Button1 saves the boxes back, and Button2 closes without saving. Saving first inserts a
' bare SEQ=1 row when a query finds none, then updates both columns on a second connection. Errors
' on either path are shown in a message box.
Imports System.Data.OleDb

Public Class frmKihonInfoM
    Dim wdb As clsDB
    Dim wTable As New DataTable
    Dim sqlstr As String

    Private Sub frmKihonInfoM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt学校名.Text = ""
        txt事務長名.Text = ""
        Try
            ' clsDB gets the query and this connection, and its pTable holds the rows read.
            Using adp As New OleDbConnection
                sqlstr = "select * from 基本情報 where SEQ=1"
                wdb = New clsDB(sqlstr)
                adp.ConnectionString = mdl_conn
                wdb.pConn = adp
                wdb.read()
                wTable = wdb.pTable
                ' With no SEQ=1 row, both boxes keep the blank text set above.
                If wTable.Rows.Count > 0 Then
                    txt学校名.Text = wTable.Rows(0)("学校名").ToString.Trim
                    txt事務長名.Text = wTable.Rows(0)("事務長氏名").ToString.Trim
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "基本情報の読込")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            '存在チェック
            Using adp As New OleDbConnection
                Using cmd As New OleDbCommand
                    adp.ConnectionString = mdl_conn
                    adp.Open()
                    sqlstr = "select * from 基本情報 where SEQ=1"
                    cmd.Connection = adp
                    cmd.CommandText = sqlstr
                    Dim rec As Boolean = False
                    Using dr As OleDbDataReader = cmd.ExecuteReader
                        If dr.HasRows Then rec = True Else rec = False
                    End Using
                    ' The insert guarantees the update below has a row to change, so a first save
                    ' still stores the values.
                    If rec = False Then
                        sqlstr = "insert into 基本情報 (SEQ) values (1)"
                        cmd.Connection = adp
                        cmd.CommandText = sqlstr
                        cmd.ExecuteNonQuery()
                    End If
                End Using
            End Using
            Using adp As New OleDbConnection
                Using cmd As New OleDbCommand
                    adp.ConnectionString = mdl_conn
                    adp.Open()
                    ' OleDb binds ? placeholders by position, not by name, so parameters must be
                    ' added in the same order as the columns.
                    sqlstr = "update 基本情報 set"
                    sqlstr &= " 学校名=?"
                    sqlstr &= ",事務長氏名=?"
                    sqlstr &= " where SEQ=1"
                    cmd.Connection = adp
                    cmd.CommandText = sqlstr
                    ' ASCII apostrophes are replaced with full-width ones before storing.
                    cmd.Parameters.AddWithValue("@学校名", Me.txt学校名.Text.Trim.Replace("'", "’"))
                    cmd.Parameters.AddWithValue("@事務長氏名", Me.txt事務長名.Text.Trim.Replace("'", "’"))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "基本情報登録処理でエラー")
        End Try
        ' Closing runs after a successful save and after a failed one.
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
