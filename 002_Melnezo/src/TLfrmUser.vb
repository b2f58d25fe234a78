Imports System.Data.OleDb

''' <summary>
''' ユーザー管理：ログインのユーザー・パスワード（８文字まで）と権限（空白は全会計、または今年度の同一通帳管理の項）
''' </summary>
Public Class TLfrmUser
    ''' <summary>
    ''' Holds the query object loaded in Load; Button12 calls its update to write the grid's changes
    ''' back.
    ''' </summary>
    Private wdb As clsDB
    ''' <summary>
    ''' The grid's data source, and the same rows Button12 checks before saving.
    ''' </summary>
    Private wTable As DataTable

    Private Sub TLfrmUser_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Button1_Click(Me, Nothing)
            Case Keys.F3
                Button3_Click(Me, Nothing)
            Case Keys.F12
                ' Moving focus to the button first takes it off the grid, so a cell still being
                ' edited is ended before the save runs.
                Button12.Select()
                Button12_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub TLfrmUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The column order matters, because the grid binds by position and column index 1 is
            ' masked as the password.
            wdb = New clsDB("select user,pass,権限 from ユーザー order by user")
            wdb.pConn = New OleDbConnection(mdl_conn)
            wdb.read()
            wTable = wdb.pTable

            ' 権限の選択肢：空白と今年度の項（登録済みの値も残す）
            Dim wItems As New List(Of String) From {""}
            Using cn As New OleDbConnection(mdl_conn)
                Using da As New OleDbDataAdapter("select 項 from 同一通帳管理 where 年度=? order by 項１", cn)
                    da.SelectCommand.Parameters.AddWithValue("@年度", mdl_nendo + mdl_西暦開始年)
                    Dim wKou As New DataTable
                    da.Fill(wKou)
                    For Each r As DataRow In wKou.Rows
                        ' The Contains check keeps a 項 that appears more than once from being
                        ' listed twice.
                        If Not wItems.Contains(r("項").ToString) Then wItems.Add(r("項").ToString)
                    Next
                End Using
            End Using
            ' Values already stored are added even if they are not in this year's list, so every
            ' saved row still has a matching choice in the combo column.
            For Each r As DataRow In wTable.Rows
                If Not wItems.Contains(r("権限").ToString) Then wItems.Add(r("権限").ToString)
            Next
            g権限.DataSource = wItems

            For i As Integer = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DataPropertyName = wTable.Columns(i).ColumnName
            Next
            DgvEx1.DataSource = wTable
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ユーザーの読込でエラー")
        End Try
    End Sub

    ''' <summary>パスワードは＊で表示し、入力中も伏せる</summary>
    Private Sub DgvEx1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DgvEx1.CellFormatting
        ' Only the displayed text is replaced, and the cell keeps the real value; "abc" shows as
        ' "***".
        If e.ColumnIndex = 1 AndAlso e.Value IsNot Nothing AndAlso Not IsDBNull(e.Value) Then
            e.Value = New String("*"c, e.Value.ToString.Length)
            e.FormattingApplied = True
        End If
    End Sub

    Private Sub DgvEx1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DgvEx1.EditingControlShowing
        If TypeOf e.Control Is TextBox Then
            ' The grid reuses one editing TextBox for all columns, so the flag is set on every
            ' edit: on for column 1 and off otherwise.
            CType(e.Control, TextBox).UseSystemPasswordChar = (DgvEx1.CurrentCell.ColumnIndex = 1)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The placeholder new row cannot be removed, so it is skipped.
        If DgvEx1.CurrentRow Is Nothing OrElse DgvEx1.CurrentRow.IsNewRow Then Exit Sub
        If MessageBox.Show("削除しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' The row leaves the grid here, but nothing reaches the database until Button12 saves.
            DgvEx1.Rows.Remove(DgvEx1.CurrentRow)
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' Both calls push a pending cell edit into wTable, so the checks below see the latest
        ' text.
        DgvEx1.EndEdit()
        BindingContext(wTable).EndCurrentEdit()
        Call sub空行除外(wTable)
        For Each r As DataRow In wTable.Rows
            ' Deleted rows are skipped. User names are trimmed before the check, but passwords are
            ' not, so a password made only of spaces passes.
            If r.RowState <> DataRowState.Deleted AndAlso (r("user").ToString.Trim = "" OrElse r("pass").ToString = "") Then
                MessageBox.Show("ユーザーとパスワードを入力してください", "入力チェック")
                Exit Sub
            End If
        Next
        ' The save runs only after every remaining row has passed. The history row is then written
        ' with the form caption as its name.
        wdb.update()
        Call sub履歴登録("", Me.Text)
        Me.Close()
    End Sub
End Class
