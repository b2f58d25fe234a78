' Search-and-edit screen over the 会計管理 ledger table: filter inputs gated by checkboxes are turned
' into one SQL where clause, which drives both the grid and a parallel print query. sub会計データ表示 is
' the single search routine; load, clear, F12, the sort checkbox and the return from an edit
' dialog all call it, and it refreshes both the grid and _printTbl. lbl位置 holds the name of the
' last focused text box and decides whether the lookup button (F5) is offered. The report and
' bank-transfer buttons read _printTbl from the last search, while slip printing re-runs the
' search first and reads the grid.
Imports System.Data.OleDb
Public Class frmShusi修正検索
    ''' <summary>
    ''' Holds the grid query after each search, but is reused for the era-master query on load, so
    ''' it does not always hold the last grid SQL.
    ''' </summary>
    Dim sqlstr As String
    '印刷用
    Private _printTbl As New DataTable
    ''' <summary>
    ''' Same where clause and sort as sqlstr, but with columns aliased to romanized names (Button8
    ''' reads syuushi) and without 予算取込フラグ.
    ''' </summary>
    Private _prnSqlStr As String = String.Empty

    ''' <summary>
    ''' Function keys mirror the buttons. F5, F7, F8 and F9 fire only when their button is enabled,
    ''' and F5 additionally only while lbl位置 names the name or code box, the two fields the lookup
    ''' serves. F2 and F5 move focus to the grid afterwards.
    ''' </summary>
    Private Sub frmShusi修正検索_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Button1_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F2 Then
            Button2_Click(Me, Nothing)
            DgvEx1.Select()
        End If
        If e.KeyCode = Keys.F5 AndAlso Button5.Enabled Then
            If lbl位置.Text = "txt会計名" OrElse lbl位置.Text = "txt費目CD" Then
                Button5_Click(Me, Nothing)
                DgvEx1.Select()
            End If
        End If
        If e.KeyCode = Keys.F7 And Button7.Enabled Then
            Button7_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F8 And Button8.Enabled Then
            Button8_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F9 And Button9.Enabled Then
            Button9_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F10 Then
            Button10_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F11 Then
            Button11_Click(Me, Nothing)
        End If
        If e.KeyCode = Keys.F12 Then
            Button12_Click(Me, Nothing)
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The True argument makes the search also fill cmb元号 from 元号マスタ, which is why cmb元号.Text
        ' is assigned only afterwards.
        sub画面初期化()
        sub会計データ表示(True)
        cmb元号.Text = mdl_gengo
    End Sub
    Private Sub sub画面初期化()
        ' Only direct children of the form whose type is exactly TextBoxEx are cleared; controls
        ' inside containers or of derived types keep their text.
        For Each ctl As Control In Me.Controls
            If ctl.GetType Is GetType(TextBoxEx) Then
                ctl.Text = ""
            End If
        Next
        cmb収支.Items.Clear()
        cmb収支.Items.Add("")
        cmb収支.Items.Add("収入")
        cmb収支.Items.Add("支出")
        cmb収支.SelectedIndex = 0

        ' Setting each checkbox True then False makes CheckedChanged fire whatever its prior
        ' state, so every filter input ends up disabled and lbl位置 is cleared; assigning False
        ' alone would fire nothing for boxes already unchecked. chk日付順 is not reset here.
        chk会計名.Checked = True
        chk会計名.Checked = False

        chk日付.Checked = True
        chk日付.Checked = False

        chk費目cd.Checked = True
        chk費目cd.Checked = False
        chk金額sy.Checked = True
        chk金額sy.Checked = False
        chk金額si.Checked = True
        chk金額si.Checked = False
        chk金額yo.Checked = True
        chk金額yo.Checked = False

        chk収支.Checked = True
        chk収支.Checked = False

        chk摘要.Checked = True
        chk摘要.Checked = False

        chk支払先.Checked = True
        chk支払先.Checked = False

        chk伝票番号.Checked = True
        chk伝票番号.Checked = False
    End Sub
    ''' <summary>
    ''' Builds one condition fragment per enabled filter, joins them with " and ", runs the grid and
    ''' print queries and rebinds the grid. An unchecked filter, or a checked one with blank or
    ''' non-numeric input, contributes nothing. With pLoad True it also reloads the era list and
    ''' warns when the fiscal year has no rows. Text filters double single quotes before being
    ''' placed between quotes.
    ''' </summary>
    Private Sub sub会計データ表示(ByVal pLoad As Boolean)
        Dim w会計項目 As String = ""
        Dim w日付 As String = ""
        Dim w予算項目cd As String = ""
        Dim w金額Dbl As String = ""
        Dim w金額出 As String = ""
        Dim w金額予 As String = ""
        Dim w収支 As String = ""
        Dim w摘要 As String = ""
        Dim w支払先 As String = ""
        Dim w合計項目 As String = ""
        Dim w伝票番号 As String = ""

        If chk会計名.Checked And txt会計名.Text.Trim <> "" Then
            w会計項目 = "項='" + txt会計名.Text.Trim.Replace("'", "''") + "'"
        Else
            w会計項目 = ""
        End If
        ' Every branch that sets the date fragment includes the fiscal-year bounds
        ' mdl_dateStart..mdl_dateEnd and 西暦年度 = mdl_nendo + mdl_西暦開始年; a user range only narrows
        ' that.
        If chk日付.Checked Then
            If IsNumeric(txt年S.Text) AndAlso
                IsNumeric(txt月S.Text) AndAlso
                IsNumeric(txt日S.Text) AndAlso
                IsNumeric(txt年E.Text) AndAlso
                IsNumeric(txt月E.Text) AndAlso
                IsNumeric(txt日E.Text) Then
                ' Entered years are era-relative: year 5, month 4, day 1 becomes (5 + mdl_西暦開始年) &
                ' "/4/1", which is then checked with IsDate and embedded as a #...# date literal.
                Dim wyear1 As String = (CDbl(txt年S.Text) + mdl_西暦開始年).ToString + "/" + txt月S.Text + "/" + txt日S.Text
                Dim wyear2 As String = (CDbl(txt年E.Text) + mdl_西暦開始年).ToString + "/" + txt月E.Text + "/" + txt日E.Text
                ' If either assembled string fails IsDate (for example month 13), w日付 stays empty
                ' and the query then has no date or fiscal-year condition at all.
                If IsDate(wyear1) AndAlso IsDate(wyear2) Then
                    w日付 = "(年月日 between #" + wyear1.Trim() + "# and #" + wyear2.Trim + "#) and (年月日 between #" + CStr(mdl_dateStart) + "# and #" + CStr(mdl_dateEnd) + "#)"
                    w日付 = w日付 & " and 西暦年度=" & CStr(mdl_nendo + mdl_西暦開始年)
                End If
            Else
                ' When a date part is blank or non-numeric, the user range becomes the single day
                ' 1801/01/01 alongside the fiscal-year bounds.
                w日付 = w日付 & "(年月日 between #1801/01/01# and #1801/01/01#) and (年月日 between #" + CStr(mdl_dateStart) + "# and #" + CStr(mdl_dateEnd) + "#)"
                w日付 = w日付 & " and 西暦年度=" & CStr(mdl_nendo + mdl_西暦開始年)
            End If
        Else
            ' With the date filter off, only the fiscal-year bounds apply.
            w日付 = "(年月日 between #" + CStr(mdl_dateStart) + "# and #" + CStr(mdl_dateEnd) + "#)"
            w日付 = w日付 & " and 西暦年度=" & CStr(mdl_nendo + mdl_西暦開始年)
        End If
        If chk費目cd.Checked And txt費目CD.Text.Trim <> "" Then
            w予算項目cd = "会計名コード='" + txt費目CD.Text.Trim.Replace("'", "''") + "'"
        Else
            w予算項目cd = ""
        End If
        ' Numeric text is passed through CDec so the SQL gets an unquoted number literal; the
        ' comparison is exact equality.
        If chk金額sy.Checked And txt収入額.Text.Trim <> "" And IsNumeric(txt収入額.Text.Trim) Then
            w金額Dbl = "収入額=" + CDec(txt収入額.Text.Trim).ToString
        Else
            w金額Dbl = ""
        End If
        If chk金額si.Checked And txt支出額.Text.Trim <> "" And IsNumeric(txt支出額.Text.Trim) Then
            w金額出 = "支出額=" + CDec(txt支出額.Text.Trim).ToString
        Else
            w金額出 = ""
        End If
        If chk金額yo.Checked And txt予算額.Text.Trim <> "" And IsNumeric(txt予算額.Text.Trim) Then
            w金額予 = "予算額=" + CDec(txt予算額.Text.Trim).ToString
        Else
            w金額予 = ""
        End If
        ' The blank item at index 0 does not pass this test, so leaving it selected adds no filter.
        If chk収支.Checked And cmb収支.SelectedIndex > 0 Then
            w収支 = "収支='" + cmb収支.Text + "'"
        Else
            w収支 = ""
        End If
        If chk摘要.Checked And txt摘要.Text.Trim <> "" Then
            ' 摘要 and 支払先 match as substrings via like '%...%'.
            w摘要 = "摘要 like '%" + txt摘要.Text.Trim.Replace("'", "''") + "%'"
        Else
            w摘要 = ""
        End If
        If chk支払先.Checked And txt支払先.Text.Trim <> "" Then
            w支払先 = "支払先 like '%" + txt支払先.Text.Trim.Replace("'", "''") + "%'"
        Else
            w支払先 = ""
        End If
        ' A zero value means not entered: blank, non-numeric, non-integer (IsNumeric accepts "1.5"
        ' but Integer.TryParse rejects it) or literally 0. Both set gives an inclusive range,
        ' swapped if reversed, so 30 and 10 yield 伝番 >=10 and 伝番 <=30; one set gives a one-sided
        ' bound; neither gives no condition.
        If chk伝票番号.Checked Then
            Dim tday1 As Integer = 0
            Dim tday2 As Integer = 0
            If Not String.IsNullOrWhiteSpace(txt伝票番号S.Text) AndAlso IsNumeric(txt伝票番号S.Text) Then
                Integer.TryParse(txt伝票番号S.Text, tday1)
            End If
            If Not String.IsNullOrWhiteSpace(txt伝票番号E.Text) AndAlso IsNumeric(txt伝票番号E.Text) Then
                Integer.TryParse(txt伝票番号E.Text, tday2)
            End If
            If tday1 <> 0 And tday2 <> 0 Then
                If tday1 > tday2 Then
                    Dim wd As Integer = tday2
                    tday2 = tday1
                    tday1 = wd
                End If
                w伝票番号 = "伝番 >=" & CStr(tday1) & " and 伝番 <=" & CStr(tday2)
            Else
                If tday1 <> 0 AndAlso tday2 = 0 Then
                    w伝票番号 = "伝番 >=" & CStr(tday1)
                End If
                If tday1 = 0 AndAlso tday2 <> 0 Then
                    w伝票番号 = "伝番 <=" & CStr(tday2)
                End If
            End If
        End If
        ' Fragments are appended in a fixed order, each prefixed with " and " once the accumulator
        ' is non-empty, so no leading or doubled connector appears; for example, only date and 摘要
        ' give "<date> and 摘要 like '%x%'".
        If w会計項目 <> "" OrElse w日付 <> "" OrElse w予算項目cd <> "" OrElse w金額Dbl <> "" OrElse
            w金額出 <> "" OrElse w金額予 <> "" OrElse w摘要 <> "" OrElse w支払先 <> "" OrElse
            w収支 <> "" OrElse w伝票番号 <> "" Then
            If w会計項目 <> "" Then
                w合計項目 += w会計項目
            End If
            If w日付 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w日付
                Else
                    w合計項目 = w日付
                End If
            End If
            If w予算項目cd <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w予算項目cd
                Else
                    w合計項目 += w予算項目cd
                End If
            End If
            If w金額Dbl <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w金額Dbl
                Else
                    w合計項目 += w金額Dbl
                End If
            End If
            If w金額出 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w金額出
                Else
                    w合計項目 += w金額出
                End If
            End If
            If w金額予 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w金額予
                Else
                    w合計項目 += w金額予
                End If
            End If
            If w収支 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w収支
                Else
                    w合計項目 += w収支
                End If
            End If
            If w摘要 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w摘要
                Else
                    w合計項目 += w摘要
                End If
            End If
            If w支払先 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w支払先
                Else
                    w合計項目 += w支払先
                End If
            End If
            If w伝票番号 <> "" Then
                If w合計項目 <> "" Then
                    w合計項目 += " and " + w伝票番号
                Else
                    w合計項目 += w伝票番号
                End If
            End If
        End If
        ' The select list order matters because the grid binds column i to table column i by
        ' position; SEQ sits at index 15 (hidden below) and 予算取込フラグ after it.
        sqlstr = "select 年度,年,月,日,会計名コード,項,目,節,収支,摘要,支払先,伝番,予算額,収入額,支出額,SEQ,予算取込フラグ from 会計管理"
        _prnSqlStr = "select 年度 as nendo,年 as Nen,月 as tsuki,日 as hi,会計名コード as kaikeiCD,"
        _prnSqlStr += "項 as kou,目 as moku,節 as setsu,収支 as syuushi,摘要 as tekiyou,支払先 as shiharaisaki,伝番 as denban,予算額 as yosangaku,収入額 as syunyugaku,支出額 as sisyutsugaku,SEQ from 会計管理"
        If w合計項目 <> "" Then
            sqlstr += " where " + w合計項目
            _prnSqlStr += " where " + w合計項目
        End If

        ' Newest first, either by transaction date or by SEQ when the date-order box is off.
        If chk日付順.Checked Then
            sqlstr += " order by 年月日 desc"
            _prnSqlStr += " order by 年月日 desc"
        Else
            sqlstr += " order by SEQ desc"
            _prnSqlStr += " order by SEQ desc"
        End If

        Dim cnDB As New clsDB(sqlstr)
        Dim tbl16 As New DataTable
        ' Items are cleared before the reads so the era reload below does not append duplicates.
        If pLoad Then
            cmb元号.Items.Clear()
        End If
        ' All reads in this block go through one OleDbConnection, disposed when the block ends.
        Using conn As New OleDbConnection
            conn.ConnectionString = mdl_conn
            cnDB.pConn = conn
            cnDB.read()
            tbl16 = cnDB.pTable

            cnDB = New clsDB(_prnSqlStr)
            cnDB.pConn = conn
            cnDB.read()
            _printTbl = cnDB.pTable

            If pLoad Then
                sqlstr = "select * from 元号マスタ order by NO desc"
                cnDB = New clsDB(sqlstr)
                cnDB.pConn = conn
                cnDB.read()
                For i As Integer = 0 To cnDB.pTable.Rows.Count - 1
                    cmb元号.Items.Add(cnDB.pTable.Rows(i).Item("元号"))
                Next
                ' Only checked on load; later searches with no matches show an empty grid without
                ' a message.
                If tbl16.Rows.Count <= 0 Then
                    MessageBox.Show(mdl_gengo + mdl_nendo.ToString() & "年度のデータはありません", "データチェック")
                End If
            End If
        End Using
        ' Each designer column takes its DataPropertyName from the table column at the same index,
        ' which needs the table to have at least as many columns as the grid.
        For i As Integer = 0 To DgvEx1.Columns.Count - 1
            DgvEx1.Columns(i).DataPropertyName = tbl16.Columns(i).ColumnName
            DgvEx1.Columns(i).DefaultCellStyle.Font = New Font("ＭＳ ゴシック", 11)
        Next
        DgvEx1.RowHeadersWidth = 30
        DgvEx1.DataSource = tbl16
        DgvEx1.Columns(0).Width = 30
        DgvEx1.Columns(1).Width = 30      '年
        DgvEx1.Columns(2).Width = 30      '月
        DgvEx1.Columns(3).Width = 40      '日
        DgvEx1.Columns(4).Width = 60      '会計名コード
        DgvEx1.Columns(5).Width = 170     '項
        DgvEx1.Columns(6).Width = 170     '目
        DgvEx1.Columns(7).Width = 170    '節
        DgvEx1.Columns(8).Width = 80     '収支
        DgvEx1.Columns(9).Width = 480     '摘要
        DgvEx1.Columns(10).Width = 240     '支払先
        DgvEx1.Columns(11).Width = 40      '伝番
        DgvEx1.Columns(12).Width = 100     '予算額
        DgvEx1.Columns(13).Width = 100      '収入額
        DgvEx1.Columns(14).Width = 100      '支出額

        DgvEx1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvEx1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvEx1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvEx1.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' "#" on 伝番 shows zero as blank; "#,##0" groups thousands, so 1234567 shows as 1,234,567.
        DgvEx1.Columns(11).DefaultCellStyle.Format = "#"
        DgvEx1.Columns(12).DefaultCellStyle.Format = "#,##0"
        DgvEx1.Columns(13).DefaultCellStyle.Format = "#,##0"
        DgvEx1.Columns(14).DefaultCellStyle.Format = "#,##0"
        DgvEx1.Columns(15).Visible = False
        DgvEx1.ReadOnly = True
        DgvEx1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' SelectionChanged is called directly after rebinding so Button7 reflects the permission
        ' check for the current row; with no rows Button7 stays off, which also blocks F7 and
        ' double-click editing.
        If DgvEx1.Rows.Count > 0 Then
            Button7.Enabled = True
            DgvEx1_SelectionChanged(Me, Nothing)
        Else
            Button7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' IME is on for columns 2 to 4 and disabled elsewhere. For the placeholder new row, column 0
    ''' is copied from the row above when that value is not DBNull.
    ''' </summary>
    Private Sub DgvEx1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvEx1.CellEnter
        Select Case e.ColumnIndex
            Case 2 To 4
                DgvEx1.ImeMode = ImeMode.[On]
            Case Else
                DgvEx1.ImeMode = ImeMode.Disable
        End Select
        If DgvEx1.CurrentRow.IsNewRow Then
            '年度で初期値
            If DgvEx1.Rows.Count > 1 Then
                If Not IsDBNull(DgvEx1.Rows(e.RowIndex - 1).Cells(0).Value) Then
                    DgvEx1.Rows(e.RowIndex).Cells(0).Value = DgvEx1.Rows(e.RowIndex - 1).Cells(0).Value
                End If
            End If
            '収支で初期値
            DgvEx1.Rows(e.RowIndex).Cells(5).Value = "収入"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears inputs and unchecks every filter, then searches without reloading the era list, so
    ''' only the fiscal-year date condition remains.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        sub画面初期化()
        sub会計データ表示(False)
        chk会計名.Select()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

    End Sub

    ''' <summary>
    ''' Opens the picker for whichever field lbl位置 names: prType 4 fills 会計名 from prName, prType 3
    ''' fills 費目CD from prCodeS.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If lbl位置.Text = "txt会計名" Then

            Dim f As New frmSelect
            f.prType = 4
            f.ShowDialog()
            txt会計名.Text = f.prName
            txt会計名.Select()
        End If

        If lbl位置.Text = "txt費目CD" Then
            Dim f As New frmSelect
            f.prType = 3
            ' When a name is entered, its 項１ from 会計科目マスタ is passed as prKaikeiKbn; no name or no
            ' matching row passes an empty string.
            If txt会計名.Text <> "" Then
                Dim cnDB As New clsDB("select 項１ from 会計科目マスタ where 項='" + txt会計名.Text.Trim.Replace("'", "''") + "'")
                Using conn As New OleDbConnection
                    conn.ConnectionString = mdl_conn
                    cnDB.pConn = conn
                    cnDB.read()
                    If cnDB.pTable.Rows.Count > 0 Then
                        f.prKaikeiKbn = CStr(cnDB.pTable.Rows(0).Item("項１"))
                    Else
                        f.prKaikeiKbn = ""
                    End If
                End Using
            Else
                f.prKaikeiKbn = ""
            End If
            f.ShowDialog()
            txt費目CD.Text = f.prCodeS
            txt費目CD.Select()
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

    End Sub

    ''' <summary>
    ''' Takes the same path as a double-click, including its permission and flag checks.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        DgvEx1_DoubleClick(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Transfer settings accept only expense rows: any row whose syuushi is not 支出, empty included,
    ''' aborts, so the user must filter 収支 to 支出 first.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If _printTbl.Rows.Count = 0 Then
            MessageBox.Show("振込データがありません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        If _printTbl.AsEnumerable().Count(Function(x) x("syuushi").ToString() <> "支出") > 0 Then
            MessageBox.Show("支出以外データが含まれています。" + Environment.NewLine + "検索条件で支出のみを抽出してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim f As New frmNetBankingSetting() With {
            .wTable = _printTbl
        }
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The search is re-run first so the printed slips match the current filters rather than the
    ''' last displayed result.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Call Button12_Click(Me, Nothing)
        If DgvEx1.Rows.Count <= 0 Then
            Return
        End If
        If MessageBox.Show("表示した伝票を印刷します。", "確認", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return
        End If
        ' SEQ of every grid row is collected into a one-column table and handed over as a view
        ' sorted ascending by SEQ, regardless of the grid's order.
        Dim tbl As New DataTable
        tbl.Columns.Add("SEQ", GetType(Decimal))
        For i As Integer = 0 To DgvEx1.Rows.Count - 1
            Dim wr As DataRow = tbl.NewRow
            wr(0) = DgvEx1.Rows(i).Cells("SEQ").Value
            tbl.Rows.Add(wr)
        Next
        If tbl.Rows.Count <= 0 Then
            Return
        End If
        Dim dv = tbl.DefaultView
        dv.Sort = "SEQ"
        Dim f As New frmPrnChosho With {
            .prSeqDV = dv
        }
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The report uses _printTbl, the print query from the last search.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If _printTbl.Rows.Count = 0 Then
            MessageBox.Show("印刷データがありません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim f As New frmPrnShusi
        f.AllPrintTbl = _printTbl
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sums the 収入額 and 支出額 cells of the displayed rows, skipping non-numeric values such as
    ''' DBNull, and shows both totals with thousands separators.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim wDblTotal As Decimal = 0
        Dim wDblTotal_2 As Decimal = 0
        Dim w収入Total As String = "0"
        Dim w支出Total As String = "0"
        If DgvEx1.Rows.Count > 0 Then
            For wx As Integer = 0 To DgvEx1.Rows.Count - 1
                If IsNumeric(DgvEx1.Rows(wx).Cells("収入額").Value) Then
                    wDblTotal += CType(DgvEx1.Rows(wx).Cells("収入額").Value, Decimal)
                End If
                If IsNumeric(DgvEx1.Rows(wx).Cells("支出額").Value) Then
                    wDblTotal_2 += CType(DgvEx1.Rows(wx).Cells("支出額").Value, Decimal)
                End If
            Next
        End If
        w収入Total = wDblTotal.ToString("#,##0")
        w支出Total = wDblTotal_2.ToString("#,##0")
        MessageBox.Show("収入額合計 : " + w収入Total + vbCrLf + "支出額合計 : " + w支出Total, "結果")
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        sub会計データ表示(False)
    End Sub

    ''' <summary>
    ''' Rows with 予算取込フラグ 1 are refused. Otherwise rows whose 収支 contains 予算 open frmYosanZogenInput
    ''' and all others open frmShusiInput3, each given the row's SEQ while this form is hidden.
    ''' </summary>
    Private Sub DgvEx1_DoubleClick(sender As Object, e As EventArgs) Handles DgvEx1.DoubleClick
        If DgvEx1.CurrentRow Is Nothing Then Return
        If DgvEx1.Rows.Count = 0 Then Return
        If Not Button7.Enabled Then Return
        If DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells("予算取込フラグ").Value = 1 Then
            MessageBox.Show("予算入力で修正してください", "確認")
            Return
        End If
        Dim wNo As Integer = 0
        wNo = DgvEx1.CurrentRow.Index
        If DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells("収支").Value.ToString.IndexOf("予算") = -1 Then
            Dim f As New frmShusiInput3
            f.prSeq = CDec(DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells("SEQ").Value)
            Me.Visible = False
            f.ShowDialog()
            Me.Visible = True
        Else
            Dim f As New frmYosanZogenInput
            f.prSeq = CDec(DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells("SEQ").Value)
            Me.Visible = False
            f.ShowDialog()
            Me.Visible = True
        End If
        ' The search reruns and the previous row position is restored; if the row at index 6 of 7
        ' no longer matches, leaving 6 rows, index 5 is selected instead.
        sub会計データ表示(False)
        If DgvEx1.Rows.Count > 0 Then
            If DgvEx1.Rows.Count > wNo Then
                DgvEx1.CurrentCell = DgvEx1(0, wNo)
            Else
                DgvEx1.CurrentCell = DgvEx1(0, wNo - 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler for all filter checkboxes: enables the inputs tied to the sender and focuses the
    ''' first of them when checked. Clearing lbl位置 turns the lookup button off until a text box is
    ''' entered again.
    ''' </summary>
    Private Sub chk会計名_CheckedChanged(sender As Object, e As EventArgs) Handles chk会計名.CheckedChanged, chk日付.CheckedChanged, chk費目cd.CheckedChanged, chk金額sy.CheckedChanged, chk金額si.CheckedChanged, chk金額yo.CheckedChanged, chk収支.CheckedChanged, chk摘要.CheckedChanged, chk支払先.CheckedChanged, chk伝票番号.CheckedChanged
        Dim w As CheckBox = CType(sender, CheckBox)
        lbl位置.Text = ""
        If w.Name = "chk会計名" Then
            txt会計名.Enabled = w.Checked
            If w.Checked Then
                txt会計名.Select()
            End If

        End If
        If w.Name = "chk日付" Then
            txt年S.Enabled = w.Checked
            txt月S.Enabled = w.Checked
            txt日S.Enabled = w.Checked
            txt年E.Enabled = w.Checked
            txt月E.Enabled = w.Checked
            txt日E.Enabled = w.Checked
            If w.Checked Then
                txt年S.Select()
            End If
        End If
        If w.Name = "chk費目cd" Then
            txt費目CD.Enabled = w.Checked
            If w.Checked Then
                txt費目CD.Select()
            End If
        End If
        If w.Name = "chk金額sy" Then
            txt収入額.Enabled = w.Checked
            If w.Checked Then
                txt収入額.Select()
            End If
        End If
        If w.Name = "chk金額si" Then
            txt支出額.Enabled = w.Checked
            If w.Checked Then
                txt支出額.Select()
            End If
        End If
        If w.Name = "chk金額yo" Then
            txt予算額.Enabled = w.Checked
            If w.Checked Then
                txt予算額.Select()
            End If
        End If
        If w.Name = "chk収支" Then
            cmb収支.Enabled = w.Checked
            If w.Checked Then
                cmb収支.Select()
            End If
        End If
        If w.Name = "chk摘要" Then
            txt摘要.Enabled = w.Checked
            If w.Checked Then
                txt摘要.Select()
            End If
        End If
        If w.Name = "chk支払先" Then
            txt支払先.Enabled = w.Checked
            If w.Checked Then
                txt支払先.Select()
            End If
        End If
        If w.Name = "chk伝票番号" Then
            txt伝票番号S.Enabled = w.Checked
            txt伝票番号E.Enabled = w.Checked
            If w.Checked Then
                txt伝票番号S.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the focused box's Name in lbl位置; its TextChanged handler then enables the lookup
    ''' button only for txt会計名 or txt費目CD, and F5 tests the same names.
    ''' </summary>
    Private Sub txt会計名_Enter(sender As Object, e As EventArgs) Handles txt会計名.Enter, txt年S.Enter, txt月S.Enter, txt日S.Enter, txt年E.Enter, txt月E.Enter, txt日E.Enter, txt費目CD.Enter, txt収入額.Enter, txt摘要.Enter, txt支払先.Enter, txt支出額.Enter, txt予算額.Enter, txt伝票番号S.Enter, txt伝票番号E.Enter
        Dim w As TextBoxEx = CType(sender, TextBoxEx)
        w.SelectAll()
        lbl位置.Text = w.Name
    End Sub

    Private Sub txt会計名_Leave(sender As Object, e As EventArgs) Handles txt会計名.Leave, txt年S.Leave, txt月S.Leave, txt日S.Leave, txt年E.Leave, txt月E.Leave, txt日E.Leave, txt費目CD.Leave, txt収入額.Leave, txt摘要.Leave, txt支払先.Leave, txt支出額.Leave, txt予算額.Leave, txt伝票番号S.Leave, txt伝票番号E.Leave

    End Sub

    Private Sub lbl位置_TextChanged(sender As Object, e As EventArgs) Handles lbl位置.TextChanged
        Button5.Enabled = False
        If lbl位置.Text = "txt会計名" Then
            Button5.Enabled = True
        End If
        If lbl位置.Text = "txt費目CD" Then
            Button5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Moving into the grid clears lbl位置, so the lookup button and F5 are off there.
    ''' </summary>
    Private Sub DgvEx1_Enter(sender As Object, e As EventArgs) Handles DgvEx1.Enter
        lbl位置.Text = ""
    End Sub

    ''' <summary>
    ''' Editing is allowed when mdl_Auth is empty or equals column 5 of the current row; otherwise
    ''' Button7, and with it F7 and double-click, is disabled.
    ''' </summary>
    Private Sub DgvEx1_SelectionChanged(sender As Object, e As EventArgs) Handles DgvEx1.SelectionChanged
        If DgvEx1.CurrentRow Is Nothing Then Return
        If mdl_Auth = "" OrElse DgvEx1.Rows(DgvEx1.CurrentRow.Index).Cells(5).Value = mdl_Auth Then
            Button7.Enabled = True
        Else
            Button7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggling the sort order re-runs the search immediately.
    ''' </summary>
    Private Sub chk日付順_CheckedChanged(sender As Object, e As EventArgs) Handles chk日付順.CheckedChanged
        Call Button12_Click(Me, Nothing)
    End Sub
End Class
