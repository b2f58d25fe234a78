' Edits one year's account master (会計科目マスタ) in a grid and saves it, with the year always computed
' as mdl_nendo + mdl_西暦開始年. Loading fills grid columns 0–5 by position and adds a delete checkbox
' as column 6. The cell and row validation events check codes and names as the user edits, and the
' lbl行No and lbl新行 labels pass the current row's index and new-row state between handlers. F3 and
' F9 only remove grid rows. F12 rewrites the year's master rows, updates 会計管理, lets frmKaikeiM2
' edit the per-項 settings, and then rebuilds 同一通帳管理 from the result.
Option Strict Off

Imports System.Data.OleDb
Imports System.IO

Public Class frmKaikeiM
    ''' <summary>
    ''' SQL text shared by every method; the F9 and F12 error messages show whichever statement was
    ''' built last.
    ''' </summary>
    Dim sqlstr As String
    ''' <summary>
    ''' wTable receives the rows read at load time; wTable2 holds one row per distinct (項１, 項) pair,
    ''' which F12 builds and hands to frmKaikeiM2.
    ''' </summary>
    Dim wTable, wTable2 As DataTable
    Dim wRowNo As Integer
    ''' <summary>
    ''' Query helper reused by the load, CSV and validation code; Button12_Click declares its own
    ''' local wdb, which hides this one.
    ''' </summary>
    Dim wdb As clsDB
    ''' <summary>
    ''' Code of the offending row, quoted in the RowValidating error messages.
    ''' </summary>
    Dim StrKaikeiCode As String = ""

#Region "フォーム　KEY DOWN"
    ''' <summary>
    ''' Each key selects its button before calling the handler, so ActiveControl names that button;
    ''' Button12_Click and the validation handlers depend on that name.
    ''' </summary>
    Private Sub frmKaikeiM_KeyDown(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.KeyEventArgs) _
                                   Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1 : Button1.Select() : Button1_Click(Me, Nothing) '終了(F1)
            Case Keys.F3 : Button3.Select() : Button3_Click(Me, Nothing) '行削除(F3)
            Case Keys.F7 : Button7.Select() : Button7_Click(Me, Nothing) 'CSV出力(F7)
            Case Keys.F8 : Button8.Select() : Button8_Click(Me, Nothing) '印刷(F8)
            ' EndEdit commits a pending checkbox click, so Cells(6).Value holds the tick before
            ' the rows are scanned.
            Case Keys.F9 : DgvEx1.EndEdit() : Button9.Select() : Button9_Click(Me, Nothing) 'チェック削除(F9)
            ' If grid validation cancels the focus move to Button12, ActiveControl stays on the
            ' grid and Button12_Click does nothing.
            Case Keys.F12 : DgvEx1.EndEdit() : Button12.Select() : Button12_Click(Me, Nothing) '登録(F12)
        End Select
    End Sub
#End Region

#Region "フォーム　LOAD"
    Private Sub Form1_Load(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                           Handles MyBase.Load
        Try
            ' Mono re-binds the grid, moving the current cell to the top row, when the form's
            ' BindingContext is first made; the first 収支 combo box would make it.
            Me.BindingContext = New BindingContext
            ' A fresh connection is made from mdl_conn and left unopened; sub会計名表示 passes it to
            ' clsDB as pConn.
            mdl_connection = New OleDbConnection
            mdl_connection.ConnectionString = mdl_conn
            sub会計名表示()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "会計名表示エラー")
        End Try

    End Sub
#End Region

#Region "会計名表示メソッド"
    ''' <summary>
    ''' Rebuilds the grid from the database, discarding any unsaved edits; it is called at load time
    ''' and again after the 会計名 form closes.
    ''' </summary>
    Private Sub sub会計名表示()
        DgvEx1.Rows.Clear()
        DgvEx1.Columns(0).Visible = True

        ' The select list order (開始月, code, 項, 目, 節, 収支) must match grid columns 0–5, because the
        ' copy loop below maps cells by index.
        sqlstr = "select 開始月,会計名コード,項,目,節,収支 from 会計科目マスタ"
        sqlstr &= " where 年度=" & (mdl_nendo + mdl_西暦開始年)
        sqlstr &= " order by 会計名コード"
        wdb = New clsDB(sqlstr)
        wTable = New DataTable
        Try
            wdb.pConn = mdl_connection
            wdb.read()
            wTable = wdb.pTable

            '会計名等のフォント設定
            Dim i As Integer
            For i = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
            Next

            DgvEx1.RowHeadersWidth = 30

            ' Adds one empty grid row per table row first, so the nested loop can fill each cell
            ' at the same index.
            For i = 0 To wTable.Rows.Count - 1
                DgvEx1.Rows.Add(1)
            Next i


            Dim j As Integer
            For i = 0 To wTable.Rows.Count - 1
                For j = 0 To wTable.Columns.Count - 1
                    DgvEx1.Rows(i).Cells(j).Value = wTable.Rows(i).Item(j)
                Next j
            Next i
            '削除＿チェックボックス
            Dim CheBox1 As New DataGridViewCheckBoxColumn()
            ' The checkbox column is added only once; on a reload the grid already has 7 columns,
            ' and the new CheBox1 is simply not used.
            If DgvEx1.Columns.Count < 7 Then
                CheBox1.HeaderText = "削除"
                DgvEx1.Columns.Add(CheBox1)
            End If
            ' Every row starts unticked, so F9 removes only rows ticked since the last load.
            For i = 0 To DgvEx1.Rows.Count - 1
                DgvEx1.Rows(i).Cells(6).Value = False
            Next i

            ' 開始月 stays in column 0 for the index mapping but is hidden from the user.
            DgvEx1.Columns(0).Visible = False
            DgvEx1.Columns(6).Width = 50

        Catch ex As Exception
            MessageBox.Show(ex.Message, "会計名・取得エラー")
        End Try

    End Sub
#End Region

#Region "CellEnterイベント"
    ''' <summary>
    ''' Sets the IME for the cell, defaults 収支 on the new row, and records the row index and new-row
    ''' state in the labels.
    ''' </summary>
    Private Sub DgvEx1_CellEnter(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                    Handles DgvEx1.CellEnter
        Try
            'IMEモードの制御
            Select Case e.ColumnIndex
                ' Columns 2–4 hold the Japanese 項/目/節 names, so the IME is on there; the code and
                ' other columns disable it.
                Case 2, 3, 4
                    Me.DgvEx1.ImeMode = ImeMode.On
                Case Else
                    Me.DgvEx1.ImeMode = ImeMode.Disable
            End Select

            If DgvEx1.CurrentRow.IsNewRow Then
                DgvEx1.Rows(e.RowIndex).Cells(5).Value = "収入"
            End If

            ' lbl行No is set before lbl新行, because lbl新行's TextChanged handler reads lbl行No to find
            ' the row.
            lbl行No.Text = e.RowIndex
            wRowNo = e.RowIndex

            If DgvEx1.Rows(e.RowIndex).IsNewRow Then
                lbl新行.Text = "新行"
            Else
                lbl新行.Text = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "グリッド・セルエンターでエラー")
        End Try

    End Sub
#End Region

#Region "終了(F1)ボタン"
    Private Sub Button1_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button1.Click
        Me.Close()
    End Sub
#End Region

#Region "Button2_Click"
    Private Sub Button2_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button2.Click

    End Sub
#End Region

#Region "行削除(F3)ボタン"
    ''' <summary>
    ''' Removes only the current grid row; the database changes only when F12 rewrites the whole
    ''' year from the grid.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button3.Click
        Try
            If DgvEx1.CurrentRow Is Nothing Then DgvEx1.Select() : Exit Sub
            ' The uncommitted new row cannot be removed, so the method just returns focus to the
            ' grid.
            If DgvEx1.CurrentRow.IsNewRow Then DgvEx1.Select() : Exit Sub
            If MessageBox.Show("削除しますか？", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DgvEx1.Rows.Remove(DgvEx1.CurrentRow)
            End If
            DgvEx1.Select()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "F3削除でエラー")
        End Try
    End Sub
