' Loads the rows of the table named in pTableName into the grid DgvEx1, lets the user edit and
' delete them, and saves through the same clsDB instance. Form1_Load must run first, because it
' creates mdl_connection and wdb, and Button12 (or F12) later reuses that wdb to write wTable
' back. The code column is never typed in: it is rewritten to each row's 1-based position on load,
' on row entry and after a delete. F1 closes, F3 deletes and F12 saves, logs history via sub履歴登録
' and closes.
Option Strict On
Option Explicit On
Imports System.Data.OleDb

Public Class frmTekiyoM

    Dim sqlstr As String
    ''' <summary>
    ''' Grid data source; replaced in sub摘要表示 by the table wdb read, so edits in the grid land here
    ''' before Button12 saves.
    ''' </summary>
    Dim wTable As New DataTable
    ''' <summary>
    ''' Created in sub摘要表示 and reused by Button12_Click for update, so saving before the form has
    ''' loaded would hit Nothing.
    ''' </summary>
    Dim wdb As clsDB
    Dim wRowNo As Integer '現在作業しているセルのある行番号
    ''' <summary>
    ''' Protected so a derived form can point the editor at another table before Load builds the
    ''' SELECT, which concatenates this name directly.
    ''' </summary>
    Protected pTableName As String = "摘要マスタ" '編集するテーブル（TLfrmTekiyoYoは摘要マスタ予算）

    Private Sub frmTekiyoM_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Button1_Click(Me, Nothing)

            Case Keys.F3
                Button3_Click(Me, Nothing)

            ' Focus moves to Button12 first so DgvEx1_CellValidating exits early, then EndEdit
            ' pushes the pending cell value into the grid before saving.
            Case Keys.F12
                Button12.Select()
                DgvEx1.EndEdit()
                Button12_Click(Me, Nothing)

            Case Else
        End Select

    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The module-level connection is rebuilt from mdl_conn on every load and then handed
            ' to clsDB in sub摘要表示.
            mdl_connection = New OleDbConnection()
            mdl_connection.ConnectionString = mdl_conn

            Call sub摘要表示()

        Catch ex As Exception
            MessageBox.Show((ex.Message), "Form1_Loadでエラー")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the table, binds the grid's designer columns to the result by position, renumbers
    ''' codes and sets the data source last, after the columns are mapped.
    ''' </summary>
    Private Sub sub摘要表示()
        ' DataGridViewとかに表示するデータのSELECT文を文字列で用意しておく
        sqlstr = "select 摘要コード,摘要 from " & pTableName & " order by 摘要コード"

        wdb = New clsDB(sqlstr)
        wdb.pConn = mdl_connection
        wdb.read()
        wTable = wdb.pTable

        ' DataGridViewでは列の順番にColumnIndexが振られている
        Dim max As Integer = DgvEx1.Columns.Count - 1
        Dim icolumn As Integer
        ' Column i of the grid takes column i of the query, so the grid must not have more columns
        ' than the two selected, or wTable.Columns(icolumn) throws.
        For icolumn = 0 To max Step 1
            Me.DgvEx1.Columns(icolumn).DataPropertyName = wTable.Columns(icolumn).ColumnName
            Me.DgvEx1.Columns(icolumn).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
        Next

        Dim irow As Integer
        ' Stored codes are replaced by row position, for example 3,7,9 become 1,2,3; this changes
        ' only wTable until update runs.
        For irow = 0 To wTable.Rows.Count - 1 Step 1
            wTable.Rows(irow).Item("摘要コード") = irow + 1
        Next

        DgvEx1.RowHeadersWidth = 30
        ' DataGridViewのデータソースに設定
        DgvEx1.DataSource = wTable

    End Sub

    Private Sub DgvEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        Try
            ' Column 1 holds the text, so Japanese input is on there and disabled on the numeric
            ' code column.
            Select Case e.ColumnIndex
                Case 1
                    DgvEx1.ImeMode = ImeMode.On
                Case Else
                    DgvEx1.ImeMode = ImeMode.Disable
            End Select
            ' lbl行No must be set before lbl新行 changes, because that label's TextChanged handler
            ' reads this row number.
            lbl行No.Text = CStr(e.RowIndex)
            wRowNo = e.RowIndex
            If DgvEx1.Rows(e.RowIndex).IsNewRow = True Then
                lbl新行.Text = "新行"
            Else
                lbl新行.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show((ex.Message), "DgvEx1_CellEnterでエラー")
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    ''' <summary>
    ''' Deletes the current row after confirmation, skipping the placeholder new row, then closes
    ''' the gap in codes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DgvEx1.CurrentRow Is Nothing Then
                DgvEx1.Select()
                Exit Sub
            End If
            '新行を指している時は、削除させないため
            If DgvEx1.CurrentRow.IsNewRow Then
                DgvEx1.Select()
                Exit Sub
            End If

            If MessageBox.Show("削除しますか？", "確認", _
                  MessageBoxButtons.YesNo) = DialogResult.Yes Then
                'Yesの時
                DgvEx1.Rows.Remove(DgvEx1.CurrentRow)
                '下の行のコードを詰める（コードは行の位置）
                For irow As Integer = 0 To DgvEx1.Rows.Count - 1
                    ' Renumbers every real row so codes stay 1..n; deleting the second of four
                    ' rows turns 1,3,4 into 1,2,3.
                    If Not DgvEx1.Rows(irow).IsNewRow Then DgvEx1.Rows(irow).Cells(0).Value = irow + 1
                Next
            End If
            DgvEx1.Select()

        Catch ex As Exception
            MessageBox.Show((ex.Message), "F3削除でエラー")
        End Try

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
        Try
            ' Commits the row being edited into wTable so wdb.update sees it.
            BindingContext(wTable).EndCurrentEdit()
            wdb.update()
            Call sub履歴登録("", Me.Text)

            ' Reached only when the save and history call succeed; on an exception the form stays
            ' open with its edits.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show((ex.Message), "F12登録でエラー")
        End Try

    End Sub

    Private Sub DgvEx1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellValidated

    End Sub


    ''' <summary>
    ''' Exits without checks when focus has gone to Button1 or Button12, so closing or saving is not
    ''' blocked by a message.
    ''' </summary>
    Private Sub DgvEx1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvEx1.CellValidating
        Try
            If Me.ActiveControl Is Nothing Then
                Exit Sub
            End If

            If DgvEx1.CurrentRow.IsNewRow Then
                Exit Sub
            End If
            If Me.ActiveControl.Name = "Button1" Then
                Exit Sub
            End If

            If Me.ActiveControl.Name = "Button12" Then
                Exit Sub
            End If

            Me.DgvEx1.EndEdit()

            Select Case e.ColumnIndex
                Case 0    'コード
                    If IsDBNull(DgvEx1.Rows(e.RowIndex).Cells(0).Value) OrElse _
                            IsNumeric(DgvEx1.Rows(e.RowIndex).Cells(0).Value) = False Then
                        ' Cancelling keeps focus in the cell until the code is numeric and not
                        ' DBNull.
                        e.Cancel = True
                        MessageBox.Show("数値を入力してください")
                        Exit Sub
                    End If
                    DgvEx1.Rows(e.RowIndex).Cells(1).ReadOnly = False

            End Select

            If DgvEx1.Rows(e.RowIndex).IsNewRow = True Then
                lbl新行.Text = "New"
            Else
                lbl新行.Text = "not"
            End If

        Catch ex As Exception
            MessageBox.Show((ex.Message), "DgvEx1_CellValidatingでエラー")
        End Try

    End Sub


    ''' <summary>
    ''' Every row entered, including the new row, gets its code locked and set to position plus one,
    ''' for example index 4 gets 5.
    ''' </summary>
    Private Sub DgvEx1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.RowEnter
        If e.RowIndex < 0 Then Exit Sub
        DgvEx1.Rows(e.RowIndex).Cells(0).ReadOnly = True
        DgvEx1.Rows(e.RowIndex).Cells(0).Value = e.RowIndex + 1

    End Sub


    Private Sub lbl新行_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl新行.TextChanged
        Try
            'コード読み込み時に発生
            If IsNumeric(lbl行No.Text) = False Then Exit Sub
            ' Delete is disabled while the current row is the new row; the row index comes from
            ' lbl行No as set in DgvEx1_CellEnter.
            If DgvEx1.Rows(CInt(lbl行No.Text)).IsNewRow Then
                Button3.Enabled = False
            Else
                Button3.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show((ex.Message), "lbl新行_TextChangedでエラー")
        End Try

    End Sub

End Class
