Imports System.Data.OleDb

''' <summary>
''' 元号マスタ：NO・元号・開始西暦年の一覧、追加・変更・行削除（F3）、登録（F12）
''' </summary>
Public Class TLfrmGengo
    Private wdb As clsDB
    Private wTable As DataTable

    Private Sub TLfrmGengo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Button1_Click(Me, Nothing)
            Case Keys.F3
                Button3_Click(Me, Nothing)
            Case Keys.F12
                Button12.Select()
                Button12_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub TLfrmGengo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' 列の順は表のまま（frmNendoChange は２列目を元号として読む）
            wdb = New clsDB("select NO,元号,開始西暦年 from 元号マスタ order by NO")
            wdb.pConn = New OleDbConnection(mdl_conn)
            wdb.read()
            wTable = wdb.pTable
            ' The grid's designer columns are bound by position to the query columns, so column 0
            ' shows NO and column 1 shows 元号. The grid must not have more columns than the query's
            ' three, or wTable.Columns(i) fails.
            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DataPropertyName = wTable.Columns(i).ColumnName
            Next
            ' Binding comes after the DataPropertyName values are set, so the data fills the
            ' designer columns.
            DgvEx1.DataSource = wTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "元号マスタの読込でエラー")
        End Try
    End Sub

    Private Sub DgvEx1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvEx1.DataError
        ' The message assumes a bad value can only come from a numeric column.
        MessageBox.Show("数値を入力してください", "入力チェック")
        e.Cancel = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DgvEx1.CurrentRow Is Nothing OrElse DgvEx1.CurrentRow.IsNewRow Then Exit Sub
        If MessageBox.Show("削除しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            DgvEx1.Rows.Remove(DgvEx1.CurrentRow)
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        DgvEx1.EndEdit()
        ' EndEdit commits the cell, then EndCurrentEdit commits the row, so the check below sees
        ' the last value typed.
        BindingContext(wTable).EndCurrentEdit()
        Call sub空行除外(wTable)
        For Each r As DataRow In wTable.Rows
            ' Deleted rows are skipped because their fields cannot be read. One bad row, such as a
            ' NO of "abc" or an empty 元号, stops the whole save before update, and the form stays
            ' open.
            If r.RowState <> DataRowState.Deleted AndAlso (Not IsNumeric(r("NO")) OrElse r("元号").ToString.Trim = "" OrElse Not IsNumeric(r("開始西暦年"))) Then
                MessageBox.Show("NO・元号・開始西暦年を入力してください", "入力チェック")
                Exit Sub
            End If
        Next
        ' The update runs only after every remaining row has passed the check.
        wdb.update()
        Call sub履歴登録("", Me.Text)
        ' Unlike the table maintenance form, this form closes after a save instead of reloading.
        Me.Close()
    End Sub
End Class