#End Region

#Region "Button4_Click"
    Private Sub Button4_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button4.Click

    End Sub
#End Region

#Region "Button5_Click"
    Private Sub Button5_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button5.Click

    End Sub
#End Region

#Region "Button6_Click"
    Private Sub Button6_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button6.Click

    End Sub
#End Region

#Region "CSV出力(F7)ボタン"
    ''' <summary>
    ''' Exports the year's master as it is stored in the database, not the grid, so unsaved edits
    ''' are not included.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button7.Click
        Try
            '会計名マスタの取得
            sqlstr = "select 開始月,会計名コード,項,目,節,収支 from 会計科目マスタ"
            sqlstr &= " where 年度=" & (mdl_nendo + mdl_西暦開始年)
            sqlstr &= " order by 会計名コード"
            wdb = New clsDB(sqlstr)
            wdb.pConn = mdl_connection
            wdb.read()

            'ファイルの作成(会計マスタデータ.csv)
            Dim dlg As New FolderBrowserDialog()
            Dim strFolder As String = ""

            '説明を指定する
            dlg.Description = "フォルダを指定してください。"
            'ルートフォルダを指定する
            'デフォルトでDesktop
            dlg.RootFolder = Environment.SpecialFolder.Desktop
            '新しいフォルダの作成する
            dlg.ShowNewFolderButton = True
            'ダイアログを表示する
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strFolder = dlg.SelectedPath
                ' With no rows, no file is created and a message is shown instead.
                If wdb.pTable.Rows.Count > 0 Then
                    ' The fixed file name is overwritten on each export (append is False).
                    ' Shift_JIS is used so the Japanese text opens in Excel, as the closing
                    ' message says.
                    Dim wStreamWrite As New StreamWriter(strFolder & "\会計マスタデータ.csv", _
                                                         False, _
                                                         System.Text.Encoding.GetEncoding("shift_jis"))

                    Try
                        Dim i As Integer
                        Dim wstr As String
                        For i = 0 To wdb.pTable.Rows.Count - 1
                            '１行目の文字列
                            If i = 0 Then
                                wstr = "会計コード,会計名(項),科目名(目),費目名(節),収支区分"
                                wStreamWrite.WriteLine(wstr)
                            End If

                            ' Items 1–5 (code, 項, 目, 節, 収支) are joined with commas; item 0, 開始月,
                            ' is left out.
                            wstr = wdb.pTable.Rows(i).Item(1) & "," & _
                                   wdb.pTable.Rows(i).Item(2) & "," & _
                                   wdb.pTable.Rows(i).Item(3) & "," & _
                                   wdb.pTable.Rows(i).Item(4) & "," & _
                                   wdb.pTable.Rows(i).Item(5)
                            wStreamWrite.WriteLine(wstr)
                        Next
                        wStreamWrite.Close()

                    Finally
                        ' Dispose in Finally closes the file even if a WriteLine throws; after a
                        ' normal Close, disposing again does nothing harmful.
                        If Not wStreamWrite Is Nothing Then wStreamWrite.Dispose()
                    End Try

                    MessageBox.Show("出力しました。(会計マスタデータ.csv)。エクセルで開けます。")
                Else
                    MessageBox.Show("出力するデータはありません")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "インデックス印刷(F8)ボタン"
    Private Sub Button8_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button8.Click

        Dim frmPrnKaikeiM As New frmPrnKaikeiM
        frmPrnKaikeiM.ShowDialog()
    End Sub
#End Region

#Region "一括削除(F9)ボタン"
    ''' <summary>
    ''' Ticked rows are removed from the grid only; as the prompt says, they leave the table when
    ''' F12 rewrites it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles Button9.Click
        If MessageBox.Show("チェックしたデータ行を全て削除します。" & vbCrLf & _
                           "登録(F12)で完全に削除します。", _
                           "削除確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

            Try
                mdl_connection = New OleDbConnection
                mdl_connection.ConnectionString = mdl_conn
                mdl_connection.Open()
                Dim i As Integer
                ' The loop runs from the bottom up, so removing row i does not shift the rows not
                ' yet visited.
                For i = DgvEx1.Rows.Count - 1 To 0 Step -1
                    If DgvEx1.Rows(i).IsNewRow Then
                    Else
                        ' Under Option Strict Off the cell's object value is compared with True
                        ' directly.
                        If DgvEx1.Rows(i).Cells(6).Value = True Then
                            DgvEx1.Rows.RemoveAt(i)
                        End If
                    End If
                Next i
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbCrLf & "(" & sqlstr & ")", "F9一括削除でエラー")
            End Try
        End If

    End Sub
