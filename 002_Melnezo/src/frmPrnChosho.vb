''' <summary>
''' Confirmation form that fills wk調書 from 会計管理 and prints one voucher form per page, income first
''' and then expense. Print flags are cleared after each preview.
''' </summary>
Public Class frmPrnChosho
    ''' <summary>
    ''' Holds the PAGE number of the wk調書 rows being drawn. PrintPage adds 1 before it queries, so
    ''' the first call reads PAGE=1 and the n-th call reads PAGE=n. Button1_Click shares it and
    ''' zeroes it before the first preview.
    ''' </summary>
    Dim a As Integer
    ''' <summary>
    ''' Rows of the page being drawn. PrintPage loads it from wk調書 at the start of each call and
    ''' reads it through the header, layout and detail sections, so it only means something during
    ''' that call.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' One SQL text buffer shared by every method here. Each method overwrites it before it runs a
    ''' query, so its content only holds between the line that builds it and the call that executes
    ''' it.
    ''' </summary>
    Dim sqlstr As String
    ''' <summary>
    ''' Shared clsDB reader. Each query assigns a new instance, sets pConn and calls read. The
    ''' result is taken from pTable right away, before the next query replaces the instance.
    ''' </summary>
    Dim wdb As clsDB
    ''' <summary>
    ''' The kind being printed, "収入" or "支出". Button1_Click sets it just before subDataMk, and
    ''' PrintPage compares it against these exact strings to choose queries and layouts.
    ''' </summary>
    Dim wflg収支区分 As String
    ''' <summary>
    ''' True when the first row of the current page has a negative amount. PrintPage sets it for
    ''' each page before drawing, and both the layout choice and the placement of the detail text
    ''' read it.
    ''' </summary>
    Dim wKingakuﾏｲﾅｽ As Boolean
    ''' <summary>
    ''' Rows written to wk調書 for expense (Si) and income (Sh). A preview is shown only for a kind
    ''' with a count above 0.
    ''' </summary>
    Dim wKensuSi As Integer = 0
    Dim wKensuSh As Integer = 0
    Dim strWhere As String = ""
    ''' <summary>
    ''' Backing field of prSeqDV. Button1_Click treats Nothing and an empty view alike.
    ''' </summary>
    Dim wSeqDV As DataView
    ''' <summary>
    ''' Comma-separated SEQ list that Button1_Click builds and subDataMk reads. When it is empty or
    ''' Nothing, subDataMk selects by print flag instead of by SEQ.
    ''' </summary>
    Dim wWhereSeq As String

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()


        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub


    ''' <summary>
    ''' Optional set of rows to print, chosen by SEQ. Must be set before 印刷 is pressed.
    ''' </summary>
    Public Property prSeqDV As DataView
        Get
            Return wSeqDV
        End Get
        Set(ByVal value As DataView)
            ' Only the reference is kept, and the view is read when 印刷 is pressed. Rows added to
            ' it or filtered out of it before then change what is printed.
            wSeqDV = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole print job for both kinds in turn. It builds the SEQ list, then for income and
    ''' afterwards expense it fills wk調書, shows the preview if any row qualified and clears that
    ''' kind's flags, and finally closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Joins the SEQ values of the passed view into a comma list such as "12,15,20" for an IN
        ' clause. An empty or missing view leaves the list empty, and selection then falls back to
        ' the print flag.
        If wSeqDV IsNot Nothing Then
            If wSeqDV.Count > 0 Then
                For i As Integer = 0 To wSeqDV.Count - 1
                    ' VB compares Nothing as equal to "", so the first SEQ gets no leading comma
                    ' even though wWhereSeq starts as Nothing.
                    If wWhereSeq <> "" Then wWhereSeq &= ","
                    ' Row gives the underlying DataRow of each view entry, and the index follows
                    ' the view's current sort and filter, so the list holds only the visible rows
                    ' in view order. The value is appended as unquoted text, so SEQ has to be
                    ' numeric for the IN clause built in subDataMk.
                    wWhereSeq &= wSeqDV(i).Row.Item("SEQ")
                Next
            Else
                wWhereSeq = ""
            End If
        Else
            wWhereSeq = ""
        End If

        ' Page counter read by PrintPage; it must start at 0 before each preview.
        a = 0

        ' wflg収支区分 is read by PrintPage, so it must hold the kind whose rows are in wk調書 when the
        ' preview opens. Income is always handled before expense.
        wflg収支区分 = "収入"
        ' Empties wk調書, writes one page per qualifying income row, and raises wKensuSh by the
        ' number written.
        subDataMk(wflg収支区分)

        ' When no income row qualified, the whole income branch is skipped, sub調書ﾌﾗｸﾞｸﾘｱ included,
        ' so any income flags left in the ledger stay set.
        If wKensuSh > 0 Then
            ' With mdl_PrnDlg = 1 the user first picks a printer. Cancelling skips the preview and
            ' leaves the flags set, so those entries are offered again next time.
            If mdl_PrnDlg = 1 Then
                ' Binding the dialog to PrintDocument1 puts the printer the user picks into
                ' PrintDocument1.PrinterSettings, which the preview and its print button then use.
                Dim prndlg As PrintDialog = New PrintDialog()
                prndlg.Document = PrintDocument1
                ' Only OK continues. Any other result skips both the preview and the flag clearing
                ' for this kind.
                If prndlg.ShowDialog() = DialogResult.OK Then

                    ' StartPage 0 opens the preview at its first page, and Zoom 1 shows it at 100
                    ' percent.
                    Me.PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                    Me.PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                    ' The preview renders by raising PrintPage on PrintDocument1 until a page sets
                    ' HasMorePages to False, so wk調書 must already hold this kind's pages at this
                    ' point.
                    Me.PrintPreviewDialog1.Document = Me.PrintDocument1
                    Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized

                    '印刷プレビューダイアログの表示
                    Me.PrintPreviewDialog1.ShowDialog()
                    ' ShowDialog is modal, so the flags are cleared only after the user closes the
                    ' preview window, whether or not anything was printed from it.
                    sub調書ﾌﾗｸﾞｸﾘｱ(wflg収支区分)
                End If
            Else
                ' Without the printer dialog, the preview uses whatever printer settings
                ' PrintDocument1 already holds.
                Me.PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                Me.PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                Me.PrintPreviewDialog1.Document = Me.PrintDocument1
                Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized

                '印刷プレビューダイアログの表示
                Me.PrintPreviewDialog1.ShowDialog()
                ' Same clearing as in the dialog branch, once the preview window is closed.
                sub調書ﾌﾗｸﾞｸﾘｱ(wflg収支区分)
            End If
        End If
        ' The kind is switched before subDataMk so that PrintPage, which reads wflg収支区分 on every
        ' page, picks the expense approver sets and layouts. subDataMk also deletes the income
        ' pages from wk調書.
        wflg収支区分 = "支出"
        ' Rebuilds wk調書 with expense pages numbered again from 1 and raises wKensuSi.
        subDataMk(wflg収支区分)

        ' Same gate as for income: when no expense row qualified, there is no preview and the
        ' expense flags are not cleared.
        If wKensuSi > 0 Then
            ' Expense repeats the income steps exactly, so a change to one of the four preview
            ' blocks has to be made in the other three as well.
            If mdl_PrnDlg = 1 Then
                Dim prndlg As PrintDialog = New PrintDialog()
                prndlg.Document = PrintDocument1
                If prndlg.ShowDialog() = DialogResult.OK Then

                    Me.PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                    Me.PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                    Me.PrintPreviewDialog1.Document = Me.PrintDocument1
                    Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized

                    '印刷プレビューダイアログの表示
                    Me.PrintPreviewDialog1.ShowDialog()
                    ' Clears only the expense flags; the first half already handled the income
                    ' flags.
                    sub調書ﾌﾗｸﾞｸﾘｱ(wflg収支区分)
                End If
            Else
                Me.PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                Me.PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                Me.PrintPreviewDialog1.Document = Me.PrintDocument1
                Me.PrintPreviewDialog1.WindowState = FormWindowState.Maximized

                '印刷プレビューダイアログの表示
                Me.PrintPreviewDialog1.ShowDialog()
                sub調書ﾌﾗｸﾞｸﾘｱ(wflg収支区分)
            End If
        End If

        ' The counters only grow inside subDataMk, so both being 0 means no row qualified for
        ' either kind.
        If wKensuSh = 0 AndAlso wKensuSi = 0 Then
            ' Shown after both halves, so it also appears when flagged rows existed but none of
            ' them passed the filters in subDataMk.
            MessageBox.Show("印刷する調書はありません。", "印刷データなし")
        End If

        ' The form closes after every press, whether previews were shown, were cancelled at the
        ' printer dialog, or had no data.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets 支出調書 back to 0 for every flagged row of the given kind, income as well as expense, not
    ''' only the rows just printed. It runs once the preview closes, whether or not anything was
    ''' sent to the printer.
    ''' </summary>
    Private Sub sub調書ﾌﾗｸﾞｸﾘｱ(ByVal ss As String)
        ' Opens the ledger database through mdl_conn rather than the local work database, because
        ' the print flag is stored in 会計管理.
        Using conn As New OleDb.OleDbConnection
            Using cmd As New OleDb.OleDbCommand
                conn.ConnectionString = mdl_conn
                conn.Open()

                sqlstr = "update 会計管理 set 支出調書=0 where 支出調書=1 and 収支=?"

                cmd.Connection = conn
                cmd.CommandText = sqlstr
                ' OleDb binds "?" markers by position and ignores the name. ss has to match the 収支
                ' values exactly, as "収入" or "支出".
                cmd.Parameters.AddWithValue("?", ss)
                ' The affected row count is not checked, so a kind with no flagged rows passes
                ' silently.
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads the ledger over mdl_conn and writes the work table over mdl_connLocal. PrintPage reads
    ''' wk調書 back from the same local connection.
    ''' </summary>
    Private Sub subDataMk(ByVal pr収支 As String)
        Using conn As New OleDb.OleDbConnection
            Using cmd As New OleDb.OleDbCommand
                Using connLocal As New OleDb.OleDbConnection
                    conn.ConnectionString = mdl_conn
                    conn.Open()

                    connLocal.ConnectionString = mdl_connLocal
                    connLocal.Open()

                    ' Every command run through cmd goes to the local work table. The ledger read
                    ' goes through clsDB on conn instead.
                    cmd.Connection = connLocal

                    ' The work table is emptied on every call, so it only ever holds one kind (収入
                    ' or 支出). The preview for one kind must finish before subDataMk runs for the
                    ' other.
                    sqlstr = "delete from wk調書"
                    cmd.CommandText = sqlstr
                    cmd.ExecuteNonQuery()

                    ' This empty table is replaced by the copy taken after the query runs.
                    Dim wDt As DataTable = New DataTable

                    sqlstr = "select * from 会計管理"
                    ' pr収支 goes into the SQL as a quoted literal. Within this form it is only ever
                    ' one of the two fixed strings set in Button1_Click.
                    sqlstr += " where 収支='" & pr収支 & "'"

                    ' When SEQ values were passed in, they replace the print-flag filter, so
                    ' unflagged rows can also be printed.
                    If wWhereSeq = "" Then
                        sqlstr += " and 支出調書=1"
                    Else
                        ' With the list "12,15,20" the clause becomes " and SEQ in (12,15,20)".
                        ' Rows are then taken by SEQ whatever their 支出調書 value, while the kind,
                        ' date-range and year filters still apply.
                        sqlstr += " and SEQ in (" & wWhereSeq & ")"
                    End If
                    ' Only rows inside the mdl_dateStart..mdl_dateEnd range and with 西暦年度 equal to
                    ' mdl_nendo plus mdl_西暦開始年 are taken. fnc残額計算 uses the same limits, so
                    ' remaining amounts agree with the selection.
                    sqlstr += " and (年月日 between #" & mdl_dateStart & "# and #" & mdl_dateEnd
                    ' VB evaluates + before &, so with numeric values 5 and 2018 the text becomes
                    ' "西暦年度=2023" rather than "52018".
                    sqlstr += "#) and 西暦年度=" & mdl_nendo + mdl_西暦開始年
                    ' SEQ order decides page order, because ii is handed out in loop order: the
                    ' lowest qualifying SEQ becomes PAGE 1.
                    sqlstr += " order by SEQ"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = conn
                    wdb.read()
                    ' Copy gives the loop its own table, schema and rows included, detached from
                    ' the clsDB instance.
                    wDt = wdb.pTable.Copy
                    ' Page number for the next insert. It counts qualifying rows only and starts
                    ' from 1.
                    Dim ii As Long = 0
                    Dim zan As Decimal = 0

                    For i As Integer = 0 To wDt.Rows.Count - 1
                        ' CDec throws on a null amount, so every row the query returns needs
                        ' non-null 収入額 and 支出額, even rows that then fail the filter below.
                        zan += CDec(wDt.Rows(i).Item("収入額")) - CDec(wDt.Rows(i).Item("支出額"))
                        ' A row is printed only when its amount sign matches its kind and fnc調書印刷
                        ' returns 1 for the first character of 会計名コード. The kinds are positive
                        ' income 収入, negative income 戻出, positive expense 支出 and negative expense
                        ' 戻入. A zero amount never qualifies. An empty 会計名コード makes Substring
                        ' throw.
                        If (wDt.Rows(i).Item("収支") = "収入" And wDt.Rows(i).Item("収入額") > 0 And fnc調書印刷(wDt.Rows(i).Item("会計名コード").ToString.Substring(0, 1), "収入") = 1) Or
                            (wDt.Rows(i).Item("収支") = "収入" And wDt.Rows(i).Item("収入額") < 0 And fnc調書印刷(wDt.Rows(i).Item("会計名コード").ToString.Substring(0, 1), "戻出") = 1) Or
                            (wDt.Rows(i).Item("収支") = "支出" And wDt.Rows(i).Item("支出額") > 0 And fnc調書印刷(wDt.Rows(i).Item("会計名コード").ToString.Substring(0, 1), "支出") = 1) Or
                            (wDt.Rows(i).Item("収支") = "支出" And wDt.Rows(i).Item("支出額") < 0 And fnc調書印刷(wDt.Rows(i).Item("会計名コード").ToString.Substring(0, 1), "戻入") = 1) Then

                            ' Incremented only inside the filter, so skipped rows leave no gap in
                            ' the PAGE numbers that PrintPage walks through.
                            ii = ii + 1
                            sqlstr = "insert into wk調書"
                            sqlstr += " ("
                            sqlstr += "年度"
                            sqlstr += ",年月日"
                            sqlstr += ",会計名コード"
                            sqlstr += ",項"
                            sqlstr += ",目"
                            sqlstr += ",節"
                            sqlstr += ",摘要"
                            sqlstr += ",収入額"
                            sqlstr += ",支出額"
                            sqlstr += ",残額"
                            sqlstr += ",SEQ"
                            sqlstr += ",PAGE"
                            sqlstr += ",GYO"
                            sqlstr += ",LINE"
                            sqlstr += ",収入額S"
                            sqlstr += ",支出額S"
                            sqlstr += ",残額S"
                            sqlstr += ",摘要Ｓ"
                            sqlstr += ",年"
                            sqlstr += ",月"
                            sqlstr += ",日"
                            sqlstr += ",伝番"
                            sqlstr += ",元号"
                            sqlstr += ",摘要Ｓ2"
                            sqlstr += ")"
                            ' Parameters bind by position, not name, so the AddWithValue calls
                            ' below must follow this column list exactly. Nine markers cover 年度 to
                            ' 支出額, then 残額 is fixed at 0, SEQ is a marker, and PAGE=ii, GYO=1,
                            ' LINE=2 are literals, followed by ten more markers: 20 parameters in
                            ' all. Each selected entry becomes a page of its own.
                            sqlstr += " values(?,?,?,?,?,?,?,?,?,0,?," & ii & ",1,2,?,?,?,?,?,?,?,?,?,?)"

                            ' The running total kept in zan above is replaced here, so the printed
                            ' remaining amount always comes from fnc残額計算 and never from the loop
                            ' sum.
                            zan = fnc残額計算(wDt.Rows(i).Item("会計名コード"), wDt.Rows(i).Item("伝番"), wDt.Rows(i).Item("年月日"), wDt.Rows(i).Item("年度"), wDt.Rows(i).Item("収支"))

                            ' cmd is reused for the delete and for every insert, so Clear is
                            ' needed here. Without it, the previous row's parameters would stay at
                            ' the front and shift every positional binding.
                            cmd.Parameters.Clear()
                            ' AddWithValue takes the parameter type from the runtime type of the
                            ' value, so 年度 and 年月日 keep whatever type the ledger returned.
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("年度"))
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("年月日"))
                            ' ToString turns a DBNull into an empty string, so these text columns
                            ' receive "" rather than a null.
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("会計名コード").ToString)
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("項").ToString)
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("目").ToString)
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("節").ToString)
                            ' 支払先 is stored in the 摘要 column, and the ledger's 摘要 goes into 摘要Ｓ.
                            ' PrintPage relies on this swap when it draws 摘要 next to the payee
                            ' label.
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("支払先").ToString)
                            cmd.Parameters.AddWithValue("?", CDec(wDt.Rows(i).Item("収入額")))
                            cmd.Parameters.AddWithValue("?", CDec(wDt.Rows(i).Item("支出額")))
                            ' SEQ is passed as a Decimal through CDec, so a null SEQ throws here.
                            cmd.Parameters.AddWithValue("?", CDec(wDt.Rows(i).Item("SEQ")))
                            ' Negative refund amounts are printed without their sign. The red form
                            ' title marks them as refunds. For example, -12345 becomes
                            ' "\12,345.-", padded on the left with spaces and cut to 14 by RightB.
                            cmd.Parameters.AddWithValue("?", RightB(Space(14) & "\" & CDec(Math.Abs(wDt.Rows(i).Item("収入額"))).ToString("#,##0").Trim & ".-", 14))
                            ' Both formatted amounts are stored for every row, but PrintPage draws
                            ' only the one that matches the page's kind. An income row with 支出額 0
                            ' still stores "\0.-" here.
                            cmd.Parameters.AddWithValue("?", RightB(Space(14) & "\" & CDec(Math.Abs(wDt.Rows(i).Item("支出額"))).ToString("#,##0").Trim & ".-", 14))
                            ' The remaining amount keeps its sign and has no ".-" suffix, unlike
                            ' the two amounts above.
                            cmd.Parameters.AddWithValue("?", RightB(Space(14) & "\" & zan.ToString("#,##0").Trim, 14))
                            ' Trim drops surrounding spaces, which would otherwise count toward
                            ' the 22-character split that PrintPage applies to 摘要Ｓ.
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("摘要").ToString.Trim)
                            ' 年, 月 and 日 are stored as text and printed verbatim between the 元号
                            ' and the 年/月/日 characters.
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("年").ToString)
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("月").ToString)
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("日").ToString)
                            ' 伝番 was also passed to fnc残額計算 as pSEQ. The remaining amount printed
                            ' on this page therefore includes every voucher on the same date with
                            ' a number up to this one.
                            cmd.Parameters.AddWithValue("?", CDec(wDt.Rows(i).Item("伝番")))
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("元号").ToString)
                            ' 摘要2 becomes 摘要Ｓ2, the optional second description block that
                            ' PrintPage places under 摘要Ｓ.
                            cmd.Parameters.AddWithValue("?", wDt.Rows(i).Item("摘要2").ToString.Trim)

                            ' CommandText has to be set again for each insert, because the same
                            ' command ran the delete before the loop.
                            cmd.CommandText = sqlstr
                            cmd.ExecuteNonQuery()

                            ' The query already limited rows to 収支=pr収支, so each inserted row is
                            ' counted under the kind that was requested.
                            If pr収支 = "支出" Then
                                wKensuSi += 1
                            Else
                                wKensuSh += 1
                            End If
                        End If
                    Next
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Builds totals and pages in wk予算書. Income rows have SEQ below 10000 and expense rows above
    ''' 10000, so a row with SEQ exactly 10000 falls in neither.
    ''' </summary>
    Private Sub sub合計処理(ByVal pr収支 As String)
        ' Reads work rows of one kind from wk予算書 and appends a total row after the last of them.
        ' It then numbers every row of wk予算書 into pages and lines.
        Using conn As New OleDb.OleDbConnection
            Using cmd As New OleDb.OleDbCommand
                Using conn2 As New OleDb.OleDbConnection
                    conn.ConnectionString = mdl_conn
                    conn.Open()

                    ' Every read and write in this method goes through conn2, via clsDB and cmd.
                    cmd.Connection = conn2
                    sqlstr = "select * from wk予算書 where "

                    If pr収支 = "収入" Then
                        sqlstr += "SEQ<10000 order by SEQ"
                    Else
                        sqlstr += "SEQ>10000 order by SEQ"
                    End If
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = conn2
                    wdb.read()
                    ' gakusum, mae and hikaku sum 予算額, 前年度予算額 and 比較増減 over the rows in SEQ order.
                    ' CDec throws on a null value.
                    Dim gakusum As Decimal = 0
                    Dim mae As Decimal = 0
                    Dim hikaku As Decimal = 0
                    Dim wDt As DataTable
                    wDt = wdb.pTable
                    For val1 As Integer = 0 To wDt.Rows.Count - 1
                        sqlstr = "select max(SEQ) from wk予算書 where "
                        If pr収支 = "収入" Then
                            sqlstr += "SEQ<10000"
                        Else
                            sqlstr += "SEQ>10000"
                        End If
                        ' The largest SEQ of the kind is queried afresh for each row. wDt was read
                        ' before any insert, so a total row added here is never visited by this
                        ' loop.
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = conn2
                        wdb.read()

                        Dim maxSEQ As Integer
                        ' Inside the loop at least one row of the kind exists, so max(SEQ) is not
                        ' null at this point.
                        maxSEQ = wdb.pTable.Rows(0).Item(0)
                        gakusum += CDec(wDt.Rows(val1).Item("予算額"))
                        mae += CDec(wDt.Rows(val1).Item("前年度予算額"))
                        hikaku += CDec(wDt.Rows(val1).Item("比較増減"))

                        ' The total row is inserted only after the row with the largest SEQ, at
                        ' SEQ+9, so it sorts after it. Only gakusum is reset afterwards; mae and
                        ' hikaku keep accumulating.
                        If maxSEQ = wDt.Rows(val1).Item("SEQ") Then
                            ' The values are positional and must follow the column order of wk予算書
                            ' exactly. Text and dates are spliced in as literals, with # around
                            ' 年月日.
                            sqlstr = "insert into wk予算書 values(" & wDt.Rows(val1).Item("年度")
                            sqlstr += ",#" & wDt.Rows(val1).Item("年月日") & "#,'"
                            sqlstr += "','"
                            ' VB evaluates + before &, so a last row with SEQ 10050 gives a total
                            ' row at SEQ 10059. PAGE and GYO are written as 0 and renumbered by
                            ' the page loop below.
                            sqlstr += "','','　　合　計','　　　　　（合　計）',0,0,0," & CLng(wDt.Rows(val1).Item("SEQ")) + 9 & ",0,0,2"
                            ' Each sum is formatted with thousands separators, so 1234567 becomes
                            ' "1,234,567", and RightB then right-aligns it to 10 as in subDataMk.
                            sqlstr += ",'" & RightB(Space(10) & gakusum.ToString("#,##0").Trim, 10)
                            sqlstr += "','" & RightB(Space(10) & mae.ToString("#,##0").Trim, 10)
                            sqlstr += "','" & RightB(Space(10) & hikaku.ToString("#,##0").Trim, 10)
                            sqlstr += "','"
                            sqlstr += "','" & wDt.Rows(val1).Item("年")
                            sqlstr += "','" & wDt.Rows(val1).Item("月")
                            sqlstr += "','" & wDt.Rows(val1).Item("日") & "')"

                            cmd.CommandText = sqlstr
                            cmd.ExecuteNonQuery()
                            gakusum = 0
                        End If
                    Next
                    Dim PAGEGYOMAX As Integer
                    Dim PAGEMAX As Integer
                    Dim GYOMAX As Integer
                    PAGEGYOMAX = 40
                    GYOMAX = 0
                    PAGEMAX = 0
                    ' This query has no SEQ filter. All of wk予算書, both kinds and the total rows
                    ' included, is paged in one SEQ sequence, so expense rows continue on the
                    ' pages after the income rows.
                    sqlstr = "select SEQ,PAGE,GYO,LINE,項,年月日 from wk予算書 order by SEQ"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = conn2
                    wdb.read()
                    wDt = wdb.pTable
                    ' Numbering starts on page 1 with the line counter at 0, so the first row gets
                    ' PAGE 1 and GYO 1.
                    PAGEMAX = 1
                    For val1 As Integer = 0 To wDt.Rows.Count - 1

                        GYOMAX = GYOMAX + 1

                        ' The line count resets to 1 when it reaches 40, so every page holds 39
                        ' lines. For example, 80 rows give pages of 39, 39 and 2.
                        If GYOMAX = PAGEGYOMAX Then
                            GYOMAX = 1
                            PAGEMAX = PAGEMAX + 1
                        End If

                        ' Each row is found by its SEQ, so SEQ must be unique in wk予算書. Rows that
                        ' share a SEQ would all end up with the last values written for it.
                        sqlstr = "update wk予算書 set PAGE=" & PAGEMAX & ",GYO=" & GYOMAX
                        sqlstr += " where SEQ=" & wDt.Rows(val1).Item("SEQ")
                        cmd.CommandText = sqlstr
                        cmd.ExecuteNonQuery()
                    Next
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' PrintDocument1 calls this once per page while a preview or a print runs. Each call reads one
    ''' page of wk調書 and takes the approver set, addressee and form layout from that page's first
    ''' row. It then draws the fixed form and fills it from the row data.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        ' Pen widths are in world units, which the scale transform below turns into millimetres,
        ' so 0.2 gives a 0.2 mm line.
        Dim myPen As New Pen(Color.Black, 0.2)
        Dim myGreenPen As New Pen(Color.Black, 0.4)
        Dim myGrayPen As New Pen(Color.White, 0.2)
        Dim redPen As New Pen(Color.Red, 0.2)

        '----------------------------------------------------------------------------------
        '       フォント制作

        Dim prFont21 As New Font("ＭＳ 明朝", 11 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        ' Font sizes are points converted to millimetres. For example, 8 pt gives 8 × 25.4 / 72 ≈
        ' 2.82 mm, and prFont21 at 11 pt is about 3.88 mm.
        Dim prFont22 As New Font("ＭＳ 明朝", 8 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        Dim prFont24 As New Font("ＭＳ 明朝", 9 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        Dim prFont25 As New Font("ＭＳ 明朝", 10 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        Dim prFont23 As New Font("ＭＳＰ 明朝", 9 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        Dim prFont9 As New Font("ＭＳ 明朝", 12 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        Dim prFont91 As New Font("ＭＳ 明朝", 14 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)

        '---------------------------------------------------------------------------------
        '       ブラシクリエイト

        Dim blackBrush As Brush = Brushes.Black
        ' Brushes.Black and Brushes.Red are shared stock brushes, so they are not disposed with
        ' the pens and fonts at the end.
        Dim redBrush As Brush = Brushes.Red
        ' Seven stamp-cell captions. Every layout draws all seven, and any slot with no master
        ' column stays an empty string.
        Dim reiji() As String = {"", "", "", "", "", "", ""}
        ' Addressee name for the receipt line. It stays empty when no master row matches.
        Dim atenamae As String = ""

        a += 1

        ' conn1 reads the master tables from the ledger database and conn2 reads wk調書 from the
        ' local one. Both are handed to clsDB through pConn.
        Using conn1 As New OleDb.OleDbConnection, conn2 As New OleDb.OleDbConnection
            conn1.ConnectionString = mdl_conn
            conn2.ConnectionString = mdl_connLocal
            '       ☆★ Number取得***************************
            sqlstr = "select * from wk調書 where PAGE=" & a

            ' subDataMk writes one row per page with GYO 1, so this normally returns a single row,
            ' but the detail loop below still walks every row returned.
            sqlstr += " order by PAGE,GYO"

            wdb = New clsDB(sqlstr)
            wdb.pConn = conn2
            wdb.read()
            ' dt is replaced on every page and stays in use until the end of this call.
            dt = wdb.pTable

            ' The kind and the sign of the page's first row choose the approver set: 区分 1 for
            ' income, 3 for 戻出, 2 for expense, 4 for 戻入. dt.Rows(0) requires that the page has a
            ' row.
            If wflg収支区分 = "収入" Then
                ' subDataMk never writes rows with a zero amount, so this test only has to split
                ' positive from negative.
                If dt.Rows(0).Item("収入額") >= 0 Then
                    sqlstr = "select * from 書式決裁者マスタ where 区分=1"
                Else
                    sqlstr = "select * from 書式決裁者マスタ where 区分=3"
                End If
            ElseIf wflg収支区分 = "支出" Then
                If dt.Rows(0).Item("支出額") >= 0 Then
                    sqlstr = "select * from 書式決裁者マスタ where 区分=2"
                Else
                    sqlstr = "select * from 書式決裁者マスタ where 区分=4"
                End If
            End If

            wdb = New clsDB(sqlstr)
            wdb.pConn = conn1
            wdb.read()
            ' Column 0 of the master is skipped and columns 1 onward fill reiji. reiji has seven
            ' slots, so the master may have at most eight columns. Unfilled slots stay empty
            ' strings.
            For val1 As Integer = 0 To wdb.pTable.Columns.Count - 2
                ' Only the first master row for the chosen 区分 is used, and the table must have
                ' one. With a five-column master, reiji(0) to reiji(3) are filled and reiji(4) to
                ' reiji(6) stay empty.
                reiji(val1) = wdb.pTable.Rows(0).Item(val1 + 1).ToString
            Next

            ' The addressee is keyed by the first character of 会計名コード. When no master row matches,
            ' atenamae stays empty and a blank line is printed before 殿.
            sqlstr = "select * from 領収証宛名マスタ where 項１='" & dt.Rows(0).Item("会計名コード").ToString.Substring(0, 1).Replace("'", "''") & "'"

            wdb = New clsDB(sqlstr)
            wdb.pConn = conn1
            wdb.read()
            If wdb.pTable.Rows.Count > 0 Then
                ' Only the first matching row's name is used.
                atenamae = wdb.pTable.Rows(0).Item("領収証宛名")
            End If

            ' Probes for a row on the next page number to decide HasMorePages. Pages are numbered
            ' 1..ii without gaps by subDataMk, so an empty next page means this is the last one.
            sqlstr = "select * from wk調書 where PAGE=" & a + 1
            sqlstr += " order by PAGE,GYO"

            wdb = New clsDB(sqlstr)
            wdb.pConn = conn2
            wdb.read()
            ' wdb now holds the probe result for page a+1. The current page's data stays in dt.
            If wdb.pTable.Rows.Count = 0 Then
                e.HasMorePages = False
                ' Resetting the counter on the last page matters because the preview and a print
                ' started from it each run PrintPage again from the first page. Without the reset
                ' the second run would look for PAGE=a beyond the data.
                a = 0
            Else
                e.HasMorePages = True
            End If
        End Using

        '-------------------------------------------------------------------------------------
        'Ａ４に対するセンチ指定

        ' Millimetres as world units: under PageUnit Millimeter Mono's GDI+ places text in pixels. The
        ' fonts are sized in world units (points * 25.4 / 72) for the same reason.
        g.PageUnit = GraphicsUnit.Pixel
        ' Scaling by DPI / 25.4 makes one world unit one millimetre. At 600 dpi that is about 23.6
        ' pixels per unit, so Zx1 = 30 lands near pixel 709.
        g.ScaleTransform(g.DpiX / 25.4F, g.DpiY / 25.4F)

        '---------------------------------
        '座標制作
        Dim Zy1 As Integer = 40   'Ｙ座標位置決め
        ' Zx1 and Zy1 are the left and top of the form frame in millimetres, and nearly every
        ' coordinate below is an offset from them.
        Dim Zx1 As Integer = 30

        ' Zy2 serves as the x of the right frame edge, a fixed 180 mm that does not follow Zx1, so
        ' moving Zx1 alone changes the frame width.
        Dim Zy2 As Integer = 180
        ' 20 pt font for the title, the 金 額 labels and the amounts.
        Dim myFont1 As Font = New Font("ＭＳ 明朝", 20 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)

        ' The sign of the first row sets wKingakuﾏｲﾅｽ, which selects one of four layouts: black
        ' forms for income and expense, red forms for 戻出 and 戻入. The detail loop below repeats the
        ' same test to place text inside the matching boxes.
        If wflg収支区分 = "収入" Then
            If dt.Rows(0).Item("収入額") >= 0 Then
                wKingakuﾏｲﾅｽ = False
                'プレビューのイメージ作成
                g.DrawString("収　入　調　書", myFont1, blackBrush, Zx1 + 52, 20)
            Else
                wKingakuﾏｲﾅｽ = True
                g.DrawString("戻　出　調　書", myFont1, redBrush, Zx1 + 52, 20)
            End If
        Else
            If dt.Rows(0).Item("支出額") >= 0 Then
                wKingakuﾏｲﾅｽ = False
                'プレビューのイメージ作成
                g.DrawString("支　出　調　書", myFont1, blackBrush, Zx1 + 52, 20)
            Else
                wKingakuﾏｲﾅｽ = True
                g.DrawString("戻　入　調　書", myFont1, redBrush, Zx1 + 52, 20)
            End If
        End If

        ' Black income form. The outer frame spans Zx1 to 180 mm across and Zy1 to Zy1+213 down,
        ' and its top edge is drawn as two segments that leave Zx1+46 to Zx1+114 open.
        If wflg収支区分 = "収入" And wKingakuﾏｲﾅｽ = False Then
            g.DrawLine(myPen, Zx1, Zy1, Zx1 + 46, Zy1)
            g.DrawLine(myPen, Zx1 + 114, Zy1, Zy2, Zy1)
            g.DrawLine(myPen, Zx1, Zy1 + 10, Zy2, Zy1 + 10)
            g.DrawLine(myPen, Zx1, Zy1 + 20, Zy2, Zy1 + 20)
            g.DrawLine(myPen, Zx1, Zy1 + 30, Zy2, Zy1 + 30)
            g.DrawLine(myPen, Zx1, Zy1 + 39, Zy2, Zy1 + 39)
            g.DrawLine(myPen, Zx1, Zy1 + 58, Zy2, Zy1 + 58)
            g.DrawLine(myPen, Zx1, Zy1 + 161, Zy2, Zy1 + 161)
            g.DrawLine(myPen, Zx1, Zy1 + 167, Zy2, Zy1 + 167)
            g.DrawLine(myPen, Zx1, Zy1 + 213, Zy2, Zy1 + 213)

            ' Left and right frame edges, both running from Zy1 to Zy1+213.
            g.DrawLine(myPen, Zx1, Zy1, Zx1, Zy1 + 213)
            g.DrawLine(myPen, Zy2, Zy1, Zy2, Zy1 + 213)

            ' Header row divisions: the 年度 label cell ends at Zx1+16, and the 伝票No. cell starts at
            ' Zx1+114.
            g.DrawLine(myPen, Zx1 + 16, Zy1, Zx1 + 16, Zy1 + 10)
            g.DrawLine(myPen, Zx1 + 46, Zy1, Zx1 + 46, Zy1 + 10)
            g.DrawLine(myPen, Zx1 + 114, Zy1, Zx1 + 114, Zy1 + 10)

            g.DrawString("年　度", prFont21, blackBrush, Zx1 + 2, Zy1 + 3)               '上段年度　テキスト
            g.DrawString("伝票No.", prFont21, blackBrush, Zx1 + 115, Zy1 + 3)

            ' Second-row cells: the 会計名 label runs to Zx1+16 and its value to Zx1+46. The 科目名
            ' label runs to Zx1+62 and its value to Zx1+92. The 費目名 label runs to Zx1+108, and its
            ' value fills the rest.
            g.DrawLine(myPen, Zx1 + 16, Zy1 + 10, Zx1 + 16, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 46, Zy1 + 10, Zx1 + 46, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 62, Zy1 + 10, Zx1 + 62, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 92, Zy1 + 10, Zx1 + 92, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 108, Zy1 + 10, Zx1 + 108, Zy1 + 20)

            g.DrawString("会計名", prFont21, blackBrush, Zx1 + 2, Zy1 + 13)
            g.DrawString("科目名", prFont21, blackBrush, Zx1 + 48, Zy1 + 13)
            g.DrawString("費目名", prFont21, blackBrush, Zx1 + 94, Zy1 + 13)

            g.DrawLine(myPen, Zx1 + 119, Zy1 + 20, Zx1 + 119, Zy1 + 30)

            g.DrawString("収　　入　　命　　令", prFont21, blackBrush, Zx1 + 43, Zy1 + 23)
            g.DrawString("収入年月日", prFont21, blackBrush, Zx1 + 125, Zy1 + 23)

            ' Seven stamp cells, each 17 mm wide, between Zy1+30 and Zy1+58. The income date goes
            ' in the wider cell right of Zx1+119.
            g.DrawLine(myPen, Zx1 + 17, Zy1 + 30, Zx1 + 17, Zy1 + 58)
            g.DrawLine(myPen, Zx1 + 34, Zy1 + 30, Zx1 + 34, Zy1 + 58)
            g.DrawLine(myPen, Zx1 + 51, Zy1 + 30, Zx1 + 51, Zy1 + 58)
            g.DrawLine(myPen, Zx1 + 68, Zy1 + 30, Zx1 + 68, Zy1 + 58)
            g.DrawLine(myPen, Zx1 + 85, Zy1 + 30, Zx1 + 85, Zy1 + 58)
            g.DrawLine(myPen, Zx1 + 102, Zy1 + 30, Zx1 + 102, Zy1 + 58)
            g.DrawLine(myPen, Zx1 + 119, Zy1 + 30, Zx1 + 119, Zy1 + 58)

            ' reiji(i) is drawn at Zx1 + 17 × i, the left edge of cell i; for example, reiji(3)
            ' starts at Zx1+51.
            g.DrawString(reiji(0), prFont24, blackBrush, Zx1, Zy1 + 33)
            g.DrawString(reiji(1), prFont24, blackBrush, Zx1 + 17, Zy1 + 33)
            g.DrawString(reiji(2), prFont24, blackBrush, Zx1 + 34, Zy1 + 33)
            g.DrawString(reiji(3), prFont24, blackBrush, Zx1 + 51, Zy1 + 33)
            g.DrawString(reiji(4), prFont24, blackBrush, Zx1 + 68, Zy1 + 33)
            g.DrawString(reiji(5), prFont24, blackBrush, Zx1 + 85, Zy1 + 33)
            g.DrawString(reiji(6), prFont24, blackBrush, Zx1 + 102, Zy1 + 33)

            ' Amount box from Zx1+26 to Zx1+124 and from Zy1+66 to Zy1+82. The label cell ends at
            ' Zx1+54, and the detail loop draws the amount at Zx1+68.
            g.DrawLine(myPen, Zx1 + 26, Zy1 + 66, Zx1 + 124, Zy1 + 66)
            g.DrawLine(myPen, Zx1 + 26, Zy1 + 82, Zx1 + 124, Zy1 + 82)
            g.DrawLine(myPen, Zx1 + 26, Zy1 + 66, Zx1 + 26, Zy1 + 82)
            g.DrawLine(myPen, Zx1 + 54, Zy1 + 66, Zx1 + 54, Zy1 + 82)
            g.DrawLine(myPen, Zx1 + 124, Zy1 + 66, Zx1 + 124, Zy1 + 82)

            g.DrawString("金 額", myFont1, blackBrush, Zx1 + 30, Zy1 + 71)

            ' Box for the remaining amount, from Zx1+80 to the right edge over Zy1+150 to Zy1+161.
            ' The label sits left of Zx1+107, and the value is drawn at Zx1+110.
            g.DrawLine(myPen, Zx1 + 80, Zy1 + 150, Zy2, Zy1 + 150)
            g.DrawLine(myPen, Zx1 + 80, Zy1 + 150, Zx1 + 80, Zy1 + 161)
            g.DrawLine(myPen, Zx1 + 107, Zy1 + 150, Zx1 + 107, Zy1 + 161)
            g.DrawString("本葉執行後", prFont21, blackBrush, Zx1 + 81, Zy1 + 151)
            g.DrawString("の収入未済額", prFont21, blackBrush, Zx1 + 81, Zy1 + 156)

            ' 備 and 考 head the band between Zy1+161 and Zy1+167.
            g.DrawString("備", prFont21, blackBrush, Zx1 + 46, Zy1 + 162)
            g.DrawString("考", prFont21, blackBrush, Zx1 + 100, Zy1 + 162)
        ElseIf wflg収支区分 = "支出" And wKingakuﾏｲﾅｽ = False Then
            g.DrawLine(myPen, Zx1, Zy1, Zx1 + 46, Zy1)
            g.DrawLine(myPen, Zx1 + 114, Zy1, Zy2, Zy1)
            g.DrawLine(myPen, Zx1, Zy1 + 10, Zy2, Zy1 + 10)
            g.DrawLine(myPen, Zx1, Zy1 + 20, Zy2, Zy1 + 20)
            g.DrawLine(myPen, Zx1, Zy1 + 30, Zy2, Zy1 + 30)
            g.DrawLine(myPen, Zx1, Zy1 + 39, Zy2, Zy1 + 39)
            g.DrawLine(myPen, Zx1, Zy1 + 60, Zy2, Zy1 + 60)
            g.DrawLine(myPen, Zx1, Zy1 + 138, Zy2, Zy1 + 138)
            g.DrawLine(myPen, Zx1, Zy1 + 213, Zy2, Zy1 + 213)

            g.DrawLine(myPen, Zx1, Zy1, Zx1, Zy1 + 213)
            g.DrawLine(myPen, Zy2, Zy1, Zy2, Zy1 + 213)

            g.DrawLine(myPen, Zx1 + 16, Zy1, Zx1 + 16, Zy1 + 10)
            g.DrawLine(myPen, Zx1 + 46, Zy1, Zx1 + 46, Zy1 + 10)
            g.DrawLine(myPen, Zx1 + 114, Zy1, Zx1 + 114, Zy1 + 10)

            g.DrawString("年　度", prFont21, blackBrush, Zx1 + 2, Zy1 + 3)               '上段年度　テキスト
            g.DrawString("伝票No.", prFont21, blackBrush, Zx1 + 115, Zy1 + 3)

            g.DrawLine(myPen, Zx1 + 16, Zy1 + 10, Zx1 + 16, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 46, Zy1 + 10, Zx1 + 46, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 62, Zy1 + 10, Zx1 + 62, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 92, Zy1 + 10, Zx1 + 92, Zy1 + 20)
            g.DrawLine(myPen, Zx1 + 108, Zy1 + 10, Zx1 + 108, Zy1 + 20)

            g.DrawString("会計名", prFont21, blackBrush, Zx1 + 2, Zy1 + 13)
            g.DrawString("科目名", prFont21, blackBrush, Zx1 + 48, Zy1 + 13)
            g.DrawString("費目名", prFont21, blackBrush, Zx1 + 94, Zy1 + 13)

            ' The third row holds the 伺い年月日 label up to Zx1+25 and its value up to Zx1+88. Then
            ' come the 支出年月日 label up to Zx1+112 and its value out to the right edge.
            g.DrawLine(myPen, Zx1 + 25, Zy1 + 20, Zx1 + 25, Zy1 + 30)
            g.DrawLine(myPen, Zx1 + 88, Zy1 + 20, Zx1 + 88, Zy1 + 30)
            g.DrawLine(myPen, Zx1 + 112, Zy1 + 20, Zx1 + 112, Zy1 + 30)

            g.DrawString("伺い年月日", prFont21, blackBrush, Zx1 + 3, Zy1 + 23)
            g.DrawString("支出年月日", prFont21, blackBrush, Zx1 + 90, Zy1 + 23)

            ' Seven cells, each 18 mm wide, so reiji(i) goes to Zx1 + 18 × i. The last cell closes
            ' at Zx1+126, and the area beyond it holds the payment methods.
            g.DrawLine(myPen, Zx1 + 18, Zy1 + 30, Zx1 + 18, Zy1 + 60)
            g.DrawLine(myPen, Zx1 + 36, Zy1 + 30, Zx1 + 36, Zy1 + 60)
            g.DrawLine(myPen, Zx1 + 54, Zy1 + 30, Zx1 + 54, Zy1 + 60)
            g.DrawLine(myPen, Zx1 + 72, Zy1 + 30, Zx1 + 72, Zy1 + 60)
            g.DrawLine(myPen, Zx1 + 90, Zy1 + 30, Zx1 + 90, Zy1 + 60)
            g.DrawLine(myPen, Zx1 + 108, Zy1 + 30, Zx1 + 108, Zy1 + 60)
            g.DrawLine(myPen, Zx1 + 126, Zy1 + 30, Zx1 + 126, Zy1 + 60)

            g.DrawString(reiji(0), prFont24, blackBrush, Zx1, Zy1 + 33)
            g.DrawString(reiji(1), prFont24, blackBrush, Zx1 + 18, Zy1 + 33)
            g.DrawString(reiji(2), prFont24, blackBrush, Zx1 + 36, Zy1 + 33)
            g.DrawString(reiji(3), prFont24, blackBrush, Zx1 + 54, Zy1 + 33)
            g.DrawString(reiji(4), prFont24, blackBrush, Zx1 + 72, Zy1 + 33)
            g.DrawString(reiji(5), prFont24, blackBrush, Zx1 + 90, Zy1 + 33)
            g.DrawString(reiji(6), prFont24, blackBrush, Zx1 + 108, Zy1 + 33)

            ' The payment methods are a fixed printed list; nothing here marks one of them from
            ' the row data.
            g.DrawString("支 払 方 法", prFont24, blackBrush, Zx1 + 128, Zy1 + 33)
            g.DrawString("1.現 金 払", prFont24, blackBrush, Zx1 + 128, Zy1 + 40)
            g.DrawString("2.口 座 払", prFont24, blackBrush, Zx1 + 128, Zy1 + 44)
            g.DrawString("3.資金前渡", prFont24, blackBrush, Zx1 + 128, Zy1 + 48)
            g.DrawString("4.口座引落", prFont24, blackBrush, Zx1 + 128, Zy1 + 52)
            g.DrawString("5.ﾈｯﾄﾊﾞﾝｷﾝｸﾞ", prFont24, blackBrush, Zx1 + 128, Zy1 + 56)
            ' Confirmation box from Zy1+220 to Zy1+230, below the frame bottom at Zy1+213.
            g.DrawLine(myPen, Zx1 + 100, Zy1 + 220, Zy2, Zy1 + 220)
            g.DrawLine(myPen, Zx1 + 100, Zy1 + 230, Zy2, Zy1 + 230)
            g.DrawLine(myPen, Zx1 + 100, Zy1 + 220, Zx1 + 100, Zy1 + 230)
            g.DrawLine(myPen, Zx1 + 140, Zy1 + 220, Zx1 + 140, Zy1 + 230)
            g.DrawLine(myPen, Zy2, Zy1 + 220, Zy2, Zy1 + 230)
            g.DrawString("出納責任者確認", prFont21, blackBrush, Zx1 + 104, Zy1 + 223)
            g.DrawString("印", prFont21, blackBrush, Zx1 + 142, Zy1 + 223)

            g.DrawLine(myPen, Zx1 + 26, Zy1 + 66, Zx1 + 124, Zy1 + 66)
            g.DrawLine(myPen, Zx1 + 26, Zy1 + 82, Zx1 + 124, Zy1 + 82)
            g.DrawLine(myPen, Zx1 + 26, Zy1 + 66, Zx1 + 26, Zy1 + 82)
            g.DrawLine(myPen, Zx1 + 54, Zy1 + 66, Zx1 + 54, Zy1 + 82)
            g.DrawLine(myPen, Zx1 + 124, Zy1 + 66, Zx1 + 124, Zy1 + 82)

            g.DrawString("金 額", myFont1, blackBrush, Zx1 + 30, Zy1 + 71)
            ' The breakdown note is printed only when mdl_SishutuBessi is not 1.
            If mdl_SishutuBessi <> 1 Then
                g.DrawString("内訳　別紙のとおり", prFont21, blackBrush, Zx1 + 37, Zy1 + 105)
            End If
            Dim 資金前渡 As String = String.Empty
            ' With mdl_ShikinZento set, the payee label names the advance-fund holder.
            If mdl_ShikinZento Then 資金前渡 = "（資金前渡者）"
            ' The detail loop draws the payee from the 摘要 column at Zx1+87 on this same line.
            g.DrawString("支払い先" & 資金前渡 & "：", prFont21, blackBrush, Zx1 + 37, Zy1 + 118)
            g.DrawLine(myPen, Zx1 + 80, Zy1 + 127, Zy2, Zy1 + 127)
            g.DrawLine(myPen, Zx1 + 80, Zy1 + 127, Zx1 + 80, Zy1 + 138)
            g.DrawLine(myPen, Zx1 + 107, Zy1 + 127, Zx1 + 107, Zy1 + 138)
            ' On this form the remaining-amount box runs from Zy1+127 to Zy1+138 and sits on the
            ' line at Zy1+138 that starts the receipt section.
            g.DrawString("本葉執行後", prFont21, blackBrush, Zx1 + 83, Zy1 + 128)
            g.DrawString("の予算残額", prFont21, blackBrush, Zx1 + 83, Zy1 + 133)

            ' The receipt section holds a title, a note, a date line, and address and name lines,
            ' all below Zy1+138.
            g.DrawString("領　収　書", myFont1, blackBrush, Zx1 + 57, Zy1 + 143)

            g.DrawString("領収書裏面貼付", prFont21, blackBrush, Zx1 + 114, Zy1 + 144)

            g.DrawString("上記の金額を領収しました。", prFont21, blackBrush, Zx1 + 50, Zy1 + 159)

            ' Only the 年, 月 and 日 characters are printed. The detail loop puts the 元号 before them
            ' and leaves the numbers to be filled in by hand.
            g.DrawString("年", prFont21, blackBrush, Zx1 + 70, Zy1 + 173)
            g.DrawString("月", prFont21, blackBrush, Zx1 + 84, Zy1 + 173)
            g.DrawString("日", prFont21, blackBrush, Zx1 + 98, Zy1 + 173)

            g.DrawString("住 所", prFont21, blackBrush, Zx1 + 23, Zy1 + 185)

            g.DrawLine(myPen, Zx1 + 36, Zy1 + 190, Zx1 + 138, Zy1 + 190)

            g.DrawString("氏 名", prFont21, blackBrush, Zx1 + 23, Zy1 + 193)
            g.DrawString("印", prFont21, blackBrush, Zx1 + 131, Zy1 + 193)

            g.DrawLine(myPen, Zx1 + 36, Zy1 + 198, Zx1 + 138, Zy1 + 198)
            If Not String.IsNullOrEmpty(atenamae) Then
                g.DrawString(atenamae & "　　殿", prFont21, blackBrush, Zx1 + 10, Zy1 + 205)
            Else
                g.DrawString("　　　　　　　　　　　　　　　　　殿", prFont21, blackBrush, Zx1 + 10, Zy1 + 205)
            End If
        ElseIf wflg収支区分 = "収入" And wKingakuﾏｲﾅｽ = True Then
            'redﾗｲﾝ
            g.DrawLine(redPen, Zx1, Zy1, Zx1 + 46, Zy1)
            ' Red 戻出 form. The income grid is redrawn with redPen and redBrush, but with 18 mm
            ' stamp cells and a short payment list. Its payee line, remaining-amount box and
            ' receipt section are laid out like the expense form's.
            g.DrawLine(redPen, Zx1 + 114, Zy1, Zy2, Zy1)
            g.DrawLine(redPen, Zx1, Zy1 + 10, Zy2, Zy1 + 10)
            g.DrawLine(redPen, Zx1, Zy1 + 20, Zy2, Zy1 + 20)
            g.DrawLine(redPen, Zx1, Zy1 + 30, Zy2, Zy1 + 30)
            g.DrawLine(redPen, Zx1, Zy1 + 39, Zy2, Zy1 + 39)
            g.DrawLine(redPen, Zx1, Zy1 + 58, Zy2, Zy1 + 58)
            g.DrawLine(redPen, Zx1, Zy1 + 138, Zy2, Zy1 + 138)
            g.DrawLine(redPen, Zx1, Zy1 + 213, Zy2, Zy1 + 213)

            g.DrawLine(redPen, Zx1, Zy1, Zx1, Zy1 + 213)
            g.DrawLine(redPen, Zy2, Zy1, Zy2, Zy1 + 213)

            g.DrawLine(redPen, Zx1 + 16, Zy1, Zx1 + 16, Zy1 + 10)
            g.DrawLine(redPen, Zx1 + 46, Zy1, Zx1 + 46, Zy1 + 10)
            g.DrawLine(redPen, Zx1 + 114, Zy1, Zx1 + 114, Zy1 + 10)

            g.DrawString("年　度", prFont21, redBrush, Zx1 + 2, Zy1 + 3)               '上段年度　テキスト
            g.DrawString("伝票No.", prFont21, redBrush, Zx1 + 115, Zy1 + 3)

            g.DrawLine(redPen, Zx1 + 16, Zy1 + 10, Zx1 + 16, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 46, Zy1 + 10, Zx1 + 46, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 62, Zy1 + 10, Zx1 + 62, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 92, Zy1 + 10, Zx1 + 92, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 108, Zy1 + 10, Zx1 + 108, Zy1 + 20)

            g.DrawString("会計名", prFont21, redBrush, Zx1 + 2, Zy1 + 13)
            g.DrawString("科目名", prFont21, redBrush, Zx1 + 48, Zy1 + 13)
            g.DrawString("費目名", prFont21, redBrush, Zx1 + 94, Zy1 + 13)

            ' The third row splits at Zx1+126, with the 戻出 heading on the left and 戻出年月日 on the
            ' right.
            g.DrawLine(redPen, Zx1 + 126, Zy1 + 20, Zx1 + 126, Zy1 + 30)

            g.DrawString("戻　出　伺　・　戻　出　命　令", prFont21, redBrush, Zx1 + 33, Zy1 + 23)
            g.DrawString("戻出年月日", prFont21, redBrush, Zx1 + 128, Zy1 + 23)

            g.DrawLine(redPen, Zx1 + 18, Zy1 + 30, Zx1 + 18, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 36, Zy1 + 30, Zx1 + 36, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 54, Zy1 + 30, Zx1 + 54, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 72, Zy1 + 30, Zx1 + 72, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 90, Zy1 + 30, Zx1 + 90, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 108, Zy1 + 30, Zx1 + 108, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 126, Zy1 + 30, Zx1 + 126, Zy1 + 58)

            g.DrawString(reiji(0), prFont24, redBrush, Zx1, Zy1 + 33)
            g.DrawString(reiji(1), prFont24, redBrush, Zx1 + 18, Zy1 + 33)
            g.DrawString(reiji(2), prFont24, redBrush, Zx1 + 36, Zy1 + 33)
            g.DrawString(reiji(3), prFont24, redBrush, Zx1 + 54, Zy1 + 33)
            g.DrawString(reiji(4), prFont24, redBrush, Zx1 + 72, Zy1 + 33)
            g.DrawString(reiji(5), prFont24, redBrush, Zx1 + 90, Zy1 + 33)
            g.DrawString(reiji(6), prFont24, redBrush, Zx1 + 108, Zy1 + 33)

            ' Two fixed payment options at Zx1+127, in the area right of the last stamp cell.
            g.DrawString("1.現 金 払", prFont24, redBrush, Zx1 + 127, Zy1 + 43)
            g.DrawString("2.口 座 払", prFont24, redBrush, Zx1 + 127, Zy1 + 50)

            g.DrawLine(redPen, Zx1 + 26, Zy1 + 66, Zx1 + 124, Zy1 + 66)
            g.DrawLine(redPen, Zx1 + 26, Zy1 + 82, Zx1 + 124, Zy1 + 82)
            g.DrawLine(redPen, Zx1 + 26, Zy1 + 66, Zx1 + 26, Zy1 + 82)
            g.DrawLine(redPen, Zx1 + 54, Zy1 + 66, Zx1 + 54, Zy1 + 82)
            g.DrawLine(redPen, Zx1 + 124, Zy1 + 66, Zx1 + 124, Zy1 + 82)

            g.DrawString("金 額", myFont1, blackBrush, Zx1 + 30, Zy1 + 71)
            ' Printed on every 戻出 page. Unlike the expense form, it does not depend on
            ' mdl_SishutuBessi.
            g.DrawString("内訳　別紙のとおり", prFont21, redBrush, Zx1 + 37, Zy1 + 105)
            ' The detail loop draws the payee from 摘要 after this label, at Zx1+63.
            g.DrawString("払い戻し先：", prFont21, redBrush, Zx1 + 37, Zy1 + 118)
            g.DrawLine(redPen, Zx1 + 80, Zy1 + 127, Zy2, Zy1 + 127)
            g.DrawLine(redPen, Zx1 + 80, Zy1 + 127, Zx1 + 80, Zy1 + 138)
            g.DrawLine(redPen, Zx1 + 107, Zy1 + 127, Zx1 + 107, Zy1 + 138)
            g.DrawString("本葉執行後", prFont21, redBrush, Zx1 + 83, Zy1 + 128)
            g.DrawString("の予算残額", prFont21, redBrush, Zx1 + 83, Zy1 + 133)

            g.DrawString("領　収　書", myFont1, redBrush, Zx1 + 57, Zy1 + 143)

            g.DrawString("上記の金額を領収しました。", prFont21, redBrush, Zx1 + 50, Zy1 + 159)

            g.DrawString("年", prFont21, redBrush, Zx1 + 70, Zy1 + 173)
            g.DrawString("月", prFont21, redBrush, Zx1 + 84, Zy1 + 173)
            g.DrawString("日", prFont21, redBrush, Zx1 + 98, Zy1 + 173)

            g.DrawString("住 所", prFont21, redBrush, Zx1 + 23, Zy1 + 185)

            g.DrawLine(redPen, Zx1 + 36, Zy1 + 190, Zx1 + 138, Zy1 + 190)

            g.DrawString("氏 名", prFont21, redBrush, Zx1 + 23, Zy1 + 193)
            g.DrawString("印", prFont21, redBrush, Zx1 + 131, Zy1 + 193)

            g.DrawLine(redPen, Zx1 + 36, Zy1 + 198, Zx1 + 138, Zy1 + 198)
            If Not String.IsNullOrEmpty(atenamae) Then
                ' The addressee is drawn in black on the red form, as on the expense form.
                g.DrawString(atenamae & "　　殿", prFont21, blackBrush, Zx1 + 10, Zy1 + 205)
            Else
                g.DrawString("　　　　　　　　　　　　　　　　　殿", prFont21, blackBrush, Zx1 + 10, Zy1 + 205)
            End If

        ElseIf wflg収支区分 = "支出" And wKingakuﾏｲﾅｽ = True Then
            'redﾗｲﾝ
            g.DrawLine(redPen, Zx1, Zy1, Zx1 + 46, Zy1)
            ' Red 戻入 form. It uses the 戻出 frame plus a line at Zy1+148 that closes a 備考 band under
            ' the remaining-amount box, and it has no receipt section.
            g.DrawLine(redPen, Zx1 + 114, Zy1, Zy2, Zy1)
            g.DrawLine(redPen, Zx1, Zy1 + 10, Zy2, Zy1 + 10)
            g.DrawLine(redPen, Zx1, Zy1 + 20, Zy2, Zy1 + 20)
            g.DrawLine(redPen, Zx1, Zy1 + 30, Zy2, Zy1 + 30)
            g.DrawLine(redPen, Zx1, Zy1 + 39, Zy2, Zy1 + 39)
            g.DrawLine(redPen, Zx1, Zy1 + 58, Zy2, Zy1 + 58)
            g.DrawLine(redPen, Zx1, Zy1 + 138, Zy2, Zy1 + 138)
            g.DrawLine(redPen, Zx1, Zy1 + 148, Zy2, Zy1 + 148)
            g.DrawLine(redPen, Zx1, Zy1 + 213, Zy2, Zy1 + 213)

            g.DrawLine(redPen, Zx1, Zy1, Zx1, Zy1 + 213)
            g.DrawLine(redPen, Zy2, Zy1, Zy2, Zy1 + 213)

            g.DrawLine(redPen, Zx1 + 16, Zy1, Zx1 + 16, Zy1 + 10)
            g.DrawLine(redPen, Zx1 + 46, Zy1, Zx1 + 46, Zy1 + 10)
            g.DrawLine(redPen, Zx1 + 114, Zy1, Zx1 + 114, Zy1 + 10)

            g.DrawString("年　度", prFont21, redBrush, Zx1 + 2, Zy1 + 3)               '上段年度　テキスト
            g.DrawString("伝票No.", prFont21, redBrush, Zx1 + 115, Zy1 + 3)

            g.DrawLine(redPen, Zx1 + 16, Zy1 + 10, Zx1 + 16, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 46, Zy1 + 10, Zx1 + 46, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 62, Zy1 + 10, Zx1 + 62, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 92, Zy1 + 10, Zx1 + 92, Zy1 + 20)
            g.DrawLine(redPen, Zx1 + 108, Zy1 + 10, Zx1 + 108, Zy1 + 20)

            g.DrawString("会計名", prFont21, redBrush, Zx1 + 2, Zy1 + 13)
            g.DrawString("科目名", prFont21, redBrush, Zx1 + 48, Zy1 + 13)
            g.DrawString("費目名", prFont21, redBrush, Zx1 + 94, Zy1 + 13)

            g.DrawLine(redPen, Zx1 + 126, Zy1 + 20, Zx1 + 126, Zy1 + 30)

            g.DrawString("戻　入　伺　・　戻　入　命　令", prFont21, redBrush, Zx1 + 33, Zy1 + 23)
            g.DrawString("戻入年月日", prFont21, redBrush, Zx1 + 128, Zy1 + 23)

            g.DrawLine(redPen, Zx1 + 18, Zy1 + 30, Zx1 + 18, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 36, Zy1 + 30, Zx1 + 36, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 54, Zy1 + 30, Zx1 + 54, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 72, Zy1 + 30, Zx1 + 72, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 90, Zy1 + 30, Zx1 + 90, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 108, Zy1 + 30, Zx1 + 108, Zy1 + 58)
            g.DrawLine(redPen, Zx1 + 126, Zy1 + 30, Zx1 + 126, Zy1 + 58)

            g.DrawString("1.現　金", prFont24, redBrush, Zx1 + 127, Zy1 + 43)
            g.DrawString("2.口座振込", prFont24, redBrush, Zx1 + 127, Zy1 + 50)

            g.DrawString(reiji(0), prFont24, redBrush, Zx1, Zy1 + 33)
            g.DrawString(reiji(1), prFont24, redBrush, Zx1 + 18, Zy1 + 33)
            g.DrawString(reiji(2), prFont24, redBrush, Zx1 + 36, Zy1 + 33)
            g.DrawString(reiji(3), prFont24, redBrush, Zx1 + 54, Zy1 + 33)
            g.DrawString(reiji(4), prFont24, redBrush, Zx1 + 72, Zy1 + 33)
            g.DrawString(reiji(5), prFont24, redBrush, Zx1 + 90, Zy1 + 33)
            g.DrawString(reiji(6), prFont24, redBrush, Zx1 + 108, Zy1 + 33)

            g.DrawLine(redPen, Zx1 + 26, Zy1 + 66, Zx1 + 124, Zy1 + 66)
            g.DrawLine(redPen, Zx1 + 26, Zy1 + 82, Zx1 + 124, Zy1 + 82)
            g.DrawLine(redPen, Zx1 + 26, Zy1 + 66, Zx1 + 26, Zy1 + 82)
            g.DrawLine(redPen, Zx1 + 54, Zy1 + 66, Zx1 + 54, Zy1 + 82)
            g.DrawLine(redPen, Zx1 + 124, Zy1 + 66, Zx1 + 124, Zy1 + 82)
            g.DrawString("金 額", myFont1, redBrush, Zx1 + 30, Zy1 + 71)

            ' Label for the refunder. The detail loop draws the name from 摘要 at Zx1+87 on this
            ' same line.
            g.DrawString("戻入者：", prFont21, redBrush, Zx1 + 68, Zy1 + 110)
            ' Remaining-amount box from Zy1+126 to Zy1+138; the detail loop draws its value at
            ' Zy1+129.
            g.DrawLine(redPen, Zx1 + 80, Zy1 + 126, Zy2, Zy1 + 126)
            g.DrawLine(redPen, Zx1 + 80, Zy1 + 126, Zx1 + 80, Zy1 + 138)
            g.DrawLine(redPen, Zx1 + 107, Zy1 + 126, Zx1 + 107, Zy1 + 138)
            g.DrawString("本葉執行後", prFont21, redBrush, Zx1 + 81, Zy1 + 128)
            g.DrawString("の予算残額", prFont21, redBrush, Zx1 + 81, Zy1 + 132)

            g.DrawString("備", prFont21, redBrush, Zx1 + 46, Zy1 + 141)
            g.DrawString("考", prFont21, redBrush, Zx1 + 100, Zy1 + 141)

        End If

        Dim cnt1 As Integer = 0
        Dim prFont2 As New Font("ＭＳ 明朝", 12 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        ' The coordinates below do not depend on val2, so every row of dt is drawn at the same
        ' place. With subDataMk's single row per page, this fills the form once.
        For val2 As Integer = 0 To dt.Rows.Count - 1

            If Not IsDBNull(dt.Rows(val2).Item("項")) Then
                '項の表示
                If fncNullSP(dt.Rows(val2).Item("項")).Length > 8 Then
                    g.DrawString(fncNullSP(dt.Rows(val2).Item("項")), prFont22, blackBrush, Zx1 + 16, Zy1 + 14)
                Else
                    g.DrawString(fncNullSP(dt.Rows(val2).Item("項")), prFont25, blackBrush, Zx1 + 16, Zy1 + 13)
                End If
            End If

            If Not IsDBNull(dt.Rows(val2).Item("目")) Then
                '目の表示
                If fncNullSP(dt.Rows(val2).Item("目")).Length > 8 Then
                    g.DrawString(fncNullSP(dt.Rows(val2).Item("目")), prFont22, blackBrush, Zx1 + 62, Zy1 + 14)
                Else
                    g.DrawString(fncNullSP(dt.Rows(val2).Item("目")), prFont25, blackBrush, Zx1 + 62, Zy1 + 13)
                End If
            End If


            If Not IsDBNull(dt.Rows(val2).Item("節")) Then
                ' The length test looks at 節 alone, but the drawn text also carries the "[会計名コード]"
                ' prefix.
                If fncNullSP(dt.Rows(val2).Item("節")).Length > 8 Then
                    g.DrawString(fncNullSP("[" & dt.Rows(val2).Item("会計名コード") & "]" & dt.Rows(val2).Item("節")), prFont22, blackBrush, Zx1 + 108, Zy1 + 14)
                Else
                    g.DrawString(fncNullSP("[" & dt.Rows(val2).Item("会計名コード") & "]" & dt.Rows(val2).Item("節")), prFont25, blackBrush, Zx1 + 108, Zy1 + 13)
                End If
            End If

            '年度
            g.DrawString(fncNullSP(dt.Rows(val2).Item("元号") & " " & dt.Rows(val2).Item("年度") & " 年度"), prFont21, blackBrush, Zx1 + 17, Zy1 + 3)
            '伝票No.の表示

            g.DrawString(fncNullSP(RightB("        " & dt.Rows(val2).Item("伝番"), 8)), prFont21, blackBrush, Zx1 + 130, Zy1 + 3)

            ' Each of the four branches draws the same data fields at its own coordinates, which
            ' match the boxes of the layout chosen above.
            If wflg収支区分 = "収入" And wKingakuﾏｲﾅｽ = False Then
                ' The income date goes into the cell right of the stamp cells, at Zx1+120 and
                ' Zy1+33.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")) & dt.Rows(val2).Item("年") & "年" & dt.Rows(val2).Item("月") & "月" & dt.Rows(val2).Item("日") & "日", prFont25, blackBrush, Zx1 + 120, Zy1 + 33)

                If Not IsDBNull(dt.Rows(val2).Item("収入額Ｓ")) Then                                                                '収入額
                    ' The formatted amount from subDataMk is drawn as stored, at Zx1+68 inside the
                    ' amount box.
                    g.DrawString(dt.Rows(val2).Item("収入額Ｓ"), myFont1, blackBrush, Zx1 + 68, Zy1 + 71)
                End If


                If Not IsDBNull(dt.Rows(val2).Item("残額Ｓ")) Then
                    ' On the income form the remaining amount sits in the box at Zy1+150..161; the
                    ' other forms use the box at Zy1+126..138.
                    g.DrawString(dt.Rows(val2).Item("残額Ｓ"), prFont91, blackBrush, Zx1 + 110, Zy1 + 154)
                End If
                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ")) Then
                    ' 摘要Ｓ is cut after 22 characters and the rest goes 4 mm lower, so a
                    ' 30-character text prints as 22 + 8. When 摘要Ｓ2 is also present, the block
                    ' starts 4 mm higher to leave room for it below.
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Length > 22 Then
                        If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 0 Then
                            g.DrawString("ただし、", prFont21, blackBrush, Zx1 + 28, Zy1 + 91)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 91)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 95)
                        Else
                            g.DrawString("ただし、", prFont21, blackBrush, Zx1 + 28, Zy1 + 95)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 95)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 99)
                        End If
                    Else
                        g.DrawString("ただし、", prFont21, blackBrush, Zx1 + 28, Zy1 + 95)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")), prFont21, blackBrush, Zx1 + 50, Zy1 + 95)
                    End If

                End If

                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ2")) Then
                    ' 摘要Ｓ2 is split at 22 characters the same way, and its lines go directly under
                    ' those of 摘要Ｓ.
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 22 Then
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 99)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 103)
                    Else
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")), prFont21, blackBrush, Zx1 + 50, Zy1 + 99)
                    End If
                End If
            ElseIf wflg収支区分 = "支出" And wKingakuﾏｲﾅｽ = False Then               '支払年月日
                ' The 伺い年月日 cell gets only the 元号 followed by blanks, so the numbers are written
                ' by hand. The voucher's own date goes into the 支出年月日 cell.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")) & "     年    月     日", prFont21, blackBrush, Zx1 + 34, Zy1 + 23)

                ' The 元号 goes in front of the receipt date characters at Zy1+173.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")), prFont21, blackBrush, Zx1 + 50, Zy1 + 173)
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")) & dt.Rows(val2).Item("年") & "年" & dt.Rows(val2).Item("月") & "月" & dt.Rows(val2).Item("日") & "日", prFont21, blackBrush, Zx1 + 115, Zy1 + 23)

                If Not IsDBNull(dt.Rows(val2).Item("支出額Ｓ")) Then
                    g.DrawString(dt.Rows(val2).Item("支出額Ｓ"), myFont1, blackBrush, Zx1 + 68, Zy1 + 71)
                End If

                If Not IsDBNull(dt.Rows(val2).Item("残額Ｓ")) Then
                    ' Drawn at Zy1+130, inside the box between Zy1+127 and Zy1+138.
                    g.DrawString(dt.Rows(val2).Item("残額Ｓ"), prFont91, blackBrush, Zx1 + 110, Zy1 + 130)
                End If
                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ")) Then
                    ' The expense text block sits 5 mm higher than on the income form, starting at
                    ' Zy1+86 or Zy1+90, while the payee line is at Zy1+118.
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Length > 22 Then
                        If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 0 Then
                            g.DrawString("ただし、", prFont21, blackBrush, Zx1 + 28, Zy1 + 86)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 86)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 90)
                        Else
                            g.DrawString("ただし、", prFont21, blackBrush, Zx1 + 28, Zy1 + 90)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 90)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 94)
                        End If
                    Else
                        g.DrawString("ただし、", prFont21, blackBrush, Zx1 + 28, Zy1 + 90)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")), prFont21, blackBrush, Zx1 + 50, Zy1 + 90)
                    End If

                End If

                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ2")) Then
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 22 Then
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 94)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 98)
                    Else
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")), prFont21, blackBrush, Zx1 + 50, Zy1 + 94)
                    End If
                End If

                ' 摘要 holds the payee that subDataMk wrote, placed after the 支払い先 label.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要")), prFont21, blackBrush, Zx1 + 87, Zy1 + 118)

            ElseIf wflg収支区分 = "収入" And wKingakuﾏｲﾅｽ = True Then
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")), prFont21, redBrush, Zx1 + 50, Zy1 + 173)
                ' The date is drawn in 8 pt at Zx1+126, in the area right of the stamp cells.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")) & dt.Rows(val2).Item("年") & "年" & dt.Rows(val2).Item("月") & "月" & dt.Rows(val2).Item("日") & "日", prFont22, blackBrush, Zx1 + 126, Zy1 + 33)
                If Not IsDBNull(dt.Rows(val2).Item("収入額Ｓ")) Then                                                                '収入額
                    g.DrawString(dt.Rows(val2).Item("収入額Ｓ"), myFont1, blackBrush, Zx1 + 68, Zy1 + 71)
                End If

                If Not IsDBNull(dt.Rows(val2).Item("残額Ｓ")) Then
                    g.DrawString(dt.Rows(val2).Item("残額Ｓ"), prFont91, blackBrush, Zx1 + 110, Zy1 + 130)
                End If

                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ")) Then
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Length > 22 Then
                        If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 0 Then
                            ' On the 戻出 form the ただし、 label is red while the text is black and
                            ' starts at Zx1+45 instead of Zx1+50.
                            g.DrawString("ただし、", prFont21, redBrush, Zx1 + 28, Zy1 + 86)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 45, Zy1 + 86)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 45, Zy1 + 90)
                        Else
                            g.DrawString("ただし、", prFont21, redBrush, Zx1 + 28, Zy1 + 90)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 45, Zy1 + 90)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 45, Zy1 + 94)
                        End If
                    Else
                        g.DrawString("ただし、", prFont21, redBrush, Zx1 + 28, Zy1 + 90)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")), prFont21, blackBrush, Zx1 + 45, Zy1 + 90)
                    End If

                End If

                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ2")) Then
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 22 Then
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(0, 22), prFont21, blackBrush, Zx1 + 45, Zy1 + 94)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(22), prFont21, blackBrush, Zx1 + 45, Zy1 + 98)
                    Else
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")), prFont21, blackBrush, Zx1 + 45, Zy1 + 94)
                    End If
                End If

                ' The payee is drawn after the 払い戻し先 label, which starts at Zx1+37.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要")), prFont21, blackBrush, Zx1 + 63, Zy1 + 118)


            ElseIf wflg収支区分 = "支出" And wKingakuﾏｲﾅｽ = True Then
                g.DrawString(fncNullSP(dt.Rows(val2).Item("元号")) & dt.Rows(val2).Item("年") & "年" & dt.Rows(val2).Item("月") & "月" & dt.Rows(val2).Item("日") & "日", prFont22, blackBrush, Zx1 + 126, Zy1 + 33)

                If Not IsDBNull(dt.Rows(val2).Item("支出額Ｓ")) Then
                    g.DrawString(dt.Rows(val2).Item("支出額Ｓ"), myFont1, blackBrush, Zx1 + 68, Zy1 + 71)
                End If

                If Not IsDBNull(dt.Rows(val2).Item("残額Ｓ")) Then
                    ' Drawn at Zy1+129, inside the box between Zy1+126 and Zy1+138.
                    g.DrawString(dt.Rows(val2).Item("残額Ｓ"), prFont91, blackBrush, Zx1 + 110, Zy1 + 129)
                End If

                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ")) Then
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Length > 22 Then
                        If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 0 Then
                            ' On the 戻入 form the two-line case with 摘要Ｓ2 starts at Zy1+90 and the
                            ' other cases at Zy1+94, each 4 mm below the matching position on the
                            ' expense and 戻出 forms.
                            g.DrawString("ただし、", prFont21, redBrush, Zx1 + 28, Zy1 + 90)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 90)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 94)
                        Else
                            g.DrawString("ただし、", prFont21, redBrush, Zx1 + 28, Zy1 + 94)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 94)
                            g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 98)
                        End If
                    Else
                        g.DrawString("ただし、", prFont21, redBrush, Zx1 + 28, Zy1 + 94)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ")), prFont21, blackBrush, Zx1 + 50, Zy1 + 94)
                    End If

                End If

                If Not IsDBNull(dt.Rows(val2).Item("摘要Ｓ2")) Then
                    If fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Length > 22 Then
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(0, 22), prFont21, blackBrush, Zx1 + 50, Zy1 + 98)
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")).Substring(22), prFont21, blackBrush, Zx1 + 50, Zy1 + 102)
                    Else
                        g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要Ｓ2")), prFont21, blackBrush, Zx1 + 50, Zy1 + 98)
                    End If
                End If

                ' The refunder's name goes after the 戻入者 label, on the same line at Zy1+110.
                g.DrawString(fncNullSP(dt.Rows(val2).Item("摘要")), prFont21, blackBrush, Zx1 + 87, Zy1 + 110)

            End If
        Next

        ' Pens and fonts are created anew on every call, since PrintPage runs once per page, so
        ' they are disposed here before the call ends.
        myPen.Dispose()
        myGreenPen.Dispose()
        myGrayPen.Dispose()
        redPen.Dispose()
        prFont21.Dispose()
        prFont22.Dispose()
        prFont24.Dispose()
        prFont25.Dispose()
        prFont23.Dispose()
        prFont9.Dispose()
        prFont91.Dispose()
        myFont1.Dispose()
        prFont2.Dispose()

        g.Dispose()

    End Sub
    Function fncNullSP(ByVal a As String) As String

        If IsDBNull(a) Then
            fncNullSP = ""
        Else
            fncNullSP = a
        End If

    End Function


    ''' <summary>
    ''' Closing without printing still clears the flags of both kinds.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each call opens its own connection and runs one update, clearing income first and then
        ' expense.
        sub調書ﾌﾗｸﾞｸﾘｱ("収入")
        sub調書ﾌﾗｸﾞｸﾘｱ("支出")
        Me.Close()
    End Sub

    Private Sub frmPrnNikkei_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txt年_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The cast requires the sender to be a TextBoxEx; SelectAll then highlights its whole
        ' text.
        Dim tb1 As TextBoxEx = CType(sender, TextBoxEx)
        tb1.SelectAll()
    End Sub


    ''' <summary>
    ''' Remaining budget after a voucher is budget summed up to pDATE minus income or expense summed
    ''' up to and including this voucher. For example, budget 100,000 with 30,000 already paid gives
    ''' 70,000. Either sum is taken as 0 when no rows match. The budget sum ignores 伝番 and takes
    ''' every row dated on or before pDATE.
    ''' </summary>
    Private Function fnc残額計算(ByVal pCD As String, ByVal pSEQ As Decimal, ByVal pDATE As String, ByVal pNENDO As Integer, ByVal pKBN As String) As Decimal
        Dim ZANGAKU As Decimal = 0
        Using conn As New OleDb.OleDbConnection
            ' Both the budget sum and the actual sum come from the ledger on mdl_conn.
            conn.ConnectionString = mdl_conn
            Dim yosan As Decimal = 0
            Dim sushi As Decimal = 0
            Dim zdb As clsDB

            ' The budget sum is limited to pCD and to rows dated on or before pDATE, on top of the
            ' year and range limits.
            Dim strSQL As String = "select sum(予算額) as 予算 from 会計管理"
            strSQL = strSQL & " where 年月日<=#" & pDATE
            strSQL = strSQL & "# and 西暦年度=" & pNENDO + mdl_西暦開始年
            strSQL = strSQL & " and (年月日 between #" & mdl_dateStart & "# and #" & mdl_dateEnd
            ' Replace doubles any single quote, so a code such as A'1 is matched literally as
            ' 'A''1'.
            strSQL = strSQL & "#) and 会計名コード='" & pCD.Replace("'", "''") & "'"

            zdb = New clsDB(strSQL)
            zdb.pConn = conn
            zdb.read()
            If Not IsDBNull(zdb.pTable.Rows(0).Item("予算")) Then
                yosan = zdb.pTable.Rows(0).Item("予算")
            Else
                yosan = 0
            End If

            ' Any pKBN other than "収入" sums 支出額, so only the exact string "収入" selects income.
            If pKBN = "収入" Then
                strSQL = "select sum(収入額) as 収支 from 会計管理"
            Else
                strSQL = "select sum(支出額) as 収支 from 会計管理"
            End If
            ' AND binds tighter than OR, so this reads as: dated before pDATE, or dated pDATE with
            ' 伝番 up to pSEQ. Entries later on the same day are left out of this voucher's
            ' remaining amount.
            strSQL = strSQL & " where (年月日<#" & pDATE
            ' For example, vouchers 10, 15 and 20 dated pDATE with pSEQ 15 count 10 and 15, plus
            ' every voucher dated earlier.
            strSQL = strSQL & "# or 年月日=#" & pDATE & "# and 伝番 <= " & pSEQ
            strSQL = strSQL & ") and (年月日 between #" & mdl_dateStart & "# and #" & mdl_dateEnd
            ' As in subDataMk, + is evaluated before &, so the year compared is the sum of pNENDO
            ' and mdl_西暦開始年.
            strSQL = strSQL & "#) and 西暦年度=" & pNENDO + mdl_西暦開始年
            strSQL = strSQL & " and 会計名コード='" & pCD.Replace("'", "''") & "'"
            zdb = New clsDB(strSQL)
            zdb.pConn = conn
            zdb.read()
            If Not IsDBNull(zdb.pTable.Rows(0).Item("収支")) Then
                sushi = zdb.pTable.Rows(0).Item("収支")
            Else
                sushi = 0
            End If


            ' A negative 支出額 from a 戻入 lowers the sum and so raises the result. A budget of
            ' 100,000 with 30,000 paid and a 戻入 of -5,000 gives 75,000.
            ZANGAKU = yosan - sushi

        End Using

        Return ZANGAKU


    End Function

End Class
