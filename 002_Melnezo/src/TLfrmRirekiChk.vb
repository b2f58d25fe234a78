Imports System.Data.OleDb

''' <summary>
''' 履歴管理：今年度の処理履歴（sub履歴登録が書く行）を新しい順に表示する
''' </summary>
Public Class TLfrmRirekiChk

    ''' <summary>
    ''' F1 works like the close button; Button1_Click ignores its arguments, so passing Nothing is
    ''' harmless.
    ''' </summary>
    Private Sub TLfrmRirekiChk_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then Button1_Click(Me, Nothing)
    End Sub

    Private Sub TLfrmRirekiChk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Text = mdl_gengo & " " & mdl_nendo & "年度"
        Try
            Dim wTable As New DataTable
            Using cn As New OleDbConnection(mdl_conn)
                Using da As New OleDbDataAdapter("select * from 処理履歴 where 年度=? order by SEQ desc", cn)
                    ' The 年度 column stores the year number plus mdl_西暦開始年, so the filter adds the
                    ' same offset to mdl_nendo.
                    da.SelectCommand.Parameters.AddWithValue("@年度", mdl_nendo + mdl_西暦開始年)
                    da.Fill(wTable)
                End Using
            End Using
            ' 列は sub履歴登録 の順：SEQ、処理名、内容、日付、時刻、年度、ユーザー
            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                ' Columns are bound by position, so each designer column must sit at the same
                ' index as its table column; if the grid has more columns than the query returns,
                ' this throws and the Catch shows the message.
                DgvEx1.Columns(i).DataPropertyName = wTable.Columns(i).ColumnName
            Next
            ' The date column shows only the date part of each value.
            g日付.DefaultCellStyle.Format = "yyyy/MM/dd"
            DgvEx1.DataSource = wTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "処理履歴の読込でエラー")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
