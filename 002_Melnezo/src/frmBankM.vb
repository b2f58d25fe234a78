''' <summary>
''' Edits a bank and branch master table in a grid and saves it back through clsDB. On load,
''' subBankDiplay reads every row into wTable, marks it unchanged and binds it through
''' _bindingsorce. Edits are checked per cell, can be copied across a multi-cell selection, and can
''' be merged in from the frmBankCSV dialog. DB_Merge matches on bankCD plus shitenCD. CmdReg_Click
''' drops blank new rows, numbers new rows' SEQ from the table's current maximum, and calls update
''' on the same wdb object that did the read. Function keys F1, F3, F5 and F12 call the close,
''' delete, CSV and register handlers.
''' </summary>
Public Class frmBankM

    ''' <summary>
    ''' SQL文字列
    ''' </summary>
    Dim sqlstr As String

    ''' <summary>
    ''' データテーブル
    ''' </summary>
    Dim wTable As New DataTable

    ''' <summary>
    ''' データベースアクセス用クラスのオブジェクトを生成
    ''' </summary>
    Dim wdb As clsDB

    ''' <summary>
    ''' Sits between wTable and the grid; EndEdit on it pushes a pending row edit into wTable so
    ''' GetChanges can see it.
    ''' </summary>
    Private _bindingsorce As New BindingSource

    ''' <summary>
    ''' インポート対象カラム
    ''' </summary>
    Private _importColsNameList As New List(Of String)

    ''' <summary>
    ''' CSVインポート結果
    ''' </summary>
    Private _csvImportKekkaMsg As String


    ''' <summary>
    ''' Sets the grid's IME mode as a cell is entered, so the input mode fits the column before the
    ''' user types.
    ''' </summary>
    Private Sub DgvEx1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvEx1.CellEnter

        '行ヘッダーの場合、列ヘッダーの場合、処理を中断
        If e.RowIndex < 0 Then

        Else
            ' Columns are chosen by position here, while CellValidating chooses them by column
            ' name.
            Select Case e.ColumnIndex

                Case 0, 3
                    '==================================================
                    '英数字項目の場合、IMEモードを無効にする
                    '==================================================
                    DgvEx1.ImeMode = ImeMode.Disable

                Case 2, 5
                    '==================================================
                    'カナ項目の場合、IMEモードを半角ｶﾀｶﾅにする
                    '==================================================
                    DgvEx1.ImeMode = ImeMode.KatakanaHalf

                Case Else

                    '==================================================
                    '空文字項目の場合、IMEモードをオンにする
                    '==================================================
                    DgvEx1.ImeMode = ImeMode.On
            End Select

        End If

    End Sub

    ''' <summary>
    ''' The connection object must exist before subBankDiplay, which hands it to wdb; it is not
    ''' opened here.
    ''' </summary>
    Private Sub frmBankM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '２．ＤＢ接続
        mdl_connection = New System.Data.OleDb.OleDbConnection()

        mdl_connection.ConnectionString = mdl_conn

        '３．銀行マスター画面表示
        subBankDiplay()

        '４．グリッドのスタイル設定
        DG_Style()

    End Sub

    ''' <summary>
    ''' DB様式の銀行を一覧に設定
    ''' </summary>
    Private Sub subBankDiplay()

        '０．ＳＱＬ文字列
        sqlstr = "select * from 銀行マスタ order by bankCD,shitenCD"

        'DBアクセス用クラスのオブジェクト作成

        Try
            ' Kept in the field so CmdReg_Click can later call update on the same object that
            ' loaded wTable.
            wdb = New clsDB(sqlstr)

            '1.コネクション設定　データセットプロパティにコネクションを持たせる
            wdb.pConn = mdl_connection

            '2.1.1. DB読み込み（指定した様式をデータセットプロパティへ）
            wdb.read()


            '検索データ取得
            wTable = wdb.pTable
            ' Marks every loaded row Unchanged, so GetChanges later reports only the user's edits
            ' and imports.
            wTable.AcceptChanges()

            ' Only the grid's predefined columns are shown; columns are not generated from the
            ' table.
            DgvEx1.AutoGenerateColumns = False

            _bindingsorce.DataSource = wTable
            DgvEx1.DataSource = _bindingsorce


        Catch ex As Exception

            ' On failure the grid stays unbound and the form remains open.
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' グリッドの表示設定
    ''' </summary>
    Private Sub DG_Style()

        For i As Integer = 0 To DgvEx1.ColumnCount - 1
            ' Sorting is disabled so grid rows stay in the query's bankCD, shitenCD order.
            DgvEx1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11, FontStyle.Regular)

            'デフォルトセル表示位置
            DgvEx1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Next i

        DgvEx1.RowHeadersWidth = 44
        'デフォルト列ヘッダーフォント
        DgvEx1.ColumnHeadersDefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11, FontStyle.Regular)
        'デフォルト列ヘッダー表示位置
        DgvEx1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    ''' <summary>
    ''' データ登録（登録ボタンクリック）
    ''' </summary>
    Private Sub CmdReg_Click(sender As Object, e As EventArgs) Handles CmdReg.Click

        ' Validation commits the current cell edit, running CellValidating, before EndEdit moves
        ' it into wTable.
        Me.Validate()

        _bindingsorce.EndEdit()

        '更新データが無い場合メッセージを表示して終了
        If Me.wTable.GetChanges Is Nothing Then
            ' Without changes nothing is sent to the database and the form stays open.
            MessageBox.Show("登録データがありません", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        '列の数を取得
        Dim countCol As Integer = wTable.Columns.Count

        '全ての列が空の新規行を削除する
        For i As Integer = Me.wTable.Rows.Count - 1 To 0 Step -1

            '対象行の空白列数を取得する
            Dim cntNasy As Integer = 0
            ' The RowState test comes first, so deleted rows are never read; reading a deleted
            ' row's values would throw. Only Added rows can reach the full blank count.
            For j As Integer = 0 To countCol - 1
                If Me.wTable.Rows(i).RowState = DataRowState.Added AndAlso
                       String.IsNullOrEmpty(Me.wTable.Rows(i)(j).ToString) Then
                    cntNasy += 1
                End If
            Next
            '列数と空白列数が一致する場合、新規行を削除
            If cntNasy = countCol Then
                ' Deleting an Added row removes it from the collection outright, which is why the
                ' loop runs from the last index down.
                Me.wTable.Rows(i).Delete()
            End If
        Next


        '追加行のSEQを設定

        Dim getRowAdd = From x In wTable Where x.RowState = DataRowState.Added
        ' Lazy query: it is evaluated once by Count and again by the For Each. Rows that already
        ' carry a SEQ keep it.
        Dim addEnumer = From x In getRowAdd Where String.IsNullOrWhiteSpace(x("SEQ").ToString)

        Dim addSeq As Integer = 1

        ' The database is asked for the maximum only when some new row needs a number.
        If addEnumer.Count > 0 Then
            addSeq = GetMaxSEQ()
        End If

        ' Example: the current maximum SEQ is 41 and three new rows are blank, so GetMaxSEQ
        ' returns 42 and the rows get 42, 43 and 44.
        For Each row In addEnumer
            row("SEQ") = addSeq
            addSeq += 1
        Next

        ' Pushes the SEQ assignments through the binding source before saving.
        Me._bindingsorce.EndEdit()


        Try
            ' Sends wTable's pending changes through the clsDB object created in subBankDiplay.
            wdb.update()

            ' Called with an empty string and the form caption only after update succeeded.
            sub履歴登録("", Me.Text)

            mdl_connection.Close()
            Me.Close()
            Exit Sub
        Catch ex As Exception
            ' On failure the form stays open and the edits remain pending, so registration can be
            ' retried.
            MessageBox.Show(ex.Message, "F12登録でエラー")
        End Try


    End Sub

    ''' <summary>
    ''' 画面表示終了（終了ボタンクリック）
    ''' </summary>
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click

        ' Reads as (GetChanges Is Nothing) = False, so the prompt appears only when there are
        ' unsaved changes.
        If wTable.GetChanges Is Nothing = False Then

            If MessageBox.Show("未登録のデータがあります。" & Environment.NewLine & "保存して終了しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                CmdReg.Select()
                ' On success the register handler closes the form itself; if it fails, the form
                ' stays open.
                CmdReg_Click(Me, Nothing)

            Else
                mdl_connection.Close()
                Me.Close()
            End If

        Else
            mdl_connection.Close()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' セル検証処理
    ''' </summary>
    Private Sub DgvEx1_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgvEx1.CellValidating

        Dim dtGv As DataGridView = DirectCast(sender, DataGridView)
        Dim intNum As Integer

        'セル内容が変更されていない場合、処理を中断する
        ' Mono never sets IsCurrentCellDirty: an unchanged value marks a cell the user did not change.
        If e.RowIndex < 0 OrElse
            e.RowIndex = dtGv.NewRowIndex OrElse
            e.FormattedValue.ToString = dtGv(e.ColumnIndex, e.RowIndex).FormattedValue.ToString Then '重要
            ' Skips headers, the new-row placeholder and unchanged text, so only real edits are
            ' checked.
            Exit Sub
        End If

        ' Empty input passes without any check.
        If e.FormattedValue.ToString <> "" Then
            Select Case dtGv.Columns(e.ColumnIndex).Name
                Case "bankCD", "shitenCD"   '金融機関番号
                    ' A code must parse as an Integer; on failure the edit is cancelled and focus
                    ' stays in the cell.
                    If Integer.TryParse(e.FormattedValue.ToString, intNum) = False Then
                        MessageBox.Show("番号は数字のみ入力可能です。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End If

                Case "bankKana", "shitenKana"

                    ' The check is delegated to fncIsHalfKatakana; a False result rejects the
                    ' input.
                    If fncIsHalfKatakana(e.FormattedValue.ToString) = False Then

                        MessageBox.Show("半角ｶﾀｶﾅのみ入力可能です。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' キャンセル
                        e.Cancel = True
                        Exit Sub
                    End If

            End Select

        End If
    End Sub

    ''' <summary>
    ''' 銀行マスタの最大SEQを取得
    ''' </summary>
    Private Function GetMaxSEQ() As Integer

        Dim maxSeq As Integer
        Dim sqlstr As String

        ' Uses its own short-lived connection, disposed by Using, instead of the form's
        ' mdl_connection.
        Using cn As New Data.OleDb.OleDbConnection

            cn.ConnectionString = mdl_conn
            cn.Open()

            ' The IIf yields 1 for an empty table; otherwise it yields max plus one, e.g. 41
            ' becomes 42.
            sqlstr = "select IIf(isnull(max(SEQ) +1),1,max(SEQ) +1) as MN from 銀行マスタ"
            Dim gdb As New clsDB(sqlstr)
            gdb.pConn = cn
            gdb.read()

            ' Guards against an empty result or a null MN; both fall back to 1.
            If gdb.pTable.Rows.Count > 0 Then
                If IsDBNull(gdb.pTable.Rows(0)("MN")) Then
                    maxSeq = 1
                Else
                    maxSeq = CInt(gdb.pTable.Rows(0)("MN"))
                End If
            Else
                maxSeq = 1
            End If
            Return maxSeq
        End Using
    End Function
    ''' <summary>
    ''' 行削除（行削除ボタンクリック）
    ''' </summary>
    Private Sub CmdDel_Click(sender As Object, e As EventArgs) Handles CmdDel.Click
        Try

            ' With no current row, or only the new-row placeholder, focus returns to the grid and
            ' nothing is deleted.
            If DgvEx1.CurrentRow Is Nothing Then DgvEx1.Select() : Exit Sub
            If DgvEx1.CurrentRow.IsNewRow Then DgvEx1.Select() : Exit Sub

            If MessageBox.Show("削除しますか？", "確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                ' Runs backwards because each removal shrinks SelectedRows. Removing a bound row
                ' deletes it through the binding, so it counts as a change for the next
                ' registration.
                For intCnt As Integer = DgvEx1.SelectedRows.Count - 1 To 0 Step -1

                    If DgvEx1.SelectedRows(intCnt).IsNewRow = False Then
                        '行削除
                        DgvEx1.Rows.Remove(DgvEx1.SelectedRows(intCnt))
                    End If
                Next

            End If

            '行選択状態解除
            DgvEx1.Select()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "F3削除でエラー")
        End Try

    End Sub

    ''' <summary>
    ''' 各種キー押下時処理
    ''' </summary>
    Private Sub frmBankM_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F2 and F4 are caught but do nothing.
        Select Case e.KeyCode

            Case Keys.F1
                CmdClose_Click(Me, Nothing)

            Case Keys.F2

            Case Keys.F3
                CmdDel_Click(Me, Nothing)

            Case Keys.F4

            Case Keys.F5
                Button5_Click(Me, Nothing)

            Case Keys.F12
                ' Moving focus to the button takes the grid out of edit mode, which runs cell
                ' validation before the save.
                CmdReg.Select()
                ' The index check skips the new-row placeholder, whose index lies past the table's
                ' rows.
                If Me.DgvEx1.CurrentRow IsNot Nothing AndAlso Me.DgvEx1.CurrentRow.Index < wTable.Rows.Count Then
                    wTable.Rows(Me.DgvEx1.CurrentRow.Index).EndEdit()
                End If
                CmdReg_Click(Me, Nothing)

        End Select
    End Sub

    ''' <summary>
    ''' 選択されているセル範囲を現在セルの値で更新
    ''' </summary>
    ''' <param name="sender">イベントの発生元</param>
    ''' <param name="e">イベント データ</param>
    Private Sub DgvEx1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvEx1.CellValueChanged

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' A single selected cell needs no copying, so the value stays only where it was typed.
        If e.RowIndex < 0 OrElse
            dgv.GetCellCount(DataGridViewElementStates.Selected) = 1 Then Exit Sub

        Dim val As Object = dgv(e.ColumnIndex, e.RowIndex).Value

        'CellValueChangedイベントが発生しないようにする
        RemoveHandler DgvEx1.CellValueChanged, AddressOf Me.DgvEx1_CellValueChanged

        '選択されているすべてのセルの値を変更する
        For Each cell As DataGridViewCell In DgvEx1.SelectedCells
            ' Skips the edited cell itself. Example: three cells in a column are selected and one
            ' is changed to 1234, so the other two also become 1234.
            If cell.ColumnIndex = e.ColumnIndex AndAlso
                cell.RowIndex = e.RowIndex Then
                Continue For
            End If
            dgv(cell.ColumnIndex, cell.RowIndex).Value = val
        Next

        'CellValueChangedイベントを再び発生するようにする
        AddHandler dgv.CellValueChanged, AddressOf Me.DgvEx1_CellValueChanged


        ' Commits the copied values into wTable so the register step sees them as changes.
        _bindingsorce.EndEdit()


        Exit Sub
    End Sub

    ''' <summary>
    ''' csv管理（csvボタンクリック）
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click


        Dim fm As New frmBankCSV
        ' The dialog gets the live table, not a copy.
        fm.wTable = wTable

        fm.ShowDialog()

        Dim wkdt As DataTable = fm.Get_Table

        ' Read before Dispose; DB_Merge depends on this list to decide which columns to copy.
        _importColsNameList = fm.GetImportColsNameList

        fm.Dispose()

        ' An empty result means nothing was imported, so the table and grid are left as they were.
        If wkdt.Rows.Count = 0 Then
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Rows added or changed here stay pending until registration, where blank SEQ values
            ' are numbered.
            DB_Merge(wTable, wkdt)
            _bindingsorce.DataSource = Me.wTable
            DgvEx1.DataSource = _bindingsorce
            MessageBox.Show("CSVファイルを正常に読込みました。" & vbCrLf & vbCrLf & _csvImportKekkaMsg, "CSV取込", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("csvファイ読込中にエラーが発生しました。" & vbCrLf & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub DB_Merge(ByVal _dt_Master As DataTable, ByVal _dt_wk As DataTable)

        _csvImportKekkaMsg = String.Empty

        Dim intShin As Integer = 0
        Dim intKo As Integer = 0
        For Each dr_wk As DataRow In _dt_wk.Rows
            ' Matches on bankCD and shitenCD as strings and ignores deleted rows, so a deleted row
            ' with the same key does not block a new one.
            Dim intMatchCnt = _dt_Master.AsEnumerable.Where(Function(x) x.RowState <> DataRowState.Deleted AndAlso x("bankCD").ToString = dr_wk("bankCD").ToString).
                Where(Function(x) x("shitenCD").ToString = dr_wk("shitenCD").ToString).Count

            '一致なし
            If intMatchCnt = 0 Then
                Dim newRow = _dt_Master.NewRow()

                For Each col As DataColumn In _dt_Master.Columns
                    ' A column is copied only if it exists in the CSV table and is in the import
                    ' list; other columns of a new row stay unset.
                    If _dt_wk.Columns.Contains(col.ColumnName) AndAlso
                        _importColsNameList.Contains(col.ColumnName) Then

                        newRow(col.ColumnName) = dr_wk(col.ColumnName)
                    End If
                Next
                intShin += 1
                _dt_Master.Rows.Add(newRow)
            End If

            '一致あり
            If intMatchCnt > 0 Then


                Dim rowMatch = _dt_Master.AsEnumerable.
                                Where(Function(x) x.RowState <> DataRowState.Deleted AndAlso x("bankCD").ToString = dr_wk("bankCD").ToString).
                                Where(Function(x) x("shitenCD").ToString = dr_wk("shitenCD").ToString)
                For Each row In rowMatch
                    For Each col As DataColumn In _dt_Master.Columns
                        If _dt_wk.Columns.Contains(col.ColumnName) AndAlso
                            _importColsNameList.Contains(col.ColumnName) Then

                            row(col.ColumnName) = dr_wk(col.ColumnName)
                        End If
                    Next
                Next


                ' Counts every matched row, so one CSV row matching two master rows adds 2.
                ' Example: 5 CSV rows with 2 unmatched and 3 matched once give 新規：2件 and 更新：3件.
                intKo += rowMatch.Count
            End If

        Next

        _csvImportKekkaMsg = "新規：" & intShin & "件" & vbCrLf &
                             "更新：" & intKo & "件"

    End Sub

End Class
