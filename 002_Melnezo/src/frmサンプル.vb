''' <summary>
''' Loads the rows of 会計科目マスタ into DgvEx1 when the form opens and adjusts input as the user moves
''' between grid cells. Form1_Load must create the shared connection and set its connection string
''' before sub会計名表示 runs the query through clsDB. The grid's columns are bound by position to the
''' query's result columns. The CellEnter handler uses those same positions to switch IME mode and
''' to prefill new rows.
''' </summary>
Public Class frmサンプル
    Dim sqlstr As String

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mdl_connection = New System.Data.OleDb.OleDbConnection
        mdl_connection.ConnectionString = mdl_conn

        Call sub会計名表示()

    End Sub
    Private Sub sub会計名表示()

        ' Column order here matters: the loop below binds grid column i to result column i, so
        ' column 0 is 開始月 and column 5 is 収支.
        sqlstr = "select 開始月,会計名コード,項,目,節,収支 from 会計科目マスタ order by 会計名コード"
        Dim c As New clsDB(sqlstr)
        Dim dt As New DataTable
        c.pConn = mdl_connection
        c.read()
        dt = c.pTable

        ' The grid must not have more columns than the six selected, or dt.Columns(i) fails.
        For i As Integer = 0 To DgvEx1.Columns.Count - 1
            DgvEx1.Columns(i).DataPropertyName = dt.Columns(i).ColumnName
            DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
        Next i
        DgvEx1.RowHeadersWidth = 30
        DgvEx1.DataSource = dt

    End Sub

    Private Sub DgvEx1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        ' Indexes 2 to 4 are 項, 目 and 節 in the query order, the columns that take IME input.
        Select Case e.ColumnIndex
            Case 2, 3, 4
                DgvEx1.ImeMode = ImeMode.On
            Case Else
                DgvEx1.ImeMode = ImeMode.Disable
        End Select
        ' On the new-row placeholder, 開始月 is copied from the row above and 収支 defaults to "収入".
        If DgvEx1.CurrentRow.IsNewRow = True Then
            ' This check ensures a row above exists: with one data row plus the new row, Count is
            ' 2 and RowIndex - 1 is 0.
            If DgvEx1.Rows.Count > 1 Then
                If IsDBNull(DgvEx1.Rows.Item(e.RowIndex - 1).Cells(0).Value) = False Then
                    DgvEx1.Rows.Item(e.RowIndex).Cells(0).Value = DgvEx1.Rows.Item(e.RowIndex - 1).Cells(0).Value
                End If
            End If
            DgvEx1.Rows.Item(e.RowIndex).Cells(5).Value = "収入"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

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

    End Sub
End Class
