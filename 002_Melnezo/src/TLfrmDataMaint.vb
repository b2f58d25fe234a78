Imports System.Data.OleDb

''' <summary>
''' テーブルデータ修正：データベースの表を選び、その行を一覧で修正して登録（F12）する
''' </summary>
Public Class TLfrmDataMaint
    ''' <summary>
    ''' The clsDB for the table now shown; it stays Nothing until a table is chosen, which
    ''' Button12_Click checks.
    ''' </summary>
    Private wdb As clsDB

    Private Sub TLfrmDataMaint_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Button1_Click(Me, Nothing)
            Case Keys.F3
                Button3_Click(Me, Nothing)
            Case Keys.F12
                ' Selecting the button first takes focus from the grid, so its Validating runs and
                ' the current row is validated before the save.
                Button12.Select()
                Button12_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub TLfrmDataMaint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Using cn As New OleDbConnection(mdl_conn)
                cn.Open()
                ' The schema lists views and system tables as well; only user tables are kept,
                ' sorted by name.
                For Each r As DataRow In cn.GetSchema("Tables").Select("TABLE_TYPE = 'TABLE'", "TABLE_NAME")
                    cmbTable.Items.Add(r("TABLE_NAME"))
                Next
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "テーブル一覧の読込でエラー")
        End Try
    End Sub

    Private Sub cmbTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTable.SelectedIndexChanged
        Try
            ' Each choice builds a new clsDB, dropping any unsaved edits. The brackets let names
            ' with spaces be used.
            wdb = New clsDB("select * from [" & cmbTable.Text & "]")
            wdb.pConn = New OleDbConnection(mdl_conn)
            wdb.read()
            DgvEx1.DataSource = wdb.pTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "テーブルの読込でエラー")
        End Try
    End Sub

    Private Sub DgvEx1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvEx1.DataError
        MessageBox.Show(DgvEx1.Columns(e.ColumnIndex).HeaderText & "の値が正しくありません", "入力チェック")
        ' Cancel keeps the edit open with the bad value instead of committing it.
        e.Cancel = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' There is nothing to delete when no row is current or when it is the placeholder new row.
        If DgvEx1.CurrentRow Is Nothing OrElse DgvEx1.CurrentRow.IsNewRow Then Exit Sub
        If MessageBox.Show("削除しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' DgvEx's row collection deletes the bound DataRow, so the update removes it from the
            ' database.
            DgvEx1.Rows.Remove(DgvEx1.CurrentRow)
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If wdb Is Nothing Then Exit Sub
        ' The order matters: EndEdit commits the cell to the row, then EndCurrentEdit commits the
        ' row to the DataTable; without both, update would miss the last edit.
        DgvEx1.EndEdit()
        BindingContext(wdb.pTable).EndCurrentEdit()
        Call sub空行除外(wdb.pTable)
        wdb.update()
        Call sub履歴登録(cmbTable.Text, Me.Text)
        ' 登録後の内容を読み直す
        cmbTable_SelectedIndexChanged(Me, Nothing)
    End Sub
End Class