#End Region

#Region "Button10_Click"
    Private Sub Button10_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles Button10.Click

    End Sub
#End Region

#Region "Button11_Click"
    Private Sub Button11_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles Button11.Click

    End Sub
#End Region

#Region "登録(F12)ボタン"
    ''' <summary>
    ''' Runs only when Button12 holds focus, either from a click or after the F12 key has selected
    ''' it. Otherwise nothing happens.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles Button12.Click
        If Me.ActiveControl.Name = "Button12" Then
            Try
                mdl_connection = New OleDbConnection
                mdl_connection.ConnectionString = mdl_conn
                mdl_connection.Open()
                ' The year's rows are deleted and written again in one transaction, so a failed write
                ' leaves them as they were.
                Dim wTran As OleDbTransaction = mdl_connection.BeginTransaction()

                '会計マスタ登録(ここから)
                Dim wTable3 As DataTable
                Dim wdb As clsDB
                Dim nendo As Integer
                nendo = mdl_西暦開始年 + mdl_nendo
                ' Every master row for the year is removed first; the loop below reinserts one row
                ' per valid grid row.
                sqlstr = "delete from 会計科目マスタ"
                sqlstr &= " where 年度=" & nendo
                mdl_cmd = mdl_connection.CreateCommand()
                mdl_cmd.Transaction = wTran
                mdl_cmd.CommandText = sqlstr
                mdl_cmd.ExecuteNonQuery()
                Dim i As Integer
                For i = 0 To DgvEx1.Rows.Count - 1
                    ' Only rows whose code is present, at most 6 characters long and numeric are
                    ' reinserted. Any other row, such as the empty new row, is left out and so
                    ' disappears from the table.
                    If Not DgvEx1.Rows(i).Cells(1).Value Is Nothing _
                   AndAlso DgvEx1.Rows(i).Cells(1).Value.ToString.Length <= 6 _
                   AndAlso IsNumeric(DgvEx1.Rows(i).Cells(1).Value) Then
                        ' The values have no column list, so they must follow the table's column
                        ' order: the literal 4, the code, an empty field, 項, 目, 節, 収支, two empty
                        ' fields, the code's first character, and the year.
                        sqlstr = "insert into 会計科目マスタ values("
                        sqlstr &= "4,'"
                        sqlstr &= DgvEx1.Rows(i).Cells(1).Value.ToString.Trim & "','"
                        sqlstr &= "','"
                        ' Single quotes are doubled so names containing an apostrophe stay inside
                        ' their SQL string literal.
                        sqlstr &= DgvEx1.Rows(i).Cells(2).Value.ToString.Trim.Replace("'", "''") & "','"
                        sqlstr &= DgvEx1.Rows(i).Cells(3).Value.ToString.Trim.Replace("'", "''") & "','" & _
                                  DgvEx1.Rows(i).Cells(4).Value.ToString.Trim.Replace("'", "''") & "','"
                        sqlstr &= DgvEx1.Rows(i).Cells(5).Value & "','','"
                        ' The code's first character (for code 301 it is '3') is stored in the
                        ' row; later queries group and match on 項１.
                        sqlstr &= "','" & DgvEx1.Rows(i).Cells(1).Value.ToString.Substring(0, 1) & "',"
                        sqlstr &= nendo & ")"
                        Try
                            mdl_cmd = mdl_connection.CreateCommand()
                            mdl_cmd.Transaction = wTran
                            mdl_cmd.CommandText = sqlstr
                            mdl_cmd.ExecuteNonQuery()

                            '会計管理(項目・目・節)の更新
                            sqlstr = "update 会計管理 set 項='" & DgvEx1.Rows(i).Cells(2).Value.ToString.Trim.Replace("'", "''") & "',"
                            sqlstr &= "目='" & DgvEx1.Rows(i).Cells(3).Value.ToString.Trim.Replace("'", "''") & "',"
                            sqlstr &= "節='" & DgvEx1.Rows(i).Cells(4).Value.ToString.Trim.Replace("'", "''")
                            sqlstr &= "' where 会計名コード='" & DgvEx1.Rows(i).Cells(1).Value
                            sqlstr &= "' and 西暦年度=" & mdl_nendo + mdl_西暦開始年
                            mdl_cmd.CommandText = sqlstr
                            mdl_cmd.ExecuteNonQuery()

                        Catch ex As Exception
                            ' Rethrowing sends the error to the outer handler before Commit, so
                            ' the transaction is never committed.
                            Throw
                        End Try

                    End If
                Next
                wTran.Commit()
                ' Later commands reuse mdl_cmd after the commit, so the finished transaction is
                ' detached from it.
                mdl_cmd.Transaction = Nothing
                '会計マスタ登録(ここまで)

                '(同一通帳管理)データの作成(ここから)
                'データの取得
                sqlstr = "select 項１,項,'しない' as 同一通帳管理 ,年度 from 会計科目マスタ"
                sqlstr &= " where 年度=" & (mdl_nendo + mdl_西暦開始年)
                sqlstr &= " group by 項１,項,年度 order by 項１,項"
                wdb = New clsDB(sqlstr)
                wdb.pConn = mdl_connection
                wdb.read()
                wTable2 = wdb.pTable

                '同一通帳管理データの取得
                sqlstr = "select * from 同一通帳管理"
                sqlstr &= " where 年度=" & (mdl_nendo + mdl_西暦開始年)
                sqlstr &= " order by 項１"
                wdb = New clsDB(sqlstr)
                wdb.pConn = mdl_connection
                wdb.read()
                wTable3 = wdb.pTable

                '同一通帳管理データのアップデート
                Dim k As Integer
                ' wdb now holds the existing 同一通帳管理 rows; each saved setting is copied onto the
                ' matching pair in wTable2, replacing the default.
                For k = 0 To wdb.pTable.Rows.Count - 1
                    For i = 0 To wTable2.Rows.Count - 1
                        If wTable2.Rows(i)("項１") = wdb.pTable.Rows(k)("項１") And _
                            wTable2.Rows(i)("項") = wdb.pTable.Rows(k)("項") Then

                            wTable2.Rows(i)("同一通帳管理") = wdb.pTable.Rows(k)("同一通帳管理")

                        End If
                    Next i
                Next k

                'フォーム表示
                Dim frmKaikeiM2 As New frmKaikeiM2
                ' frmKaikeiM2 edits wTable2 through pDt while this form is hidden, and the result
                ' is read back after it closes.
                frmKaikeiM2.pDt = wTable2
                subFormOpn(frmKaikeiM2)
                wTable2 = frmKaikeiM2.pDt

                '同一通帳管理に削除項目があった場合
                Dim j As Integer
                Dim wFlg As Boolean
                Dim wNewRow As DataRow
                ' Adds a blank row to wTable3 for each pair that has no existing 同一通帳管理 row, with
                ' empty bank fields, so that every pair finds a row in the insert loop below.
                For i = 0 To wTable2.Rows.Count - 1
                    wFlg = False
                    For j = 0 To wdb.pTable.Rows.Count - 1
                        If wTable2.Rows(i)("項１") = wdb.pTable.Rows(j)("項１") And _
                            wTable2.Rows(i)("項") = wdb.pTable.Rows(j)("項") Then

                            wFlg = True
                        End If
                    Next j
                    If wFlg = False Then
                        wNewRow = wTable3.NewRow
                        wNewRow("項１") = wTable2.Rows(i)("項１")
                        wNewRow("項") = wTable2.Rows(i)("項")
                        wNewRow("同一通帳管理") = wTable2.Rows(i)("同一通帳管理")
                        wNewRow("年度") = wTable2.Rows(i)("年度")
                        wNewRow("itakuCD") = ""
                        wNewRow("bankCD") = ""
                        wNewRow("bankName") = ""
                        wNewRow("bankKana") = ""
                        wNewRow("shitenCD") = ""
                        wNewRow("shitenName") = ""
                        wNewRow("shitenKana") = ""
                        wNewRow("kouzaType") = ""
                        wNewRow("kouzaNo") = ""
                        wNewRow("irainin") = ""
                        wTable3.Rows.Add(wNewRow)
                    End If
                Next

                '再ソート
                Dim dv As New DataView(wTable3)
                ' ToTable produces a new table sorted by 項１, and wTable3 is replaced by it.
                dv.Sort = "項１"
                wTable3 = dv.ToTable()

                '同一通帳管理テーブルの削除
                sqlstr = "delete from 同一通帳管理"
                sqlstr &= " where 年度=" & (mdl_nendo + mdl_西暦開始年)
                mdl_cmd.CommandText = sqlstr
                mdl_cmd.ExecuteNonQuery()

                '同一通帳管理データの登録
                Dim wAryRow() As DataRow
                Dim row As DataRow
                ' Walks the edited pairs. Each wTable3 row matching a pair gives one insert,
                ' taking 同一通帳管理 from wTable2 and the bank fields from the matching row. Stored
                ' pairs that no longer occur in the master are not written back.
                For i = 0 To wTable2.Rows.Count - 1
                    wAryRow = wTable3.Select("項１ = '" & _
                                             wTable2.Rows(i)("項１").ToString.Replace("'", "''") & _
                                             "' and 項 = '" & _
                                             wTable2.Rows(i)("項").ToString.Replace("'", "''") & _
                                             "'")
                    If wAryRow.Length > 0 Then
                        For Each row In wAryRow
                            '同一通帳管理テーブルへの登録
                            sqlstr = "insert into 同一通帳管理 values('" & _
                                     wTable2.Rows(i)("項１").ToString.Replace("'", "''")
                            sqlstr &= "','" & wTable2.Rows(i)("項").ToString.Replace("'", "''")
                            sqlstr &= "','" & wTable2.Rows(i)("同一通帳管理").ToString.Replace("'", "''") & "'," & _
                                      nendo

                            ' Each bank field goes through fncSqlEescape, and its result is
                            ' appended with no quotes added here.
                            sqlstr &= "," & fncSqlEescape(row("itakuCD").ToString)
                            sqlstr &= "," & fncSqlEescape(row("bankCD").ToString)
                            sqlstr &= "," & fncSqlEescape(row("bankName").ToString)
                            sqlstr &= "," & fncSqlEescape(row("bankKana").ToString)
                            sqlstr &= "," & fncSqlEescape(row("shitenCD").ToString)
                            sqlstr &= "," & fncSqlEescape(row("shitenName").ToString)
                            sqlstr &= "," & fncSqlEescape(row("shitenKana").ToString)
                            sqlstr &= "," & fncSqlEescape(row("kouzaType").ToString)
                            sqlstr &= "," & fncSqlEescape(row("kouzaNo").ToString)
                            sqlstr &= "," & fncSqlEescape(row("irainin").ToString)
                            sqlstr &= ")"
                            mdl_cmd.CommandText = sqlstr
                            mdl_cmd.ExecuteNonQuery()
                        Next row
                    End If
                Next i

                '履歴登録
                Call sub履歴登録("", Me.Text)

                '(同一通帳管理)データの作成(ここまで)
                Me.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message & vbCrLf & "(" & sqlstr & ")", "F12登録でエラー")
            Finally
                ' Runs on success and on failure, closing the connection opened at the start of
                ' the save.
                mdl_connection.Close()
            End Try
        End If
    End Sub

#End Region

#Region "Validated(Enterで抜けた時)"
    ''' <summary>
    ''' Once column 0 has been validated, the RowEnter logic runs again so the ReadOnly state of the
    ''' row's other cells is refreshed.
    ''' </summary>
    Private Sub DgvEx1_CellValidated(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                     Handles DgvEx1.CellValidated
        Try
            If e.ColumnIndex = 0 Then
                DgvEx1_RowEnter(Me, e)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "DgvEx1_CellValidatedでエラー")
        End Try

    End Sub
#End Region

#Region "Validating"
    ''' <summary>
    ''' Skips the checks when focus is moving to Close or Row Delete, and on the new row, so the
    ''' user can leave without fixing the cell. EndEdit commits the typed text so CurrentCell.Value
    ''' can be read.
    ''' </summary>
    Private Sub DgvEx1_CellValidating(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
                                       Handles DgvEx1.CellValidating
        Try
            If Me.ActiveControl Is Nothing Then Exit Sub
            If DgvEx1.CurrentRow Is Nothing Then Exit Sub
            If DgvEx1.CurrentRow.IsNewRow Then Exit Sub
            If Me.ActiveControl.Name = "Button1" Then Exit Sub
            If Me.ActiveControl.Name = "Button3" Then Exit Sub
            DgvEx1.EndEdit()

            Select Case e.ColumnIndex
                ' The code must be numeric and at most 6 characters: "1234567" is refused. A
                ' leading zero only warns, so "0123" is kept.
                Case 1
                    If DgvEx1.CurrentCell.Value Is Nothing _
                        OrElse (Not IsNumeric(DgvEx1.CurrentCell.Value)) Then
                        e.Cancel = True
                        MessageBox.Show("６ケタ以内の数字を指定してください(0)", "エラー")
                        Exit Sub
                    End If
                    If DgvEx1.CurrentCell.Value.ToString.Length > 6 Then
                        e.Cancel = True
                        MessageBox.Show("６ケタの数字を指定してください(6)", "エラー")
                        Exit Sub
                    End If
                    If DgvEx1.CurrentCell.Value.ToString.Substring(0, 1) = "0" Then
                        '警告メッセージだけ表示
                        MessageBox.Show("先頭は０以外を指定してください(0)", "警告")
                    End If

                    Dim wFlg As Boolean
                    wFlg = False
                    '項のコードが存在する場合、項もセットする(begin)
                    Using OleCon As New OleDbConnection
                        OleCon.ConnectionString = mdl_conn
                        Dim i As Integer
                        Dim wKou As String = ""
                        ' Scans the other rows. wKou keeps the 項 of the last row whose code starts
                        ' with the same character, and an equal code cancels validation.
                        For i = 0 To DgvEx1.Rows.Count - 1
                            If DgvEx1.CurrentRow.Index <> i _
                                And Not (DgvEx1.Rows(i).Cells("gコード").Value Is Nothing) Then

                                If DgvEx1.CurrentRow.Cells("gコード").Value.ToString.Trim.Substring(0, 1) = _
                                    DgvEx1.Rows(i).Cells("gコード").Value.ToString.Trim.Substring(0, 1) Then
                                    wKou = DgvEx1.Rows(i).Cells("g項").Value.ToString.Trim
                                End If

                                If DgvEx1.Rows(i).Cells("gコード").Value.ToString.Trim = _
                                    DgvEx1.CurrentCell.Value.ToString.Trim Then
                                    MessageBox.Show("登録済のコードです。別のコードを入力してください。", _
                                                    "コードエラー")
                                    wFlg = True
                                    e.Cancel = True
                                    Exit For
                                End If
                            End If
                        Next

                        ' On the new row, both assignments below run, so wKou wins over the 同一通帳管理
                        ' value. It is empty when no other row shares the leading character.
                        If wFlg = False Then
                            '同一通帳管理テーブルから該当する項をセット
                            sqlstr = "select 項 from 同一通帳管理 where 項１='"
                            sqlstr &= DgvEx1.CurrentCell.Value.ToString.Substring(0, 1)
                            sqlstr &= "' and 年度=" & (mdl_nendo + mdl_西暦開始年)
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = OleCon
                            wdb.read()

                            If wdb.pTable.Rows.Count > 0 Then
                                If lbl新行.Text = "新行" Then
                                    DgvEx1.CurrentRow.Cells("g項").Value = wdb.pTable.Rows(0)("項")
                                End If
                            End If
                            If lbl新行.Text = "新行" Then
                                DgvEx1.CurrentRow.Cells("g項").Value = wKou
                            End If

                        End If
                    End Using
                    '項のコードが存在する場合、項もセットする(end)

                    DgvEx1.Rows(e.RowIndex).Cells(2).ReadOnly = False
                    DgvEx1.Rows(e.RowIndex).Cells(3).ReadOnly = False
                    DgvEx1.Rows(e.RowIndex).Cells(4).ReadOnly = False
                    DgvEx1.Rows(e.RowIndex).Cells(5).ReadOnly = False

                ' A 項 that differs from the 同一通帳管理 value for the code's first character is
                ' reported and put back to that value.
                Case 2
                    Using OleCon As New OleDbConnection
                        OleCon.ConnectionString = mdl_conn
                        '同一通帳管理テーブルから該当する項をセット
                        sqlstr = "select 項 from 同一通帳管理 where 項１='"
                        sqlstr &= DgvEx1.CurrentRow.Cells(1).Value.ToString.Substring(0, 1)
                        sqlstr &= "' and 年度=" & (mdl_nendo + mdl_西暦開始年)
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = OleCon
                        wdb.read()

                        If wdb.pTable.Rows.Count > 0 Then
                            If DgvEx1.CurrentRow.Cells("g項").Value <> _
                                wdb.pTable.Rows(0)("項") Then
                                MessageBox.Show("会計名[項]が間違っています")
                                DgvEx1.CurrentRow.Cells("g項").Value = wdb.pTable.Rows(0)("項")
                            End If
                        End If
                    End Using
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "DgvEx1_CellValidatingでエラー")
        End Try
    End Sub
