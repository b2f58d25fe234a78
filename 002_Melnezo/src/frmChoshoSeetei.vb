' Shows this year's items from 同一通帳管理 in DgvEx1 and lets the user tick four flags per item that
' are stored in 出力調書マスタ. On load, sub会計名表示 fills item keys and names into columns 0–1, then copies
' the stored 0/1 flags into columns 2–5. Saving, from F12 or Button12, rewrites each grid row in
' the master table inside one transaction, records history and closes the form. The sqlstr field
' is shared by loading and saving, so the save error message shows whichever statement was built
' last.
Imports System.Data.OleDb
Public Class frmChoshoSeetei
    'メモリリーク対策２「Try」とUsingでコネクションを閉じる必要あり
    Dim sqlstr As String  'SQL命令入れ

    ''' <summary>
    ''' F1 closes without writing anything; F12 first commits any cell still being edited so that a
    ''' just-toggled check is part of the grid's values, then runs the save handler directly with no
    ''' event arguments.
    ''' </summary>
    Private Sub frmChoshoSeetei_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1    '保存せずに終了
                Button1_Click(Me, Nothing)
            Case Keys.F12   '書き込み（更新）
                DgvEx1.EndEdit() 'DataGridなのでこの１行が大事
                Button12_Click(Me, Nothing)
        End Select
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The module-level connection is only created and given its connection string here;
            ' sub会計名表示 passes it to clsDB for both reads, while saving opens its own connection.
            mdl_connection = New OleDb.OleDbConnection
            mdl_connection.ConnectionString = mdl_conn
            '会計名表示処理
            sub会計名表示()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Form1_Loadでエラー")
        End Try
    End Sub
    Private Sub sub会計名表示()
        sqlstr = "select 項１,項 from 同一通帳管理"
        ' The + binds tighter than &, so the two values are combined before they are appended to
        ' the where clause.
        sqlstr &= " where 年度=" & mdl_nendo + mdl_西暦開始年
        sqlstr &= " order by 項１"
        '------------------------------------
        'データグリッドビュー関連
        Dim db As clsDB = New clsDB(sqlstr)
        Dim dtb As DataTable = New DataTable
        db.pConn = mdl_connection
        db.read()
        dtb = db.pTable
        ' DataGridViewRowCollection.Add(count) throws for a count below 1, so the empty-result
        ' case skips adding rows and leaves the grid empty.
        If dtb.Rows.Count > 0 Then DgvEx1.Rows.Add(dtb.Rows.Count)
        ' The loop runs over the query's two columns, so only grid columns 0 and 1 get the font.
        For i As Integer = 0 To dtb.Columns.Count - 1
            DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
        Next
        For k As Integer = 0 To dtb.Rows.Count - 1
            DgvEx1.Rows(k).Cells(0).Value = dtb.Rows(k).Item("項１")
            DgvEx1.Rows(k).Cells(1).Value = dtb.Rows(k).Item("項")
        Next
        '------------------------------------
        sqlstr = "select * from 出力調書マスタ order by 項１"
        ' Unlike the first query, this one reads every master row with no year filter; master rows
        ' whose key is not shown in the grid are simply ignored.
        Dim db1 As clsDB = New clsDB(sqlstr)
        Dim dtb1 As DataTable = New DataTable
        db1.pConn = mdl_connection
        db1.read()
        dtb1 = db1.pTable
        For k As Integer = 0 To dtb1.Rows.Count - 1
            For j As Integer = 0 To DgvEx1.Rows.Count() - 1
                ' Each master row is matched against every grid row by key; a grid row with no
                ' master row keeps its flag cells unset.
                If DgvEx1.Rows(j).Cells(0).Value = dtb1.Rows(k).Item("項1") Then
                    'DGVにフラグ設定
                    If dtb1.Rows(k).Item("支出調書") = 0 Then
                        DgvEx1.Rows(j).Cells(2).Value = False
                    Else
                        DgvEx1.Rows(j).Cells(2).Value = True
                    End If
                    If dtb1.Rows(k).Item("戻入調書") = 0 Then
                        DgvEx1.Rows(j).Cells(3).Value = False
                    Else
                        DgvEx1.Rows(j).Cells(3).Value = True
                    End If
                    If dtb1.Rows(k).Item("収入調書") = 0 Then
                        DgvEx1.Rows(j).Cells(4).Value = False
                    Else
                        DgvEx1.Rows(j).Cells(4).Value = True
                    End If
                    If dtb1.Rows(k).Item("戻出調書") = 0 Then
                        DgvEx1.Rows(j).Cells(5).Value = False
                    Else
                        DgvEx1.Rows(j).Cells(5).Value = True
                    End If
                End If
            Next
        Next
        DgvEx1.RowHeadersWidth = 30
    End Sub

    Private Sub DgvEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        Dim x As Integer
        x = e.ColumnIndex
        ' The IME is switched on only when entering column index 2 and disabled for every other
        ' column.
        If x = 2 Then
            DgvEx1.ImeMode = Windows.Forms.ImeMode.On
        Else
            DgvEx1.ImeMode = Windows.Forms.ImeMode.Disable
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Used by both Button1 and F1; nothing in the grid is written.
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        '登録処理（DGVと同様になす）
        Try
            ' Saving uses a fresh connection that the Using block closes, independent of the one
            ' opened at load.
            Using cn As OleDb.OleDbConnection = New OleDb.OleDbConnection
                cn.ConnectionString = mdl_conn
                cn.Open()
                Using cm As OleDbCommand = New OleDbCommand
                    cm.Connection = cn
                    ' Each row is deleted and inserted again; one transaction keeps a failed insert from
                    ' losing its row.
                    cm.Transaction = cn.BeginTransaction()
                    ' For each row, the old master row with the same key is deleted before the new
                    ' one is inserted, so a key never ends up with two rows.
                    For i As Integer = 0 To DgvEx1.Rows.Count - 1
                        'No1:削除処理
                        sqlstr = "delete from 出力調書マスタ where 項１=?"
                        cm.CommandText = sqlstr
                        cm.Parameters.Clear()
                        ' OleDb binds ? placeholders by position, so the parameter names do
                        ' nothing; prefixing with "" turns an empty cell into an empty string.
                        cm.Parameters.AddWithValue("@p1", "" & DgvEx1.Rows(i).Cells(0).Value)
                        cm.ExecuteNonQuery()
                        'No2:追加処理
                        sqlstr = "insert into 出力調書マスタ values(?"
                        sqlstr &= ",?"
                        ' Any cell value other than True writes 0.
                        If DgvEx1.Rows(i).Cells(2).Value = True Then
                            sqlstr &= ",1"
                        Else
                            sqlstr &= ",0"
                        End If
                        If DgvEx1.Rows(i).Cells(3).Value = True Then
                            sqlstr &= ",1"
                        Else
                            sqlstr &= ",0"
                        End If
                        If DgvEx1.Rows(i).Cells(4).Value = True Then
                            sqlstr &= ",1"
                        Else
                            sqlstr &= ",0"
                        End If
                        If DgvEx1.Rows(i).Cells(5).Value = True Then
                            sqlstr &= ",1"
                        Else
                            sqlstr &= ",0"
                        End If
                        sqlstr &= ")"
                        cm.CommandText = sqlstr
                        cm.Parameters.Clear()
                        cm.Parameters.AddWithValue("@p1", "" & DgvEx1.Rows(i).Cells(0).Value)
                        cm.Parameters.AddWithValue("@p2", "" & DgvEx1.Rows(i).Cells(1).Value)
                        cm.ExecuteNonQuery()
                    Next
                    ' Commit happens only after every row is written; history is recorded and the
                    ' form closed only on this path. After an exception, the form stays open and
                    ' shows the message.
                    cm.Transaction.Commit()
                    '履歴
                    sub履歴登録("", Me.Text)
                End Using
            End Using
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "(" & sqlstr & ")", "F12登録でエラー")
        End Try
    End Sub
End Class
