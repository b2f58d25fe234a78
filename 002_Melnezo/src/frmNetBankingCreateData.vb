' Shows the rows passed in through wTable in a grid where the user can tick rows, set a fee per
' row or for all ticked rows at once, and see each transfer amount (expenditure minus fee) and the
' total refreshed. Rows whose expenditure is at least 30,000 but whose transfer amount falls below
' 30,000 get a yellow warning cell. Creating the data writes one fixed-layout Shift_JIS text file
' per account, with header, data, trailer and end records, and saves a history row per record into
' 振込データ. wTable, MotoKouza and, for per-account output, KaikeiList must be set before the form
' loads.
Imports System.IO
Imports System.Data.OleDb
Imports System.Text

Public Class frmNetBankingCreateData

    ''' <summary>
    ''' 表示させるデータ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property wTable As DataTable
    ''' <summary>
    ''' 金融機関の基本テーブル
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property KihonTbl As DataTable
    ''' <summary>
    ''' 会計の基本リスト
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property KaikeiList As IEnumerable(Of String)
    ''' <summary>
    ''' 会計の基本テーブル
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property KaikeiTbl As DataTable
    ''' <summary>
    ''' 元口座区分
    ''' 1=代表口座　2=会計毎口座
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MotoKouza As Integer
    ''' <summary>
    ''' Sits between wTable and DgvEx1, so grid edits reach the DataRows only after EndEdit; its
    ''' Current row is the row that cell validation reads and updates.
    ''' </summary>
    Dim _bindingsorce As New BindingSource
    ''' <summary>
    ''' Fee display window; at most one is open at a time, tracked by isTesuuryoudspFrmClosed, which
    ''' its FormClosed handler sets back to True.
    ''' </summary>
    Private _tesuuryodspFrm As frmTesuuryouDsp
    Private isTesuuryoudspFrmClosed As Boolean = True
    ''' <summary>
    ''' 振込データ書込テーブル
    ''' </summary>
    ''' <remarks></remarks>
    Dim furikomiWdb As clsDB
    ''' <summary>
    ''' 通常時のスタイル
    ''' </summary>
    ''' <remarks></remarks>
    Dim _defaultCellStyle As DataGridViewCellStyle
    ''' <summary>
    ''' 警告色スタイル
    ''' </summary>
    ''' <remarks></remarks>
    Dim _keikokuCellStyle As DataGridViewCellStyle

    ''' <summary>
    ''' Load reads wTable straight away, so the property must be filled before Show or ShowDialog; a
    ''' DBNull in furikomiKingaku or sisyutsugaku makes CDec throw here.
    ''' </summary>
    Private Sub frmNetBankingCreateData_Load(sender As Object,
                    e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim j As Integer

        _defaultCellStyle = New DataGridViewCellStyle()
        _keikokuCellStyle = New DataGridViewCellStyle()
        _keikokuCellStyle.BackColor = Color.FromArgb(255, 255, 128)
        _keikokuCellStyle.SelectionBackColor = Color.FromArgb(255, 255, 128)
        ' Count and total are shown once here; only the total is refreshed later, after fee
        ' changes.
        lblkensu.Text = wTable.Rows.Count.ToString("#,##0")
        lblGoukeikingaku.Text = wTable.AsEnumerable().Sum(
            Function(x)
                Return CDec(x("furikomiKingaku"))
            End Function).ToString("#,##0")

        txtTesuuryou.Text = 0

        ' Columns are set up before the grid is bound, and AutoGenerateColumns is off, so only the
        ' designer's columns show, each bound through its own DataPropertyName.
        _bindingsorce.DataSource = wTable
        DgvEx1.AutoGenerateColumns = False
        For i = 0 To DgvEx1.Columns.Count - 1
            ' Sorting is switched off so grid row order stays the table's row order; the warning
            ' code below indexes the grid with the table row number.
            DgvEx1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
            If DgvEx1.Columns(i).Name = "shiharaisaki" Then
                DgvEx1.Columns(i).Frozen = True
            End If

            Select Case DgvEx1.Columns(i).Name
                Case "selectChk"
                    DgvEx1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ' The tick column is the only editable one besides the fee column; ChkAllOnOff
                    ' sets it for every row at once.
                    DgvEx1.Columns(i).ReadOnly = False
                Case "sisyutsugaku", "furikomiKingaku"
                    DgvEx1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DgvEx1.Columns(i).ReadOnly = True
                    DgvEx1.Columns(i).DefaultCellStyle.Format = "#,0"
                Case "Tesuuryou"
                    '手数料の編集を可能にする
                    DgvEx1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DgvEx1.Columns(i).ReadOnly = False
                    DgvEx1.Columns(i).DefaultCellStyle.Format = "#,0"
                Case Else
                    '読取専用にする
                    DgvEx1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    DgvEx1.Columns(i).ReadOnly = True
            End Select
            ' Read-only columns are grey, so the tick and fee columns are the only white ones.
            If DgvEx1.Columns(i).ReadOnly = True Then
                '読取専用の場合背景色を変更する
                DgvEx1.Columns(i).DefaultCellStyle.BackColor = Color.LightGray
            End If
        Next
        DgvEx1.RowHeadersWidth = 30
        DgvEx1.DataSource = _bindingsorce

        '警告表示
        '支出額3万円以上で手数料により差引き後振込金額が三万円以下になる場合チェック
        j = 0
        ' Worked case: expenditure 32,000 with fee 3,000 gives a transfer of 29,000, which is
        ' below 30,000, so that row's cell at column index 4 turns yellow and j counts it.
        For i = 0 To wTable.Rows.Count - 1
            If CDec(wTable.Rows(i)("sisyutsugaku")) >= 30000 Then
                If CDec(wTable.Rows(i)("furikomiKingaku")) < 30000 Then
                    DgvEx1(4, i).Style = _keikokuCellStyle
                    j += 1
                End If
            End If
        Next
        ' One message for all flagged rows, shown only when at least one was found.
        If j > 0 Then
            MessageBox.Show("支出額が3万円以上で手数料によって振込金額が3万円未満になるデータがあります。" & vbCrLf _
                            & vbCrLf _
                            & "手数料セルの背景色が黄色になっているセルをご確認して下さい。" & vbCrLf _
                            & "先方との取決めで振込金額を変更する場合は手数料を修正し振込金額を調整して下さい。",
                            vbCrLf & Space(16) & "注意",
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)

        End If

    End Sub

    ''' <summary>
    ''' Wired by AddHandler in CmdTesuuryouDsp_Click, so the next click opens a new window and
    ''' FormClosing does not close a closed one.
    ''' </summary>
    Private Sub frmTesuuryouDsp_FormClosed(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.FormClosedEventArgs)
        isTesuuryoudspFrmClosed = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows a numeric label with thousands separators, e.g. 1234567 as 1,234,567; any text that is
    ''' not numeric becomes 0.
    ''' </summary>
    Private Sub lbl_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles lblkensu.Validating, lblGoukeikingaku.Validating
        Dim lbl As Label

        lbl = CType(sender, Label)

        If lbl.Name = "lblkensu" Or lbl.Name = "lblGoukeikingaku" Then
            If IsNumeric(lbl.Text) Then
                lbl.Text = CDbl(lbl.Text).ToString("#,##0")
            Else
                lbl.Text = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The fee box accepts whole, non-negative amounts; a negative integer is refused with a
    ''' message and focus stays.
    ''' </summary>
    Private Sub txt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTesuuryou.Validating
        Dim txt As TextBoxEx
        Dim intData As Integer

        txt = CType(sender, TextBoxEx)
        If txt.Name = "txtTesuuryou" Then
            If IsNumeric(txt.Text) Then
                If Integer.TryParse(txt.Text, intData) Then
                    If intData < 0 Then
                        MessageBox.Show("入力が正しくありません(0円以下は入力できません)", _
                                                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        e.Cancel = True
                    End If
                End If
                ' The text is reformatted even when the value was refused, e.g. 1500 becomes
                ' 1,500; CmdIkkatsu later parses this formatted text back with Decimal.TryParse
                ' and CDec.
                txt.Text = CDbl(txt.Text).ToString("#,##0")
            Else
                txt.Text = "0"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the tick straight into every DataRow of the backing table, not through the grid, then
    ''' commits so the grid shows the new values.
    ''' </summary>
    Private Sub ChkAllOnOff_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChkAllOnOff.CheckedChanged
        Dim foundRow As DataRow

        For Each foundRow In _wTable.Rows
            foundRow.Item("selectChk") = ChkAllOnOff.Checked
        Next

        _bindingsorce.EndEdit()

    End Sub


    ''' <summary>
    ''' Applies the fee in txtTesuuryou to every ticked row, recomputes each transfer amount and the
    ''' total, and flags the same 30,000 case as Load.
    ''' </summary>
    Private Sub CmdIkkatsu_Click(sender As Object, e As System.EventArgs) Handles CmdIkkatsu.Click
        Dim i As Integer
        Dim decData As Decimal

        ' Runs the pending Validating handlers first, so txtTesuuryou has been checked and
        ' reformatted before its value is read.
        Me.Validate()

        If _bindingsorce.Current Is Nothing OrElse _bindingsorce.Count = 0 Then
            MessageBox.Show("明細データがありません",
                                    "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The query is lazy. It runs for Count, for the fee check and again for the loop, and the
        ' loop changes only fee columns, so all runs see the same rows.
        Dim q = From x In _wTable
                Where x("selectChk") = True

        ' With no ticked rows nothing is changed and no confirmation is asked.
        If q.Count = 0 Then
            MessageBox.Show("選択された明細がありません。" & vbCrLf &
                             "入力する明細にチェックを付けて下さい。",
                             "選択",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Information)
            Return
        End If
        ' Refused as in the grid: a fee as large as an expenditure leaves no transfer amount. Text that
        ' does not parse is left to the CDec below, which reports it.
        If Decimal.TryParse(txtTesuuryou.Text, decData) AndAlso q.Any(Function(x) CDec(x("sisyutsugaku")) <= decData) Then
            MessageBox.Show("支出額より大きい手数料は入力できません。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        If MessageBox.Show("選択した明細の手数料を一括で設定します。" & vbCrLf & vbCrLf &
                                    "処理を実行してもよろしいですか？",
                                    "確認",
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Try

            ' CDec accepts the thousands separators added by txt_Validating; a parse failure here
            ' is caught below and shown, with no row changed yet.
            decData = CDec(txtTesuuryou.Text)
            For Each foundRow In q
                foundRow.Item("Tesuuryou") = decData
                foundRow.Item("furikomiKingaku") = CDec(foundRow.Item("sisyutsugaku")) - CDec(foundRow.Item("Tesuuryou"))

                If CDec(foundRow.Item("sisyutsugaku")) >= 30000 Then
                    If foundRow.Item("furikomiKingaku") < 30000 Then
                        ' The table row index is used as the grid row index, which holds because
                        ' the grid cannot be sorted.
                        i = _wTable.Rows.IndexOf(foundRow)
                        ' The yellow style is only set here, never cleared; CellValidated clears
                        ' it when a fee is edited by hand.
                        DgvEx1(4, i).Style = _keikokuCellStyle
                    End If
                End If
            Next
            ' Commits the row edits so the grid and the total below see the new values.
            _bindingsorce.EndEdit()

            '合計金額の再計算
            lblGoukeikingaku.Text = wTable.AsEnumerable().Sum(
                Function(x)
                    Return CDec(x("furikomiKingaku"))
                End Function).ToString("#,##0")

            MessageBox.Show("一括入力が完了しました。",
                                "一括入力",
                                 MessageBoxButtons.OK,
                                 MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("一括入力中にエラーが発生しました。" & vbCrLf & ex.Message,
                                    "エラー",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error)
        Finally
            ' Runs on success and on error, so the wait cursor is always reset.
            Me.Cursor = Cursors.Arrow
        End Try


    End Sub

    Private Sub DgvEx1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvEx1.CellEnter

        ' IME input is switched off while in the fee column so amounts are typed as plain digits.
        If DgvEx1.Columns(e.ColumnIndex).Name = "Tesuuryou" Then
            DgvEx1.ImeMode = System.Windows.Forms.ImeMode.Disable
        End If
    End Sub

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DgvEx1_CellValidating(sender As Object,
        e As DataGridViewCellValidatingEventArgs) Handles DgvEx1.CellValidating
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim foundRow As DataRow
        Dim intData As Integer

        ' Header cells and the grid's new-row line carry no data row to check.
        If e.RowIndex < 0 OrElse e.RowIndex = dgv.NewRowIndex Then
            Return
        End If

        ' Only a cell being edited is checked (Mono never marks it dirty). Leaving a cell not
        ' edited passes.
        If dgv.IsCurrentCellDirty OrElse dgv.IsCurrentCellInEditMode Then
            '更新後、再度値を変更し、
            'フォーカスが外れた場合にも対応するため、
            '現在のデータがこのセルのデータか調べている
            If e.FormattedValue.ToString = "" Then
                ' An empty fee is let through; CellValidated then treats it as a fee of 0.
                Return
            End If

            ' The current row of the binding source is the row of the cell being validated, since
            ' a cell can only be edited in the current row.
            foundRow = CType(_bindingsorce.Current, DataRowView).Row

            '現在のセルのバインドするプロパティ名を取得
            Select Case dgv.Columns(e.ColumnIndex).Name
                Case "Tesuuryou"
                    ' Only whole numbers are accepted, so text with a decimal point or other
                    ' characters is refused with the non-numeric message.
                    If Integer.TryParse(e.FormattedValue.ToString, intData) Then
                        If intData < 0 Then
                            MessageBox.Show("0円以下は入力できません", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                    Else
                        MessageBox.Show("入力が正しくありません(数値外)", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
                    ' Same rule as the bulk input: a fee equal to or above the expenditure is
                    ' refused, e.g. expenditure 800 and fee 800.
                    If CDec(foundRow.Item("sisyutsugaku")) <= intData Then
                        MessageBox.Show("支出額より大きい手数料は入力できません。", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                        e.Cancel = True
                    End If
            End Select

        End If

    End Sub
    ''' <summary>
    ''' 更新後に手数料から差引金額を計算し直す
    ''' 警告色のbackcolorの設定をおこなう
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DgvEx1_CellValidated(sender As Object,
        e As DataGridViewCellEventArgs) Handles DgvEx1.CellValidated
        ' Runs only after CellValidating let the value through, and recomputes the transfer
        ' amount, the warning colour and the total for the edited row.
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim foundRow As DataRow
        Dim sKey As String

        If e.RowIndex < 0 Then
            Return
        End If
        If _bindingsorce.Current Is Nothing Then
            Return
        End If
        foundRow = CType(_bindingsorce.Current, DataRowView).Row
        sKey = dgv(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString
        Select Case dgv.Columns(e.ColumnIndex).Name
            Case "Tesuuryou"
                If String.IsNullOrWhiteSpace(sKey) Then
                    foundRow.Item("Tesuuryou") = 0
                    ' A cleared fee means no deduction, so the whole expenditure is transferred.
                    foundRow.Item("furikomiKingaku") = foundRow.Item("sisyutsugaku")
                Else
                    ' The fee is taken from the edited text: Mono writes it into the row only after
                    ' this event.
                    foundRow.Item("furikomiKingaku") = CDec(foundRow.Item("sisyutsugaku")) - CDec(sKey)
                    ' Example: expenditure 40,000 with fee 5,000 gives 35,000, so no warning and a
                    ' yellow cell goes back to the default style; with fee 12,000 it gives 28,000
                    ' and turns yellow.
                    If CDec(foundRow.Item("sisyutsugaku")) >= 30000 AndAlso CDec(foundRow.Item("furikomiKingaku")) < 30000 Then
                        '手数料の引き額の場合警告色に変更
                        dgv(e.ColumnIndex, e.RowIndex).Style = _keikokuCellStyle
                    ElseIf dgv(e.ColumnIndex, e.RowIndex).Style.BackColor = _keikokuCellStyle.BackColor Then
                        '警告色を解除
                        dgv(e.ColumnIndex, e.RowIndex).Style = _defaultCellStyle
                    End If
                End If
                ' Commits the row so the Sum below reads the new transfer amount.
                _bindingsorce.EndEdit()
                '合計金額の再計算
                Dim dec As Decimal
                dec = wTable.AsEnumerable().Sum(
                    Function(x)
                        Return CDec(x("furikomiKingaku"))
                    End Function)
                lblGoukeikingaku.Text = dec.ToString("#,##0")
        End Select

    End Sub

    ''' <summary>
    ''' Writes the transfer files to a chosen folder, stores one history row per written record,
    ''' then offers printing and logs the run.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles Button12.Click
        Dim filPath As String
        Dim FileName As String
        Dim Kaikei As String
        Dim dt As DataTable
        Dim foundRow As DataRow
        Dim furikomiTable As DataTable
        '書込ファイル名リスト
        Dim FileNameList As List(Of String)
        Dim FileName_str As String
        Dim intRowCount As Integer

        ' Commits any open cell edit first so the files use the values on screen.
        Me.Validate()
        _bindingsorce.EndEdit()
        If MessageBox.Show("振込予定日「" & DateTimePicker1.Value.ToLongDateString & "」で振込データを作成します。" & vbCrLf &
                         "よろしいですか？", "確認",
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Return
        End If

        ' Cancelling the folder dialog stops before any file or history row is made.
        Dim fbd As New System.Windows.Forms.FolderBrowserDialog()

        With fbd
            filPath = ""
            'ダイアログの説明を指定する
            .Description = "フォルダを指定してください。"
            'ルートフォルダを指定する
            'デフォルトでDesktop
            .RootFolder = System.Environment.SpecialFolder.Desktop
            'フォルダを選択する前における「新しいフォルダ」ボタンの表示
            .ShowNewFolderButton = True
            'ダイアログを表示する
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                filPath = .SelectedPath
            Else
                Return
            End If

        End With

        FileNameList = New List(Of String)
        furikomiTable = New DataTable
        '書込対象がテーブルがない場合作成
        intRowCount = 0

        ' Must run before the write loop: it also sets furikomiWdb, which saves dt after each
        ' file.
        dt = subFurikomiDiplay()
        '書込テーブルのカラム名一覧
        Dim ColumnList As New List(Of String)
        For Each col As DataColumn In dt.Columns
            ColumnList.Add(col.ColumnName)

        Next


        Dim SEQResult As Long
        ' Next free numbers: SEQ goes up by one per data record, GSEQ by one per written file;
        ' e.g. a table whose highest SEQ is 41 starts this run at 42.
        SEQResult = subFurikomiSEQMax()
        Dim GROUPSEQResult As Long
        GROUPSEQResult = subGroupSEQMax()

        ' MotoKouza 1 writes all rows into one file under 代表口座; any other value writes one file
        ' per KaikeiList entry, taking the rows whose kou column equals that entry.
        If _motoKouza = 1 Then
            furikomiTable = wTable
            intRowCount = 1
        Else
            intRowCount = KaikeiList.Count
        End If

        For i As Integer = 0 To intRowCount - 1
            If _motoKouza = 1 Then
                Kaikei = "代表口座"

            Else
                Dim tKaikei = KaikeiList(i)
                Kaikei = tKaikei
                Dim kaikeiRows = From x In wTable
                                 Where x("kou").ToString = tKaikei
                ' CopyToDataTable throws on an empty sequence, so it is called only when this
                ' account has rows. An account without rows gets an empty table, so no file is
                ' written for it.
                If kaikeiRows.Count > 0 Then
                    furikomiTable = kaikeiRows.CopyToDataTable
                Else
                    furikomiTable = wTable.Clone
                End If
            End If

            'ファイル名取得
            FileName = DateTimePicker1.Value.ToLongDateString & Kaikei
            'ファイル名をリストに保存
            FileNameList.Add(FileName & ".txt" & vbCrLf)

            ' An account with no rows gets a message and no file, but its name is still in
            ' FileNameList.
            If furikomiTable.Rows.Count > 0 Then
                ' The file name is the long date of the planned transfer date plus the account
                ' name; an existing file of that name is overwritten.
                Using objWriter As New System.IO.StreamWriter(filPath & Path.DirectorySeparatorChar & FileName & ".txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
                    Dim Rd As String = ""
                    '振込処理データの数繰り返し作成 (データレコード)
                    For D_Row = 0 To furikomiTable.Rows.Count - 1
                        'データ行の作成
                        Rd = ""

                        '初回のみ、ヘッダーレコードを出力
                        If D_Row = 0 Then
                            ' The header comes from the first row only, so every row of one file
                            ' is expected to share the sending bank and account.
                            Dim H_Rd As New StringBuilder
                            H_Rd.Append("1") '「1」:固定
                            H_Rd.Append("21") '「21」:固定
                            H_Rd.Append("0") '区分（固定）
                            H_Rd.Append(furikomiTable.Rows(0)("FromitakuCD").ToString) '委託者銀行発行コード（サービス内容によって銀行⇔職員組合間でコードを交換・ブランクで作成する場合は固定）

                            '委託者名（ 固定長　40byte　左詰）
                            Dim iraisakimei As String = furikomiTable.Rows(0)("Fromirainin").ToString & fncHalfBlank(40)
                            ' Text fields are padded with blanks and then cut to a fixed width, so
                            ' short names are filled and long ones truncated.
                            H_Rd.Append(Strings.Left(iraisakimei, 40))
                            'データ作成日
                            H_Rd.Append(DateTimePicker1.Value.ToString("MMdd"))
                            'フロム金融機関コード
                            H_Rd.Append(furikomiTable.Rows(0)("FrombankCD").ToString)
                            '委託者金融機関名ｶﾅ（固定長　15byte　左詰）
                            Dim frombankKana As String = furikomiTable.Rows(0)("FrombankKana").ToString & fncHalfBlank(15)
                            H_Rd.Append(Strings.Left(frombankKana, 15))
                            '支店CD
                            H_Rd.Append(furikomiTable.Rows(0)("FromshitenCD").ToString)
                            '支店名ｶﾅ（固定長　15byte　左詰）
                            Dim fromshitenKana As String = furikomiTable.Rows(0)("FromshitenKana").ToString & fncHalfBlank(15)
                            H_Rd.Append(Strings.Left(fromshitenKana, 15))
                            '預金種目  「1」:普通　「2」:当座
                            Dim fromkouzaType As String = "1"
                            ' Any account type other than 当座 is written as 1.
                            If furikomiTable.Rows(0)("FromkouzaType").ToString = "当座" Then
                                fromkouzaType = "2"
                            End If

                            H_Rd.Append(fromkouzaType)

                            '口座番号（固定長　7byte　 右詰.以下ブランク）
                            H_Rd.Append(furikomiTable.Rows(0)("FromkouzaNo").ToString)

                            H_Rd.Append(fncHalfBlank(17))

                            Rd = H_Rd.ToString
                            '書込み
                            objWriter.WriteLine(Rd)
                        End If
                        '党共通レコード
                        Rd = ""

                        ' One data record per row, built from the receiving bank and account, the
                        ' payee name and the transfer amount.
                        Dim sb As New StringBuilder
                        sb.Append("2") '「2」:固定
                        '支払先金融機関コード（  依頼者（会社）からの請求書への記載コード も しくは、 当組合支払データのコード 以下同）

                        sb.Append(furikomiTable.Rows(D_Row)("TobankCD").ToString)
                        '支払先金融機関名ｶﾅ（ 固定長　15byte　 左詰）
                        Dim tobankKana As String = furikomiTable.Rows(D_Row)("TobankKana").ToString & fncHalfBlank(15)
                        sb.Append(Strings.Left(tobankKana, 15))
                        '支店CD
                        sb.Append(furikomiTable.Rows(D_Row)("ToshitenCD").ToString)
                        '  支払先支店名ｶﾅ（ 固定長　15byte　 左詰,以下ブランク）
                        Dim toshitenKana As String = furikomiTable.Rows(D_Row)("ToshitenKana").ToString & fncHalfBlank(15)
                        sb.Append(Strings.Left(toshitenKana, 15))
                        sb.Append(fncHalfBlank(4))
                        '預金種目  「1」:普通　「2」:当座　「4」:貯蓄
                        Dim tokouzaType As String = "1"
                        ' Account type: 当座 gives 2, 貯蓄 gives 4, anything else 1.
                        If furikomiTable.Rows(D_Row)("TokouzaType").ToString = "当座" Then
                            tokouzaType = "2"

                        ElseIf furikomiTable.Rows(D_Row)("TokouzaType").ToString = "貯蓄" Then
                            tokouzaType = "4"
                        End If
                        sb.Append(tokouzaType)

                        '口座番号（固定長　7byte　 右詰）
                        sb.Append(furikomiTable.Rows(D_Row)("TokouzaNo").ToString)

                        '受取人名(固定長 30byte)
                        Dim toshiharaisakiName As String = furikomiTable.Rows(D_Row)("ToshiharaisakiName").ToString & fncHalfBlank(30)
                        sb.Append(Strings.Left(toshiharaisakiName, 30))
                        '振込金額（固定長　10byte　 右詰 数字 　 頭 0 埋め）


                        Dim kingaku As Decimal = furikomiTable.Rows(D_Row)("furikomiKingaku")
                        ' The transfer amount after fees, not the expenditure, goes into the
                        ' 10-digit amount field.
                        Dim furikomikingaku As String = fncZeroLeftOrRight(LeftRightEnum.Right, kingaku.ToString, 10)

                        sb.Append(furikomikingaku)
                        ' 「1」 固定
                        sb.Append("1")
                        '振込指定区分（1bute）
                        sb.Append(fncZero(10))
                        '依頼人コード
                        sb.Append(fncHalfBlank(10))

                        ' 新規コード（1byte） 「7」 固定
                        sb.Append("7")
                        'ブランク（8byte）
                        sb.Append(fncHalfBlank(8))

                        Rd = sb.ToString
                        '書込み
                        objWriter.WriteLine(Rd)
                        '作成したデータ行を保存するテーブルに書き込み
                        foundRow = dt.NewRow
                        For Each st As String In ColumnList
                            Select Case st
                                Case "SEQ"
                                    foundRow(st) = SEQResult
                                Case "GSEQ"
                                    foundRow(st) = GROUPSEQResult
                                Case "Furikomiyoteibi"
                                    foundRow(st) = DateTimePicker1.Value
                                Case "CreateDate"
                                    foundRow(st) = Date.Now
                                Case "kouzaKbn"
                                    If _motoKouza = 1 Then
                                        '会計全体への振込の場合
                                        foundRow(st) = "代表口座"
                                    Else
                                        '会計毎口座の場合
                                        foundRow(st) = "会計毎口座"
                                    End If
                                Case Else
                                    ' Every other history column is copied by name from the source
                                    ' row, so each such column of 振込データ must also exist in wTable
                                    ' or the indexer throws.
                                    foundRow(st) = furikomiTable.Rows(D_Row)(st)
                            End Select
                        Next
                        '書込用テーブル(データテーブル)に書き込み
                        dt.Rows.Add(foundRow)
                        SEQResult = SEQResult + 1
                    Next

                    ' The group number advances once per file, after all of its records were given
                    ' the same GSEQ.
                    GROUPSEQResult = GROUPSEQResult + 1

                    'トレイラ（フッター）レコードの出力
                    Dim T_Rd As New StringBuilder
                    T_Rd.Append("8") '「8」:固定
                    ' Trailer: record count in 6 digits and the sum of this file's transfer
                    ' amounts in 12 digits.
                    Dim Tokei_Kensu = fncZeroLeftOrRight(LeftRightEnum.Right, furikomiTable.Rows.Count.ToString, 6)
                    T_Rd.Append(Tokei_Kensu)


                    Dim Sisyutsugaku_Goukei As Decimal = furikomiTable.AsEnumerable().Sum(
                        Function(x)
                            Return CDec(x("furikomiKingaku"))
                        End Function)
                    Dim SisyutsugakuGoukei As String = fncZeroLeftOrRight(LeftRightEnum.Right, Sisyutsugaku_Goukei.ToString, 12)
                    T_Rd.Append(SisyutsugakuGoukei)

                    '予定（101byte）
                    T_Rd.Append(fncHalfBlank(101))

                    Rd = T_Rd.ToString
                    '書込み
                    objWriter.WriteLine(Rd)

                    'エンドレコードの出力
                    Dim E_Rd = ""
                    Dim End_Rd As New StringBuilder

                    End_Rd.Append("9") '「9」:固定

                    ' The end record is 9 followed by 119 blanks, 120 characters in all.
                    End_Rd.Append(fncHalfBlank(119))
                    E_Rd = End_Rd.ToString
                    '書き込み
                    objWriter.WriteLine(E_Rd)

                    objWriter.Close()
                End Using

                ' A failing history write is shown but does not stop the next account; the text
                ' file is already written at this point.
                Try
                    '書込用テーブル(データテーブル)に書き込み
                    Using DBcn As New OleDbConnection
                        ' furikomiWdb holds the query set by subFurikomiDiplay and now gets dt as
                        ' its table to write.
                        DBcn.ConnectionString = mdl_conn
                        furikomiWdb.pConn = DBcn
                        furikomiWdb.pTable = dt
                        furikomiWdb.update()
                    End Using

                Catch ex As Exception
                    MessageBox.Show("振込データ作成履歴書き込み中にエラーが発生しました。" & vbCrLf & vbCrLf &
                                    ex.Message,
                                    "エラー",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error)
                End Try
            Else
                MessageBox.Show("出力するデータはありません")
            End If
        Next
        ' Each name already ends with a line break, so the joined list shows one file per line.
        FileName_str = String.Join("/", FileNameList)
        If MessageBox.Show("振込データを出力しました。" & vbCrLf _
                & FileName_str & vbCrLf & vbCrLf _
                & "作成結果を印刷しますか？", "振込データ作成",
                                MessageBoxButtons.YesNo,
                                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The print settings form gets every history row made in this run.
            Me.Hide()
            Dim frmSetting = New frmNetBankingPrnSetting
            frmSetting.wTable = dt
            frmSetting.ShowDialog()

        End If

        ' This tests the table of the last account handled; when it had rows, the run is logged
        ' with all file names.
        If furikomiTable.Rows.Count = 0 Then
            Me.Close()
        Else
            sub履歴登録("振込データを(" & FileName_str & ")に書出しました", Me.Text)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' F1 closes, F8 opens the fee window, F12 creates the data; selecting Button12 first moves
    ''' focus off the grid so the open edit is validated.
    ''' </summary>
    Private Sub frmNetBankingCreateData_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.F1
                Button1_Click(Me, Nothing)
            Case Keys.F8
                CmdTesuuryouDsp_Click(Me, Nothing)
            Case Keys.F12
                If Button12.Enabled = True Then
                    Button12.Select()
                    Button12_Click(Me, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns the next SEQ for 振込データ: the highest SEQ plus one, or 1 when the table is empty and
    ''' max gives Null.
    ''' </summary>
    Private Function subFurikomiSEQMax() As Long
        Dim SQL As String
        SQL = "select IIf(isnull(max(SEQ) +1),1,max(SEQ) +1) as MN from 振込データ"
        ' On a query error the message is shown and the result stays Nothing, which is 0 as a
        ' Long.
        subFurikomiSEQMax = Nothing
        Try

            Using DBcn As New OleDbConnection()
                DBcn.ConnectionString = mdl_conn
                Dim Cdb As New clsDB(SQL)
                Cdb.pConn = DBcn
                Cdb.read()

                If Cdb.pTable.Rows.Count > 0 Then
                    If IsDBNull(Cdb.pTable.Rows(0)("MN")) Then
                        'データがないとき
                        subFurikomiSEQMax = 1
                    Else
                        subFurikomiSEQMax = Cdb.pTable.Rows(0)("MN")
                    End If
                Else
                    subFurikomiSEQMax = 1
                End If


            End Using

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" _
                             & System.Environment.NewLine & ex.Message,
                                    "エラー",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error)
        End Try

        Return subFurikomiSEQMax
    End Function

    ''' <summary>
    ''' Same as subFurikomiSEQMax but for GSEQ, the number shared by all records of one file.
    ''' </summary>
    Private Function subGroupSEQMax() As Long
        Dim SQL As String
        SQL = "select IIf(isnull(max(GSEQ) +1),1,max(GSEQ) +1) as GMN from 振込データ "
        subGroupSEQMax = Nothing
        Try

            Using DBcn As New OleDbConnection()
                DBcn.ConnectionString = mdl_conn
                Dim Cdb As New clsDB(SQL)
                Cdb.pConn = DBcn
                Cdb.read()

                If Cdb.pTable.Rows.Count > 0 Then
                    If IsDBNull(Cdb.pTable.Rows(0)("GMN")) Then
                        'データがないとき
                        subGroupSEQMax = 1
                    Else
                        subGroupSEQMax = Cdb.pTable.Rows(0)("GMN")
                    End If
                Else
                    subGroupSEQMax = 1
                End If


            End Using

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" _
                             & System.Environment.NewLine & ex.Message,
                                    "エラー",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error)
        End Try

        Return subGroupSEQMax
    End Function

    ''' <summary>
    ''' Reads one row of 振込データ only to get its columns, and returns an empty copy of that schema to
    ''' fill with history rows.
    ''' </summary>
    Private Function subFurikomiDiplay() As DataTable
        Dim SQL As String
        SQL = "select TOP 1 * from 振込データ"   '一件読込で書込テーブル生成
        subFurikomiDiplay = New DataTable
        Try

            Using DBcn As New OleDbConnection()
                DBcn.ConnectionString = mdl_conn
                ' Also keeps the reader in furikomiWdb, which Button12_Click later uses to write
                ' the filled table.
                furikomiWdb = New clsDB(SQL)
                furikomiWdb.pConn = DBcn
                furikomiWdb.read()
                ' Clone copies the columns but no rows, so the returned table starts empty.
                subFurikomiDiplay = furikomiWdb.pTable.Clone
            End Using

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" _
                             & System.Environment.NewLine & ex.Message,
                                    "エラー",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Error)
        End Try

        Return subFurikomiDiplay
    End Function

    ''' <summary>
    ''' Closes the fee window with this form so it is not left open on its own.
    ''' </summary>
    Private Sub frmNetBankingCreateData_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing


        If isTesuuryoudspFrmClosed = False Then
            _tesuuryodspFrm.Close()
        End If

    End Sub
    Private Sub CmdTesuuryouDsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTesuuryouDsp.Click
        ' Only one fee window is opened; while it is open, further clicks and F8 do nothing.
        If isTesuuryoudspFrmClosed Then
            _tesuuryodspFrm = New frmTesuuryouDsp
            AddHandler _tesuuryodspFrm.FormClosed, AddressOf frmTesuuryouDsp_FormClosed
            ' TopMost keeps the fee window above this form while both are used.
            _tesuuryodspFrm.TopMost = True
            _tesuuryodspFrm.Show()
            isTesuuryoudspFrmClosed = False
        End If
    End Sub


End Class