#End Region

#Region "サブフォーム表示メソッド"
    ''' <summary>
    ''' Hides this form while the child runs modally, and shows it again when the child closes.
    ''' </summary>
    Private Sub subFormOpn(ByVal pf As Form)
        Me.Visible = False
        pf.ShowDialog()
        Me.Visible = True
    End Sub
#End Region

#Region "RowEnter"
    ''' <summary>
    ''' Locks the name, 収支 and delete cells until the row has a numeric code; an empty new-row code
    ''' fails IsNumeric, so the code must be typed first.
    ''' </summary>
    Private Sub DgvEx1_RowEnter(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                 Handles DgvEx1.RowEnter
        Try
            If IsDBNull(DgvEx1.Rows(e.RowIndex).Cells(1).Value) OrElse _
                Not IsNumeric(DgvEx1.Rows(e.RowIndex).Cells(1).Value) Then
                DgvEx1.Rows(e.RowIndex).Cells(2).ReadOnly = True
                DgvEx1.Rows(e.RowIndex).Cells(3).ReadOnly = True
                DgvEx1.Rows(e.RowIndex).Cells(4).ReadOnly = True
                DgvEx1.Rows(e.RowIndex).Cells(5).ReadOnly = True
                ' The check avoids touching column 6 before the checkbox column has been added.
                If DgvEx1.Columns.Count >= 7 Then
                    DgvEx1.Rows(e.RowIndex).Cells(6).ReadOnly = True
                End If
            Else
                DgvEx1.Rows(e.RowIndex).Cells(2).ReadOnly = False
                DgvEx1.Rows(e.RowIndex).Cells(3).ReadOnly = False
                DgvEx1.Rows(e.RowIndex).Cells(4).ReadOnly = False
                DgvEx1.Rows(e.RowIndex).Cells(5).ReadOnly = False
                If DgvEx1.Columns.Count >= 7 Then
                    DgvEx1.Rows(e.RowIndex).Cells(6).ReadOnly = False
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "DgvEx1_RowEnterでエラー")
        End Try
    End Sub
#End Region

#Region "新行ラベルの制御"
    ''' <summary>
    ''' The text changes only when the user moves between an existing row and the new row, and at
    ''' that moment Row Delete is enabled for existing rows only.
    ''' </summary>
    Private Sub lbl新行_TextChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles lbl新行.TextChanged

        '行削除の制御
        If IsNumeric(lbl行No.Text) Then
            If DgvEx1.Rows(CInt(lbl行No.Text)).IsNewRow Then
                Button3.Enabled = False
            Else
                Button3.Enabled = True
            End If
        End If
    End Sub
#End Region

#Region "会計名登録ボタン"
    ''' <summary>
    ''' After the 会計名 form closes, the grid reloads from the database and the current cell moves to
    ''' the code column of the first row.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles Button13.Click
        'フォーム表示
        Dim wfrm As New frmKaikeiMeiM
        wfrm.ShowDialog()
        DgvEx1.Select()
        sub会計名表示()

        DgvEx1.CurrentCell = DgvEx1(1, 0)

    End Sub
