' Maintains the rows of the 同一通帳管理 table for one year (項１, 項, bank, branch and account fields) in
' the DgvEx1 grid. Loading reads them through clsDB into wTable, and _bindingsorce binds that
' table to the grid; every later change goes through the DataRow behind the binding source's
' Current item. Cell events check and normalize typed codes and fill bank and branch names from
' 銀行マスタ. The F7 and F8 buttons fill the same fields from the frmSelectBank dialog, with the
' validation handlers detached while they do. Saving writes wTable back, copies each 項 into
' 会計科目マスタ for the same year, and closes the form.
Imports System.Data.OleDb

Public Class frmKaikeiMeiM
    ''' <summary>
    ''' Holds the SQL text of the last query built by sub会計名表示 or Button12_Click; it is overwritten
    ''' on each use.
    ''' </summary>
    Private sqlstr As String
    'データテーブル作成
    Dim wTable As New DataTable()
    ''' <summary>
    ''' clsDB used to load the grid rows. Button12_Click reuses it to write wTable back, so sub会計名表示
    ''' must have set it before a save; afterwards it is replaced by a second reader.
    ''' </summary>
    Dim wdb As clsDB
    ''' <summary>
    ''' Separate clsDB for 銀行マスタ lookups in subBankDiplay, so a lookup never replaces wdb or its
    ''' grid table.
    ''' </summary>
    Dim wdbBank As clsDB
    ''' <summary>
    ''' Binds wTable to DgvEx1; handlers write to the DataRow behind its Current item and call
    ''' EndEdit to commit the change into wTable.
    ''' </summary>
    Dim _bindingsorce As New BindingSource
    ''' <summary>
    ''' Only used to carry the code of the rejected row into the message in DgvEx1_RowValidating.
    ''' </summary>
    Private StrKaikeiMeiCode As String = ""


    ''' <summary>
    ''' F1 closes, F7 and F8 open the bank and branch dialogs, and F12 saves. For F12 the button is
    ''' focused first: moving focus out of the grid runs its row and cell validation, and if that
    ''' cancels, focus stays in the grid, ActiveControl is not Button12 and the save is skipped.
    ''' </summary>
    Private Sub frmKaikeiMeiM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Call Button1_Click(Me, Nothing)
            Case Keys.F7
                Call Button7_Click(Me, Nothing)
            Case Keys.F8
                Call Button8_Click(Me, Nothing)
            Case Keys.F12
                If Button12.Enabled = True Then
                    Button12.Select()
                    If Me.ActiveControl Is Button12 Then
                        Call Button12_Click(Me, Nothing)
                    End If
                End If
        End Select
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '会計科目マスタより項を表示

        Call sub会計名表示()

    End Sub

    ''' <summary>
    ''' Loads the year's rows into wTable and binds them to DgvEx1. Grid columns are matched to
    ''' query columns by position, so grid column i takes the name of select-list item i; adding,
    ''' removing or reordering a column in either place shifts every mapping after it, and a grid
    ''' with more columns than the query fails at wTable.Columns(i).
    ''' </summary>
    Private Sub sub会計名表示()
        'データグリッドビューに表示または編集に必要なコントロールを追加する用
        Dim i As Integer

        Using con As New OleDbConnection
            con.ConnectionString = mdl_conn

            'DB接続
            sqlstr = "select 項１,項, 同一通帳管理,年度"
            sqlstr += ",itakuCD,bankCD,bankName,bankKana,shitenCD"
            sqlstr += ",shitenName,shitenKana,kouzaType,kouzaNo,irainin"
            sqlstr += " from 同一通帳管理"
            ' + binds tighter than &, so mdl_nendo + mdl_西暦開始年 is evaluated first and its result
            ' is appended as the year.
            sqlstr += " where 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr += " order by 項１"

            wdb = New clsDB(sqlstr)
            wdb.pConn = con
            wdb.read()
            wTable = wdb.pTable
            '=========================
            _bindingsorce.DataSource = wTable

            'グリッドにデータを格納するクラスにデータテーブル名を格納
            For i = 0 To DgvEx1.Columns.Count - 1
                DgvEx1.Columns(i).DataPropertyName = wTable.Columns(i).ColumnName
                DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
            Next

            'ヘッダーの大きさ設定
            DgvEx1.RowHeadersWidth = 30

            'データグリッドビューの表示
            DgvEx1.DataSource = _bindingsorce

            '年度・同一通帳管理列の非表示
            DgvEx1.Columns(2).Visible = False
            ' Positions 2 and 3 are 同一通帳管理 and 年度 in the select list; Button12_Click fills both
            ' for new rows, so the user never edits them.
            DgvEx1.Columns(3).Visible = False
        End Using
        ' Styling runs after DataSource is set, once the bound columns are in place.
        Call DG_Style()

    End Sub

    ''' <summary>
    ''' Turns off sorting so the rows keep the 項１ order from the query, grays out read-only columns
    ''' and fills the kouzaType drop-down. The kouzaType column must be a DataGridViewComboBoxColumn
    ''' or the CType fails, and each call adds the list items again.
    ''' </summary>
    Private Sub DG_Style()
        For i As Integer = 0 To DgvEx1.ColumnCount - 1
            'ソートをすべて禁止
            DgvEx1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

            'カラーチェンジ
            If DgvEx1.Columns(i).ReadOnly = True Then
                DgvEx1.Columns(i).DefaultCellStyle.BackColor = Color.LightGray
            End If
            If DgvEx1.Columns(i).Name = "kouzaType" Then
                With CType(DgvEx1.Columns(i), DataGridViewComboBoxColumn)
                    .Items.AddRange(mdl_cmbMasterList.ToArray)
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets the IME for each column: full input for names, half-width katakana for kana fields, and
    ''' off for code and number fields.
    ''' </summary>
    Private Sub DgvEx1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        '入力モードを変更
        Select Case DgvEx1.Columns(e.ColumnIndex).Name
            Case "g項", "bankName", "shitenName"
                DgvEx1.ImeMode = ImeMode.On
            Case "bankKana", "shitenKana", "irainin"
                '振込依頼人の半角カナに追加
                DgvEx1.ImeMode = ImeMode.KatakanaHalf
            Case Else
                DgvEx1.ImeMode = ImeMode.Disable
        End Select
        ' Caps the row count. With more than nine grid rows (the new-row placeholder included
        ' while it shows) and the current row below index 8, adding rows is turned off. For
        ' example, 10 rows with the cursor on row 3 hides the placeholder, and nothing here turns
        ' it back on.
        If DgvEx1.Rows.Count > 9 Then
            '現在行が行数内の場合
            If DgvEx1.CurrentRow.Index < 8 Then
                DgvEx1.AllowUserToAddRows = False
            Else
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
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

    ''' <summary>
    ''' Bank search for the current row. Cancelling the dialog leaves the row untouched. On a
    ''' selection the bank fields are written and the branch fields are cleared, since a branch
    ''' belongs to one bank. The two validation handlers are detached so they cannot react while the
    ''' values are written and committed, and they are attached again after EndEdit.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankSearch.Click
        If _bindingsorce.Current Is Nothing Then
            'bindしていない場合
            Exit Sub
        End If
        Dim row As DataRow = DirectCast(_bindingsorce.Current, DataRowView).Row

        Dim frm As New frmSelectBank
        '銀行検索
        frm.Kubun = 1
        frm.ShowDialog()
        If frm.IsSelect = False Then
            '閉じる場合は戻る
            frm.Dispose()
            Exit Sub
        End If
        'イベント削除
        RemoveHandler DgvEx1.CellValidating, AddressOf DgvEx1_CellValidating
        RemoveHandler DgvEx1.CellValidated, AddressOf DgvEx1_CellValidated

        With frm.ReturnData
            row("bankCD") = .BankCD
            row("bankName") = .BankName
            row("bankKana") = .BankKana
            row("shitenCD") = String.Empty
            row("shitenName") = String.Empty
            row("shitenKana") = String.Empty
        End With

        'コミット
        _bindingsorce.EndEdit()
        'リソースの開放
        frm.Dispose()
        'イベントセット
        AddHandler DgvEx1.CellValidating, AddressOf DgvEx1_CellValidating
        AddHandler DgvEx1.CellValidated, AddressOf DgvEx1_CellValidated
    End Sub

    ''' <summary>
    ''' Branch search limited to the bank in the current row; without a bankCD the dialog is not
    ''' opened. Only the three branch fields are written, and the bank fields are kept.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShitenSearch.Click
        If _bindingsorce.Current Is Nothing Then
            'bindしていない場合
            Exit Sub
        End If
        Dim row As DataRow = DirectCast(_bindingsorce.Current, DataRowView).Row
        If String.IsNullOrWhiteSpace(row("bankCD").ToString) Then
            MessageBox.Show("金融機関番号が入力されていません。" & Environment.NewLine & "支店検索を行う場合は金融機関番号を入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim frm As New frmSelectBank
        '銀行検索
        frm.Kubun = 2
        frm.StrBankCD = row("bankCD").ToString
        frm.ShowDialog()
        If frm.IsSelect = False Then
            '閉じる場合は戻る
            frm.Dispose()
            Exit Sub
        End If
        'イベント削除
        RemoveHandler DgvEx1.CellValidating, AddressOf DgvEx1_CellValidating
        RemoveHandler DgvEx1.CellValidated, AddressOf DgvEx1_CellValidated

        With frm.ReturnData
            row("shitenCD") = .ShitenCD
            row("shitenName") = .ShitemName
            row("shitenKana") = .ShitenKana
        End With

        'コミット
        _bindingsorce.EndEdit()
        'リソースの開放
        frm.Dispose()
        'イベントセット
        AddHandler DgvEx1.CellValidating, AddressOf DgvEx1_CellValidating
        AddHandler DgvEx1.CellValidated, AddressOf DgvEx1_CellValidated
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

    End Sub

    ''' <summary>
    ''' Commits the pending edit, writes wTable back, then copies each row's 項 into 会計科目マスタ for the
    ''' same year and closes the form. One opened connection serves the write, the re-read and every
    ''' update.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        _bindingsorce.EndEdit()

        '更新用に使用
        Using con As New OleDbConnection
            Using com As New OleDbCommand
                'コネクションの設定
                con.ConnectionString = mdl_conn
                con.Open()
                com.Connection = con

                'データ更新・新規登録  
                '同一通帳管理と会計科目マスタを更新
                wdb.pConn = con
                ' New rows get the fixed 同一通帳管理 value and the current year here, because the grid
                ' hides both columns; rows that were loaded keep their values.
                For i As Integer = 0 To wTable.Rows.Count - 1
                    If wTable.Rows(i).RowState = DataRowState.Added Then
                        wTable.Rows(i)("同一通帳管理") = "しない"
                        wTable.Rows(i)("年度") = mdl_nendo + mdl_西暦開始年
                    End If
                Next
                wdb.pTable = wTable
                '更新
                wdb.update()

                'もう一度内容を取得してから会計科目マスタの項を更新する   select 項１,項
                sqlstr = "select 項１,項 from 同一通帳管理 where 年度=" & mdl_nendo + mdl_西暦開始年
                sqlstr += " order by 項１"

                ' wdb is replaced by this reader, so the grid's clsDB is no longer held; the form
                ' closes right after.
                wdb = New clsDB(sqlstr)
                wdb.pConn = con
                wdb.read()
                Dim intmax As Integer = wdb.pTable.Rows.Count - 1
                ' One update per row: 会計科目マスタ rows whose 項１ and year match get the new 項, and
                ' where no row matches the update changes nothing.
                For i As Integer = 0 To intmax
                    com.CommandText = "update 会計科目マスタ set 項=?"
                    com.CommandText += " where 項１=? and 年度=" & mdl_nendo + mdl_西暦開始年
                    ' OleDb binds ? markers by position, not by name, so the parameters must be
                    ' added in the order 項 then 項１; Clear drops the previous row's values.
                    com.Parameters.Clear()
                    com.Parameters.AddWithValue("@項", wdb.pTable.Rows(i)("項").ToString)
                    com.Parameters.AddWithValue("@項１", wdb.pTable.Rows(i)("項１").ToString)
                    com.ExecuteNonQuery()

                Next

            End Using
        End Using

        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks a typed value before it is accepted; setting Cancel keeps the cursor in the cell.
    ''' </summary>
    Private Sub DgvEx1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvEx1.CellValidating
        Dim current As DataGridView = CType(sender, DataGridView)
        With e
            ' Skips headers, the new-row placeholder and cells the user did not change, so the
            ' empty checks below only fire on an edit. Mono never sets IsCurrentCellDirty: an
            ' unchanged value marks a cell the user did not change.
            If .RowIndex < 0 OrElse .RowIndex = current.NewRowIndex OrElse .FormattedValue.ToString = current(.ColumnIndex, .RowIndex).FormattedValue.ToString Then
                Exit Sub
            End If
            ' Only gコード and g項 must be filled. Other columns may be emptied, and for bankCD and
            ' shitenCD DgvEx1_CellValidated then clears the dependent fields.
            If .FormattedValue.ToString = "" Then
                'Selectを押しても空で引っ掛からないため
                Select Case current.Columns(.ColumnIndex).Name
                    Case "gコード"
                        MessageBox.Show("コードを入力して下さい", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Cancel = True
                    Case "g項"
                        MessageBox.Show("会計名（項）を入力して下さい", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Cancel = True
                End Select
                Exit Sub
            End If

            Dim tmp As Integer
            Select Case current.Columns(.ColumnIndex).Name

                ' Code rules, checked in this order: more than one character, then not a number
                ' from 1 to 9, then a code that another row already uses. For example, "12" fails
                ' the length check, "0" fails the range check, and "3" fails only if another row
                ' holds 3 after trimming.
                Case "gコード"
                    If .FormattedValue.ToString.Length > 1 Then
                        MessageBox.Show("１ケタの数字を指定してください(1)", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Cancel = True
                    ElseIf Int32.TryParse(.FormattedValue.ToString, tmp) = False OrElse
                        CInt(.FormattedValue.ToString) < 1 OrElse CInt(.FormattedValue.ToString) > 9 Then
                        MessageBox.Show("コードは1～9の数字のみ入力可能です。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Cancel = True
                    Else
                        'リスト作成
                        For i As Integer = 0 To DgvEx1.Rows.Count - 1
                            ' The row being edited is taken to be DgvEx1.CurrentRow, so it is
                            ' skipped and cannot clash with its own old value; rows with no code
                            ' value are skipped too.
                            If DgvEx1.CurrentRow.Index <> i And DgvEx1.Rows(i).Cells("gコード").Value IsNot Nothing Then
                                If DgvEx1.Rows(i).Cells("gコード").Value.ToString.Trim = .FormattedValue.ToString.Trim Then
                                    MessageBox.Show("登録済のコードです。別のコードを入力してください。", "コードエラー")
                                    .Cancel = True
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If

                ' Int32.TryParse only accepts values that fit in an Int32, so a number above
                ' 2147483647 is refused even if it is all digits.
                Case "bankCD", "shitenCD", "kouzaNo"
                    If Int32.TryParse(.FormattedValue.ToString, tmp) = False Then
                        MessageBox.Show("番号は数字のみ入力可能です。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Cancel = True
                    End If
            End Select
        End With
    End Sub

    ' Also at CellEndEdit: Mono raises CellValidated before the typed value is written into the row.
    Private Sub DgvEx1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvEx1.CellValidated, DgvEx1.CellEndEdit
        ' Normalizes the stored value of the edited column in the current binding-source row,
        ' which is taken to be grid row e.RowIndex. itakuCD, bankCD, shitenCD and kouzaNo go
        ' through fncZeroLeftOrRight with widths 10, 4, 3 and 7, and bank and branch codes then
        ' fill their names from 銀行マスタ.
        Dim current As DataGridView = CType(sender, DataGridView)
        If e.RowIndex < 0 OrElse _bindingsorce.Current Is Nothing Then
            Exit Sub
        End If
        Dim row As DataRow = DirectCast(_bindingsorce.Current, DataRowView).Row

        Dim str As String = current(e.ColumnIndex, e.RowIndex).Value.ToString

        Select Case current.Columns(e.ColumnIndex).Name
            Case "itakuCD"
                If String.IsNullOrWhiteSpace(row("itakuCD").ToString) Then
                    '空なら跳ねる
                Else
                    'ゼロサプレス
                    row("itakuCD") = fncZeroLeftOrRight(LeftRightEnum.Right, row("itakuCD").ToString, 10)
                End If
            Case "bankCD"
                ' An emptied bank code clears the bank's name and kana, and the whole branch,
                ' which belonged to that bank.
                If String.IsNullOrWhiteSpace(row("bankCD").ToString) Then
                    row("bankName") = String.Empty
                    row("bankKana") = String.Empty
                    row("shitenCD") = String.Empty
                    row("shitenName") = String.Empty
                    row("shitenKana") = String.Empty
                    _bindingsorce.EndEdit()
                Else
                    Dim bankCD As String = fncZeroLeftOrRight(LeftRightEnum.Right, row("bankCD").ToString, 4)
                    row("bankCD") = bankCD
                    Call subBankDiplay(BankEnum.BankCD, bankCD)
                End If

            Case "shitenCD"

                '空なら飛ばす
                If String.IsNullOrWhiteSpace(row("shitenCD").ToString) Then

                    row("shitenName") = String.Empty
                    row("shitenKana") = String.Empty
                    _bindingsorce.EndEdit()
                Else
                    ' A branch cannot be looked up without its bank; the typed branch code stays
                    ' as entered.
                    If String.IsNullOrWhiteSpace(row("bankCD").ToString) Then
                        MessageBox.Show("金融機関番号が入力されていません。" & Environment.NewLine & _
                                    "支店検索を行う場合は金融機関番号を入力してください", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Dim shiten As String = fncZeroLeftOrRight(LeftRightEnum.Right, row("shitenCD").ToString, 3)
                    row("shitenCD") = shiten
                    Call subBankDiplay(BankEnum.ShitenCD, row("bankCD").ToString, shiten)
                End If

            Case "kouzaNo"
                If Not String.IsNullOrWhiteSpace(row("kouzaNo").ToString) Then
                    Dim kouza As String = fncZeroLeftOrRight(LeftRightEnum.Right, row("kouzaNo").ToString, 7)
                    row("kouzaNo") = kouza
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Looks up 銀行マスタ for the current row. For ShitenCD both codes must match; for BankCD only the
    ''' bank code must match, and an empty code means no filter. Results are ordered by bankCD,
    ''' shitenCD and only the first row is used, so a bank lookup takes its names from that bank's
    ''' lowest branch row. With no match, a bank lookup keeps the bank code and clears everything
    ''' else, and a branch lookup also clears the branch code. A database error is shown and leaves
    ''' the row as it was.
    ''' </summary>
    Private Sub subBankDiplay(bankenum As Melnezo.BankEnum, bankCD As String, Optional shitenCD As String = "")
        If _bindingsorce.Current Is Nothing Then
            'bindしていない場合
            Exit Sub
        End If
        Dim row As DataRow = DirectCast(_bindingsorce.Current, DataRowView).Row


        Dim strSQL As String = "select * from 銀行マスタ"
        Dim wkString As String = ""
        If bankenum = Melnezo.BankEnum.ShitenCD Then
            wkString = " where bankCD =" & fncSqlEescape(bankCD) & " and shitenCD = " & fncSqlEescape(shitenCD)
        Else
            If String.IsNullOrWhiteSpace(bankCD) Then
                wkString = ""
            Else
                wkString = " where bankCD =" & fncSqlEescape(bankCD)
            End If
        End If
        strSQL = strSQL & wkString
        strSQL = strSQL & " order by bankCD,shitenCD"

        Try
            Using con As New OleDb.OleDbConnection
                con.ConnectionString = mdl_conn

                wdbBank = New clsDB(strSQL)
                wdbBank.pConn = con
                wdbBank.read()
                Dim tobj As DataTable = wdbBank.pTable
                If tobj.Rows.Count = 0 Then
                    MessageBox.Show("検索データが見つかりません", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If bankenum = Melnezo.BankEnum.BankCD Then
                        row("bankName") = String.Empty
                        row("bankKana") = String.Empty
                        row("shitenCD") = String.Empty
                        row("shitenName") = String.Empty
                        row("shitenKana") = String.Empty
                    Else
                        row("shitenCD") = String.Empty
                        row("shitenName") = String.Empty
                        row("shitenKana") = String.Empty
                    End If
                    _bindingsorce.EndEdit()
                    Exit Sub
                Else
                    If bankenum = Melnezo.BankEnum.BankCD Then
                        row("bankCD") = tobj.Rows(0)("bankCD")
                        row("bankName") = tobj.Rows(0)("bankName")
                        row("bankKana") = tobj.Rows(0)("bankKana")
                    Else
                        row("shitenName") = tobj.Rows(0)("shitenName")
                        row("shitenKana") = tobj.Rows(0)("shitenKana")
                    End If
                End If
                _bindingsorce.EndEdit()
            End Using
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Blocks leaving a row whose g項 is empty, unless focus has moved to the close button or to one
    ''' of the two search buttons, so those still work on an unfinished row. The new-row placeholder
    ''' is not checked. Only Nothing or DBNull count as empty here, and the message names the row's
    ''' code.
    ''' </summary>
    Private Sub DgvEx1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvEx1.RowValidating
        If Me.ActiveControl Is Nothing OrElse DgvEx1.CurrentRow Is Nothing _
            OrElse DgvEx1.CurrentRow.IsNewRow = True OrElse Me.ActiveControl.Name = "Button1" _
            OrElse Me.ActiveControl.Name = "BankSearch" OrElse Me.ActiveControl.Name = "CmdShitenSearch" Then Exit Sub


        '入力された行のコードがある場合
        '最大行数分ループをして直前に入力された行のコードで重複をチェック
        ' This check runs for the current row whether or not other rows have a code.
        If DgvEx1.CurrentRow.Cells("g項").Value Is Nothing OrElse IsDBNull(DgvEx1.CurrentRow.Cells("g項").Value) Then
            StrKaikeiMeiCode = Convert.ToString(DgvEx1.CurrentRow.Cells("gコード").Value).Trim
            MessageBox.Show("会計名(項)を入力して下さい。 コード(" & StrKaikeiMeiCode & ")", "登録エラー")
            e.Cancel = True
            Exit Sub
        End If
    End Sub

End Class