#End Region

    ''' <summary>
    ''' When an existing row is left, 項, 目 and 節 must be filled, and the three together must not
    ''' repeat another coded row. The checks run inside the loop, so they apply only when at least
    ''' one other row has a code.
    ''' </summary>
    Private Sub DgvEx1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvEx1.RowValidating
        If Me.ActiveControl Is Nothing Then Exit Sub
        If DgvEx1.CurrentRow Is Nothing Then Exit Sub
        If DgvEx1.CurrentRow.IsNewRow Then Exit Sub
        If Me.ActiveControl.Name = "Button1" Then Exit Sub
        If Me.ActiveControl.Name = "Button3" Then Exit Sub

        Dim i As Integer
        For i = 0 To DgvEx1.Rows.Count - 1
            If DgvEx1.CurrentRow.Index <> i _
                And Not (DgvEx1.Rows(i).Cells("gコード").Value Is Nothing) Then
                If DgvEx1.CurrentRow.Cells("g項").Value Is Nothing Then
                    StrKaikeiCode = DgvEx1.CurrentRow.Cells("gコード").Value.ToString.Trim
                    MessageBox.Show("会計名(項)を入力して下さい。" & " コード(" & StrKaikeiCode & ")", "登録エラー")
                    e.Cancel = True
                    Exit Sub
                End If

                If DgvEx1.CurrentRow.Cells("g目").Value Is Nothing Then
                    StrKaikeiCode = DgvEx1.CurrentRow.Cells("gコード").Value.ToString.Trim
                    MessageBox.Show("科目名(目)を入力して下さい。" & " コード(" & StrKaikeiCode & ")", "登録エラー")
                    e.Cancel = True
                    Exit Sub
                End If

                If DgvEx1.CurrentRow.Cells("g節").Value Is Nothing Then
                    StrKaikeiCode = DgvEx1.CurrentRow.Cells("gコード").Value.ToString.Trim
                    MessageBox.Show("費目名(節)を入力して下さい。" & " コード(" & StrKaikeiCode & ")", "登録エラー")
                    e.Cancel = True
                    Exit Sub
                End If

                ' Compares trimmed names: rows with 項 "A ", 目 "B", 節 "C" and 項 "A", 目 "B", 節 "C"
                ' count as duplicates.
                If DgvEx1.Rows(i).Cells("g項").Value.ToString.Trim = DgvEx1.CurrentRow.Cells("g項").Value.ToString.Trim AndAlso _
                    DgvEx1.Rows(i).Cells("g目").Value.ToString.Trim = DgvEx1.CurrentRow.Cells("g目").Value.ToString.Trim AndAlso _
                    DgvEx1.Rows(i).Cells("g節").Value.ToString.Trim = DgvEx1.CurrentRow.Cells("g節").Value.ToString.Trim Then
                    StrKaikeiCode = DgvEx1.Rows(i).Cells("gコード").Value.ToString.Trim
                    MessageBox.Show("登録済の費目です。" & " コード(" & StrKaikeiCode & ")", "登録エラー")
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        Next i
    End Sub
End Class
