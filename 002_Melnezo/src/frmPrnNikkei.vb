' Builds and prints a one-day income and expense ledger (日計表). Button1_Click checks the entered
' date, then calls subDataMk once for 収入 and once for 支出. Each call empties the local work table
' wk日計表 and refills it from 会計管理: wrapped text lines, per-項 subtotals, a day total, page and row
' positions, and bankbook balances. Each filled table is then shown in a print preview, and
' PrintDocument1_PrintPage reads one PAGE of wk日計表 per call and draws it in millimetre
' coordinates. The mode string wflg収支区分, the page counter a and the balance list wkZandakaArray
' are shared between the builder and the page handler, so the income preview has to close before
' the expense build replaces the work table.
Option Strict Off
Imports System.Data.OleDb
Public Class frmPrnNikkei
    Inherits System.Windows.Forms.Form

    '印刷

    Dim a As Integer

    ''' <summary>
    ''' Rows of the page being drawn, filled in PrintDocument1_PrintPage; subDataMk declares its own
    ''' local dt and does not touch this one.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Scratch SQL text shared by every query in subDataMk and the print handler; each query sets
    ''' it completely before running.
    ''' </summary>
    Private sqlstr As String
    ''' <summary>
    ''' Reused for each query: built with the SQL text, given pConn, then read() is called and the
    ''' result is taken from pTable.
    ''' </summary>
    Private wdb As clsDB
    ''' <summary>
    ''' Either 収入 or 支出. Button1_Click sets it before each subDataMk call, and the print handler
    ''' uses it to pick the title, the column layout and the approver row.
    ''' </summary>
    Dim wflg収支区分 As String
    ''' <summary>
    ''' Row counts of wk日計表 after the 支出 and 収入 builds; each pass is previewed only when its count
    ''' is above zero.
    ''' </summary>
    Dim wKensuSi As Integer = 0
    Dim wKensuSh As Integer = 0
    ''' <summary>
    ''' The report day, parsed in Button1_Click. subDataMk selects only records on this date and
    ''' uses it as the cutoff for carried-forward balances.
    ''' </summary>
    Dim wHidukeS As Date
    ''' <summary>
    ''' One wkZandaka per bankbook key. It is built only while empty, so the 収入 build creates it and
    ''' the 支出 build keeps the balances the 収入 build already moved.
    ''' </summary>
    Dim wkZandakaArray As ArrayList
    ''' <summary>
    ''' Balance last written by the running-balance pass; it is carried from row to row.
    ''' </summary>
    Dim wZangaku As Decimal
    Dim wkZan As wkZandaka
    Dim wErr表示 As String
    Sub New()
        'デザイナ(frmPrnNikkei.Designer.vb)のInitializeComponentメソッドコール（削除不可）
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Balance holder: wk項 is either a shared-bankbook group name (同一通帳１…５) or a single 項, and wk残高
    ''' is its current balance.
    ''' </summary>
    Public Class wkZandaka
        Public wk項 As String
        Public wk残高 As Decimal
    End Class


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            wkZandakaArray = New ArrayList
            ' txt年 holds a year counted from mdl_西暦開始年, so adding the two gives the western year
            ' used to build a yyyy/M/d string for IsDate and CDate.
            Dim dm西暦年度 = CInt(txt年.Text) + mdl_西暦開始年
            If IsDate(dm西暦年度 & "/" & txt月.Text & "/" & txt日.Text) = False Then
                MessageBox.Show("日付が正しくありません", "年月日エラー")
                Exit Sub
            Else
                wHidukeS = CDate(dm西暦年度 & "/" & txt月.Text & "/" & txt日.Text)
                If IsDate(wHidukeS) = False Then
                    MessageBox.Show("日付が正しくありません", "年月日エラー")
                    Exit Sub
                Else
                    ' fnc年度内日付chk decides whether the day lies in the working fiscal year; on
                    ' failure focus goes back to the month box and nothing is built.
                    If fnc年度内日付chk(wHidukeS) = False Then
                        MessageBox.Show("年度が間違っています。", "入力エラー")
                        txt月.Select()
                        Exit Sub
                    End If
                End If
            End If
            wErr表示 = ""
            ' Resets the page counter that PrintPage advances, so the first page drawn reads PAGE
            ' 1 of the work table.
            a = 0
            wflg収支区分 = "収入"
            ' Empties wk日計表, refills it with the day's 収入 rows, and sets wKensuSh to the resulting
            ' row count (continuation, subtotal and total rows included).
            Call subDataMk(wflg収支区分)
            If wKensuSh > 0 Then
                ' When mdl_PrnDlg is 1, a PrintDialog comes first and cancelling it skips the
                ' preview for this pass only; any other value opens the preview directly.
                If mdl_PrnDlg = 1 Then
                    Dim dialog As New PrintDialog()
                    dialog.Document = PrintDocument1
                    If dialog.ShowDialog() = DialogResult.OK Then
                        ' StartPage 0 and Zoom 1 open the preview on the first page at full size.
                        ' ShowDialog is modal, so the 支出 build below cannot overwrite the work
                        ' table while this preview is open.
                        PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                        PrintPreviewDialog1.Document = PrintDocument1
                        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                        PrintPreviewDialog1.ShowDialog()
                    End If
                Else
                    PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                    PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                    PrintPreviewDialog1.Document = PrintDocument1
                    PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                    PrintPreviewDialog1.ShowDialog()
                End If
            Else
                MessageBox.Show("印刷する" & wflg収支区分 & "データはありません。" & vbCrLf & wHidukeS.ToString("yyyy/MM/dd"), "印刷データなし")
            End If
            'ここから支出データを印刷
            wflg収支区分 = "支出"
            ' This second build deletes the income rows from wk日計表. wkZandakaArray is kept, so in
            ' registration-order mode the expense balances continue from the figures left after
            ' income was added.
            Call subDataMk(wflg収支区分)
            If wKensuSi > 0 Then
                If mdl_PrnDlg = 1 Then
                    Dim dialog As New PrintDialog()
                    dialog.Document = PrintDocument1
                    If dialog.ShowDialog() = DialogResult.OK Then
                        PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                        PrintPreviewDialog1.Document = PrintDocument1
                        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                        PrintPreviewDialog1.ShowDialog()
                    End If
                Else
                    PrintPreviewDialog1.PrintPreviewControl.StartPage = 0
                    PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
                    PrintPreviewDialog1.Document = PrintDocument1
                    PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                    PrintPreviewDialog1.ShowDialog()
                End If
            Else
                MessageBox.Show("印刷する" & wflg収支区分 & "データはありません。" & vbCrLf & wHidukeS.ToString("yyyy/MM/dd"), "印刷データなし")
            End If
        Catch ex As Exception
            ' An exception anywhere inside the Try stops both passes at that point and shows its
            ' message; the remaining pass does not run.
            MessageBox.Show(ex.Message, "印刷処理でエラー")
        End Try
   End Sub

    ''' <summary>
    ''' Rebuilds wk日計表 for one kind (pr収支) in four passes: copy the day's records, add wrapped
    ''' continuation lines plus subtotal and total rows, assign PAGE/GYO/LINE, then write bankbook
    ''' balances. cn reads the accounting database (mdl_conn), and cn1 holds the local work table
    ''' (mdl_connLocal), where cm runs every delete, insert and update.
    ''' </summary>
    Private Sub subDataMk(pr収支 As String)
        Using cn As New OleDbConnection, cm As New OleDbCommand, cn1 As New OleDbConnection
            cn.ConnectionString = mdl_conn
            cn.Open()
            'ＤＢに接続
            cn1.ConnectionString = mdl_connLocal
            cn1.Open()

            '過去のデータを削除
            sqlstr = "delete from wk日計表"
            ' Every row from the previous build is removed, so the work table holds only one kind
            ' for one day at a time.
            cm.Connection = cn1
            cm.CommandText = sqlstr
            cm.ExecuteNonQuery()
            '残高金額初期
            Dim w項 As String = ""
            Dim 前月残高額, 前月残高額Ｓ As Decimal
            Dim wHidukeD As Date
            ' The list is empty only on the 収入 call, because Button1_Click renews it. Opening
            ' balances are therefore computed once per print run.
            If wkZandakaArray.Count = 0 Then
                wkZandakaArray = New ArrayList
                wkZan = New wkZandaka
                ' Five fixed shared-bankbook groups come first, then one entry for each 項 managed
                ' on its own ('しない', or not listed in 同一通帳管理 at all).
                wkZan.wk項 = "同一通帳１"
                wkZan.wk残高 = 0
                wkZandakaArray.Add(wkZan)
                wkZan = New wkZandaka
                wkZan.wk項 = "同一通帳２"
                wkZan.wk残高 = 0
                wkZandakaArray.Add(wkZan)
                wkZan = New wkZandaka
                wkZan.wk項 = "同一通帳３"
                wkZan.wk残高 = 0
                wkZandakaArray.Add(wkZan)
                wkZan = New wkZandaka
                wkZan.wk項 = "同一通帳４"
                wkZan.wk残高 = 0
                wkZandakaArray.Add(wkZan)
                wkZan = New wkZandaka
                wkZan.wk項 = "同一通帳５"
                wkZan.wk残高 = 0
                wkZandakaArray.Add(wkZan)
                '同一通帳でない項目を加算
                sqlstr = "select 項 from 同一通帳管理 where 同一通帳管理='しない'"
                ' 年度 here, and 西暦年度 in 会計管理, are both compared with mdl_nendo + mdl_西暦開始年, the
                ' western fiscal year.
                sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn
                wdb.read()
                For ii = 0 To wdb.pTable.Rows.Count - 1
                    wkZan = New wkZandaka
                    wkZan.wk項 = wdb.pTable.Rows(ii)("項")
                    wkZan.wk残高 = 0
                    wkZandakaArray.Add(wkZan)
                Next
                '同一通帳管理にない項目も単独で加算
                Using cmK As New OleDbCommand("select distinct 項 from 会計管理 where 西暦年度=? and 項 not in (select 項 from 同一通帳管理 where 年度=?)", cn)
                    ' OleDb binds parameters by position, so these two values fill the two ? marks
                    ' in the order they are added, whatever their names.
                    cmK.Parameters.AddWithValue("@西暦年度", mdl_nendo + mdl_西暦開始年)
                    cmK.Parameters.AddWithValue("@年度", mdl_nendo + mdl_西暦開始年)
                    Dim drK As OleDbDataReader = cmK.ExecuteReader()
                    Do While drK.Read()
                        wkZan = New wkZandaka
                        wkZan.wk項 = drK("項")
                        wkZan.wk残高 = 0
                        wkZandakaArray.Add(wkZan)
                    Loop
                    drK.Close()
                End Using
                ' For each entry, builds the list of 項 whose movements feed it: every member of a
                ' 同一通帳 group, or the single 項 itself. A group with no members leaves w項 empty, and
                ' its balance stays 0.
                For ii = 0 To wkZandakaArray.Count - 1
                    w項 = ""
                    wkZan = CType(wkZandakaArray(ii), wkZandaka)
                    If wkZan.wk項.ToString.IndexOf("同一通帳") > -1 Then
                        sqlstr = "select 項 from 同一通帳管理 where 同一通帳管理='" & fncSqlStr(wkZan.wk項) & "'"
                        sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = cn
                        wdb.read()
                        w項 = ""
                        For jj = 0 To wdb.pTable.Rows.Count - 1
                            If w項 <> "" Then
                                w項 &= ","
                            End If
                            ' Produces a quoted, comma-separated IN list such as 'A','B','C', with
                            ' embedded quotes doubled by fncSqlStr.
                            w項 &= "'" & fncSqlStr(wdb.pTable.Rows(jj)(0)) & "'"
                        Next
                    Else
                        w項 = "'" & fncSqlStr(wkZan.wk項) & "'"
                    End If
                    If w項 <> "" Then
                        '前年度までの繰越額を求める
                        sqlstr = "select sum(収入額),sum(支出額) from 会計管理"
                        sqlstr &= " where (収支='支出' or 収支='収入')"
                        sqlstr &= " and 項 in (" & w項.Trim & ")"
                        sqlstr &= " and 西暦年度=" & mdl_nendo + mdl_西暦開始年
                        ' Only dates strictly before the report day are summed, so the figure is
                        ' the balance at the start of that day. A DBNull sum (no rows) counts as
                        ' 0.
                        sqlstr &= " and 年月日<#" & wHidukeS & "#"
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = cn
                        wdb.read()
                        前月残高額 = 0
                        前月残高額Ｓ = 0
                        If IsDBNull(wdb.pTable.Rows(0)(0)) Then
                            前月残高額 = 0
                        Else
                            前月残高額 = CDec(wdb.pTable.Rows(0)(0))
                        End If
                        If IsDBNull(wdb.pTable.Rows(0)(1)) Then
                            前月残高額Ｓ = 0
                        Else
                            前月残高額Ｓ = CDec(wdb.pTable.Rows(0)(1))
                        End If
                        ' Opening balance = income sum minus expense sum; for example, 500,000 in
                        ' and 120,000 out before the day give 380,000.
                        CType(wkZandakaArray(ii), wkZandaka).wk残高 = 前月残高額 - 前月残高額Ｓ
                    End If
                Next
            End If
            ' Selects every record of this kind on the report day. The outer join to 同一通帳管理
            ' supplies 項１ as the display order, and 項 with no mapping still appear.
            wHidukeD = wHidukeS
            sqlstr = "select K.*,D.項１ from 会計管理 K"
            sqlstr &= " left outer join 同一通帳管理 D on K.項=D.項 and K.西暦年度=D.年度"
            sqlstr &= " where K.収支='" & pr収支 & "'"
            sqlstr &= " and K.年月日=#" & wHidukeD
            sqlstr &= "# and K.西暦年度=" & mdl_nendo + mdl_西暦開始年
            ' Unchecked sorts by 項１, 項, SEQ; checked puts 会計名コード before SEQ.
            If chk登録順印刷.Checked = False Then
                sqlstr &= " order by K.年月日,D.項１,D.項,K.SEQ"
            Else
                sqlstr &= " order by K.年月日,D.項１,D.項,K.会計名コード,K.SEQ"
            End If
            wdb = New clsDB(sqlstr)
            wdb.pConn = cn
            wdb.read()
            ' Each source record takes an SEQ 10 higher than the last (10, 20, 30…). This leaves
            ' the units digit free for rows added later: continuation lines at +1 upward, the
            ' subtotal at +8 and the total at +9. Sorting by SEQ then keeps each one under its
            ' record.
            Dim seq_count As Long = 0
            Dim w支払摘要幅 As Integer '１行の文字数
            ' 摘要 wraps at 11 units per line for 支出 and 14 for 収入. Limits are checked against LenB
            ' at double that (22 or 28), while 支払先 always wraps at 14.
            If pr収支 = "支出" Then
                w支払摘要幅 = 11
            Else
                w支払摘要幅 = 14
            End If

            Dim w摘要, w摘要S As String
            Dim w依頼者, w依頼者S As String
            w摘要 = ""
            w摘要S = ""
            w依頼者 = ""
            w依頼者S = ""
            For ii = 0 To wdb.pTable.Rows.Count - 1
                seq_count += 10
                sqlstr = "insert into wk日計表 values("
                sqlstr &= wdb.pTable.Rows(ii)("年度")
                sqlstr &= ",#" & wdb.pTable.Rows(ii)("年月日")
                sqlstr &= "#,'" & wdb.pTable.Rows(ii)("会計名コード")
                sqlstr &= "','" & fncSqlStr(wdb.pTable.Rows(ii)("項"))
                sqlstr &= "','" & fncSqlStr(wdb.pTable.Rows(ii)("目"))
                sqlstr &= "','" & fncSqlStr(wdb.pTable.Rows(ii)("節"))
                sqlstr &= "','" & fncSqlStr(wdb.pTable.Rows(ii)("摘要"))
                sqlstr &= "','" & fncSqlStr(wdb.pTable.Rows(ii)("支払先"))
                ' The amount slot holds 支出額 or 収入額 depending on the kind; later passes and the
                ' print handler read it back through the 支出額 columns for both kinds.
                If pr収支 = "支出" Then
                    sqlstr &= "'," & CDec(wdb.pTable.Rows(ii)("支出額"))
                Else
                    sqlstr &= "'," & CDec(wdb.pTable.Rows(ii)("収入額"))
                End If
                sqlstr &= "," & seq_count
                sqlstr &= ",0"  'seqk
                sqlstr &= ",0"  '現計表印刷順

                '半角なら出力行１　全角なら、出力行２
                w摘要 = wdb.pTable.Rows(ii)("摘要").ToString.Trim
                w摘要S = ""
                w依頼者 = wdb.pTable.Rows(ii)("支払先").ToString.Trim
                w依頼者S = ""

                If LenB(w摘要) > (w支払摘要幅 * 2) Or LenB(w依頼者) > 14 Then
                    sqlstr &= ",0"
                Else
                    sqlstr &= ",1"
                End If
                If pr収支 = "支出" Then
                    ' Amounts are also stored as right-aligned text: formatted with thousands
                    ' separators, prefixed with 10 spaces and cut to the rightmost 10 by RightB.
                    ' For example, 1234567 becomes '1,234,567' preceded by one space.
                    sqlstr &= ",'" & RightB(Space(10) & CDec(wdb.pTable.Rows(ii)("支出額")).ToString("#,##0").Trim, 10)
                Else
                    sqlstr &= ",'" & RightB(Space(10) & CDec(wdb.pTable.Rows(ii)("収入額")).ToString("#,##0").Trim, 10)
                End If

                If LenB(w摘要) > (w支払摘要幅 * 2) Then
                    ' Only one line's worth goes into 摘要Ｓ, cut by fnc文字数で作成そのまま to 22 or 28 units;
                    ' the remainder is emitted as continuation rows in the next pass.
                    w摘要S = fnc文字数で作成そのまま(w摘要, (w支払摘要幅 * 2)).Trim
                    sqlstr &= "','" & fncSqlStr(w摘要S)
                Else
                    w摘要S = w摘要
                    sqlstr &= "','" & fncSqlStr(w摘要S)
                End If

                If LenB(w依頼者) > 14 Then
                    w依頼者S = fnc文字数で作成そのまま(w依頼者, 14).Trim
                    sqlstr &= "','" & fncSqlStr(w依頼者S)
                Else
                    w依頼者S = w依頼者
                    sqlstr &= "','" & fncSqlStr(w依頼者S)
                End If

                ' The balance starts at 0 with a padded '0' as its text, and the balance pass
                ' overwrites both. The final value is the source 会計管理 SEQ, which the balance pass
                ' compares against.
                sqlstr &= "',0"
                sqlstr &= ",'" & RightB(Space(10) & CDec(0).ToString("#,##0").Trim, 10)
                sqlstr &= "',"
                sqlstr &= wdb.pTable.Rows(ii)("SEQ") & ")"
                cm.CommandText = sqlstr
                cm.ExecuteNonQuery()
            Next
            '改ページ１
            sqlstr = "select * from wk日計表 order by SEQ"
            ' Second pass: walks a snapshot of the rows just written and, for each, inserts its
            ' continuation lines and any closing subtotal or total row.
            wdb = New clsDB(sqlstr)
            wdb.pConn = cn1
            wdb.read()
            Dim w節SEQ = 0
            Dim w項SEQ = 0

            Dim sh As Decimal = 0
            Dim sk As Decimal = 0
            Dim dt = wdb.pTable
            For ii = 0 To dt.Rows.Count - 1
                '当日最後のseq  請求人数の多い方の人数を計算
                sqlstr = "select max(SEQ) from wk日計表 where 年月日=#" & dt.Rows(ii)("年月日") & "#"
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn1
                wdb.read()
                w節SEQ = CInt(wdb.pTable.Rows(0)(0))
                '項最後のseq
                sqlstr = "select max(SEQ) from wk日計表 where 年月日=#" & dt.Rows(ii)("年月日") & "#"
                sqlstr &= " and 項='" & fncSqlStr(dt.Rows(ii)("項")) & "'"
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn1
                wdb.read()
                w項SEQ = CInt(wdb.pTable.Rows(0)(0))

                Dim strabc As String
                Dim 摘要, 摘要SS As String
                Dim 依頼者, 依頼者S, 依頼者SS As String
                Dim len摘要, len依頼者, table_lineMax As Integer
                strabc = dt.Rows(ii)("摘要").ToString
                摘要 = dt.Rows(ii)("摘要Ｓ").ToString
                ' Lines needed = ceiling of LenB over the width. For 支出, a 摘要 of 50 units gives 50
                ' \ 22 = 2 with remainder 6, so 3 lines.
                len摘要 = LenB(strabc) \ (w支払摘要幅 * 2)
                If (LenB(strabc) Mod (w支払摘要幅 * 2)) > 0 Then
                    len摘要 += 1
                End If

                依頼者S = dt.Rows(ii)("支払先").ToString
                依頼者 = dt.Rows(ii)("支払先Ｓ").ToString
                len依頼者 = LenB(依頼者S) \ 14
                If LenB(依頼者S) Mod 14 > 0 Then
                    len依頼者 += 1
                End If

                ' The record takes as many rows as its longer text needs.
                If len摘要 < len依頼者 Then
                    table_lineMax = len依頼者
                Else
                    table_lineMax = len摘要
                End If

                For zz = 0 To table_lineMax - 1
                    If zz > 0 Then
                        sqlstr = "insert into wk日計表 values("
                        sqlstr &= dt.Rows(ii)("年度")
                        sqlstr &= ",#" & dt.Rows(ii)("年月日")
                        sqlstr &= "#,'" & dt.Rows(ii)("会計名コード")
                        sqlstr &= "','" & fncSqlStr(dt.Rows(ii)("項"))
                        sqlstr &= "','','','','',0"
                        sqlstr &= "," & CLng(dt.Rows(ii)("SEQ")) + zz
                        sqlstr &= ",0"  'seqk
                        sqlstr &= ",0," '現計表印刷順
                        If zz = table_lineMax - 1 Then
                            sqlstr &= "1,'"
                        Else
                            sqlstr &= "0,'"
                        End If

                        ' 摘要 accumulates what has been printed so far. The next chunk starts after
                        ' its trimmed length, is cut to the line width and is appended, so the
                        ' following row continues from there.
                        If strabc.Length >= 摘要.Length Then
                            摘要SS = fnc文字数で作成そのまま(strabc.Substring(摘要.Trim.Length), (w支払摘要幅 * 2))
                            sqlstr &= "','" & fncSqlStr(摘要SS.Trim)
                            摘要 += 摘要SS
                        Else
                            sqlstr &= "','"
                        End If

                        If 依頼者S.Length >= 依頼者.Length Then
                            依頼者SS = fnc文字数で作成そのまま(依頼者S.Substring(依頼者.Trim.Length), 14)
                            sqlstr &= "','" & fncSqlStr(依頼者SS.Trim)
                            依頼者 += 依頼者SS
                        Else
                            sqlstr &= "','"
                        End If

                        sqlstr &= "'"
                        sqlstr &= ",0"
                        sqlstr &= ",'" & RightB(Space(10) & 0.ToString("#,##0").Trim, 10)
                        sqlstr &= "',"

                        sqlstr &= "0)"
                        cm.CommandText = sqlstr
                        cm.ExecuteNonQuery()
                    End If
                Next

                ' sh and sk both add each record's amount slot; sh is cleared after a subtotal row
                ' and sk after a total row.
                sh = sh + CDec(dt.Rows(ii)("支出額"))
                sk = sk + CDec(dt.Rows(ii)("支出額"))
                If w項SEQ = dt.Rows(ii)("SEQ") Then
                    sqlstr = "insert into wk日計表 values("
                    sqlstr &= dt.Rows(ii)("年度")
                    sqlstr &= ",#" & dt.Rows(ii)("年月日")
                    sqlstr &= "#,'"
                    sqlstr &= "','"
                    sqlstr &= "','','','　　　　　　小　計　','',0"
                    sqlstr &= "," & CLng(dt.Rows(ii)("SEQ")) + 8
                    sqlstr &= ",0"  'seqk
                    sqlstr &= ",0,2,'" & RightB(Space(10) & sh.ToString("#,##0").Trim, 10)
                    If pr収支 = "支出" Then
                        sqlstr &= "','　　　　　　小　計　','',"
                        sqlstr &= "0,'" & RightB(Space(10) & 0.ToString("#,##0").Trim, 10)
                        sqlstr &= "',"
                        sqlstr &= "0)"
                    Else
                        '収入
                        sqlstr &= "','　　　　　　　　　小　計　','',"
                        sqlstr &= "0,'" & RightB(Space(10) & 0.ToString("#,##0").Trim, 10)
                        sqlstr &= "',"
                        sqlstr &= "0)"
                    End If
                    cm.CommandText = sqlstr
                    cm.ExecuteNonQuery()
                    sh = 0
                End If

                ' After the day's last record comes a 合計 row at SEQ + 9, carrying the running sk.
                If w節SEQ = dt.Rows(ii)("SEQ") Then
                    sqlstr = "insert into wk日計表 values("
                    sqlstr &= dt.Rows(ii)("年度")
                    sqlstr &= ",#" & dt.Rows(ii)("年月日")
                    sqlstr &= "#,'"
                    sqlstr &= "','"
                    sqlstr &= "','','','　　　　　　合　計　','',0"
                    sqlstr &= "," & CLng(dt.Rows(ii)("SEQ")) + 9
                    sqlstr &= ",0"  'seqk
                    sqlstr &= ",0,2,'" & RightB(Space(10) & sk.ToString("#,##0").Trim, 10)
                    If pr収支 = "支出" Then
                        sqlstr &= "','　　　　　　合　計　','',"
                        sqlstr &= "0,'" & RightB(Space(10) & 0.ToString("#,##0").Trim, 10)
                        sqlstr &= "',"
                        sqlstr &= "0)"
                    Else
                        '収入
                        sqlstr &= "','　　　　　　　　　合　計　','',"
                        sqlstr &= "0,'" & RightB(Space(10) & 0.ToString("#,##0").Trim, 10)
                        sqlstr &= "',"
                        sqlstr &= "0)"
                    End If
                    cm.CommandText = sqlstr
                    cm.ExecuteNonQuery()
                    sk = 0
                End If

            Next


            '改ページ２
            Const w最大行 As Integer = 46
            ' Third pass numbers pages. GYO counts rows; when it reaches 46, or the row is the
            ' day's first, a new page starts at GYO 1. The first row opens PAGE 1, and rows 46,
            ' 91… open the next pages, giving 45 rows per page.
            Dim w行 As Integer = 0
            Dim w改ページ As Integer = 0

            sqlstr = "select SEQ,PAGE,GYO,LINE,項,年月日 from wk日計表 order by SEQ"
            wdb = New clsDB(sqlstr)
            wdb.pConn = cn1
            wdb.read()
            dt = wdb.pTable
            ' The count covers every row in the table, and Button1_Click previews this kind only
            ' when it is above zero.
            If pr収支 = "支出" Then
                wKensuSi = dt.Rows.Count
            Else
                wKensuSh = dt.Rows.Count
            End If
            For ii = 0 To dt.Rows.Count - 1
                '当日最後のseq  請求人数の多い方の人数を計算
                sqlstr = "select min(SEQ) from wk日計表 where 年月日=#" & dt.Rows(ii)("年月日") & "#"
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn1
                wdb.read()
                w節SEQ = CInt(wdb.pTable.Rows(0)(0))
                '当日項の最終
                sqlstr = "select max(SEQ) from wk日計表 where 年月日=#" & dt.Rows(ii)("年月日") & "#"
                sqlstr &= " and 項='" & fncSqlStr(dt.Rows(ii)("項")) & "'"
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn1
                wdb.read()
                w項SEQ = CInt(wdb.pTable.Rows(0)(0))

                w行 += 1
                If w行 = w最大行 OrElse w節SEQ = dt.Rows(ii)("SEQ") Then
                    w行 = 1
                    w改ページ += 1
                End If
                sqlstr = "update wk日計表 set PAGE=" & w改ページ & ",GYO=" & w行
                If w項SEQ = dt.Rows(ii)("SEQ") OrElse w行 = 45 Then
                    sqlstr &= ",LINE=2"
                Else
                    sqlstr &= ",LINE=" & dt.Rows(ii)("LINE")
                End If

                sqlstr &= " where SEQ=" & dt.Rows(ii)("SEQ")
                cm.CommandText = sqlstr
                cm.ExecuteNonQuery()
            Next

            ' Unchecked: each balance is recomputed from 会計管理 up to that record. Checked: balances
            ' run forward from the opening figures in wkZandakaArray.
            If chk登録順印刷.Checked = False Then
                '残高を入れる
                sqlstr = "select * from wk日計表 where SEQK>0 order by SEQ"
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn1
                wdb.read()
                dt = wdb.pTable
                For ii = 0 To dt.Rows.Count - 1
                    ' A 項 in a 同一通帳 group is balanced together with every member of its group; a 項
                    ' marked otherwise, or not listed, stands alone.
                    sqlstr = "select 同一通帳管理 from 同一通帳管理 where 項='" & fncSqlStr(dt.Rows(ii)("項")) & "'"
                    sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = cn
                    wdb.read()
                    If wdb.pTable.Rows.Count > 0 Then
                        If wdb.pTable.Rows(0)("同一通帳管理").ToString.IndexOf("同一通帳") > -1 Then
                            sqlstr = "select 項 from 同一通帳管理 where 同一通帳管理='" & fncSqlStr(wdb.pTable.Rows(0)("同一通帳管理").ToString) & "'"
                            sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = cn
                            wdb.read()
                            w項 = ""
                            For jj = 0 To wdb.pTable.Rows.Count - 1
                                If w項 <> "" Then
                                    w項 &= ","
                                End If
                                w項 &= "'" & fncSqlStr(wdb.pTable.Rows(jj)(0)) & "'"
                            Next
                        Else
                            w項 = "'" & fncSqlStr(dt.Rows(ii)("項").ToString) & "'"
                        End If
                    Else
                        w項 = "'" & fncSqlStr(dt.Rows(ii)("項").ToString) & "'"
                    End If
                    '残額をsqlにaddする
                    sqlstr = "select sum(収入額),sum(支出額) from 会計管理"
                    sqlstr &= " where (収支='支出' or 収支='収入')"
                    sqlstr &= " and 項 in (" & w項.Trim & ")"
                    sqlstr &= " and 西暦年度=" & mdl_nendo + mdl_西暦開始年
                    ' And binds tighter than Or, so this counts rows before the day plus rows on
                    ' the day whose 会計管理 SEQ is at most SEQK. With SEQK 57, that day's records up
                    ' to SEQ 57 count, giving the balance after this record.
                    sqlstr &= " and (年月日<#" & wHidukeS & "#"
                    sqlstr &= " or 年月日<=#" & wHidukeS & "#"
                    sqlstr &= " and SEQ<=" & dt.Rows(ii)("SEQK") & ")"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = cn
                    wdb.read()
                    If IsDBNull(wdb.pTable.Rows(0)(0)) Then
                        前月残高額 = 0
                    Else
                        前月残高額 = CDec(wdb.pTable.Rows(0)(0))
                    End If
                    If IsDBNull(wdb.pTable.Rows(0)(1)) Then
                        前月残高額Ｓ = 0
                    Else
                        前月残高額Ｓ = CDec(wdb.pTable.Rows(0)(1))
                    End If
                    sqlstr = "update wk日計表 set 通帳残額=" & 前月残高額 - 前月残高額Ｓ
                    sqlstr &= ",通帳残額Ｓ='" & RightB(Space(10) & CDec(前月残高額 - 前月残高額Ｓ).ToString("#,##0").Trim, 10)
                    sqlstr &= "' where SEQ=" & dt.Rows(ii)("SEQ")
                    cm.CommandText = sqlstr
                    cm.ExecuteNonQuery()
                Next


            Else
                '残高を入れる
                sqlstr = "select * from wk日計表 where SEQK>0 order by SEQ"
                wdb = New clsDB(sqlstr)
                wdb.pConn = cn1
                wdb.read()
                dt = wdb.pTable
                Dim w項名 As String = ""
                ' Running balance: each row is mapped to its key (the group name, or the 項 when
                ' 'しない' or unlisted). Income adds and expense subtracts the row's amount on that
                ' entry, and the new figure is written to the row.
                For ii = 0 To dt.Rows.Count - 1
                    For jj = 0 To wkZandakaArray.Count - 1


                        sqlstr = "select 同一通帳管理 from 同一通帳管理 where 項='" & fncSqlStr(dt.Rows(ii)("項")) & "'"
                        sqlstr &= " and 年度=" & mdl_nendo + mdl_西暦開始年
                        wdb = New clsDB(sqlstr)
                        wdb.pConn = cn
                        wdb.read()
                        If wdb.pTable.Rows.Count > 0 Then
                            If wdb.pTable.Rows(0)("同一通帳管理") = "しない" Then
                                w項名 = dt.Rows(ii)("項")
                            Else
                                w項名 = wdb.pTable.Rows(0)("同一通帳管理")
                            End If
                        Else
                            w項名 = dt.Rows(ii)("項")
                        End If

                        ' Exit For stops at the first matching entry, so each row changes one
                        ' entry. When nothing matches, the row gets the wZangaku left by an
                        ' earlier row.
                        If CType(wkZandakaArray(jj), wkZandaka).wk項 = w項名 Then
                            If pr収支 = "収入" Then
                                CType(wkZandakaArray(jj), wkZandaka).wk残高 += dt.Rows(ii)("支出額")
                            Else
                                CType(wkZandakaArray(jj), wkZandaka).wk残高 -= dt.Rows(ii)("支出額")
                            End If
                            wZangaku = CType(wkZandakaArray(jj), wkZandaka).wk残高
                            Exit For
                        End If
                    Next
                    sqlstr = "update wk日計表 set 通帳残額=" & wZangaku
                    sqlstr &= ",通帳残額Ｓ='" & RightB(Space(10) & wZangaku.ToString("#,##0").Trim, 10)
                    sqlstr &= "' where SEQ=" & dt.Rows(ii)("SEQ")
                    cm.CommandText = sqlstr
                    cm.ExecuteNonQuery()
                Next

            End If
        End Using
    End Sub
    ''' <summary>
    ''' Draws one page. It advances the shared counter a, reads the rows with that PAGE ordered by
    ''' GYO, and sets HasMorePages by checking whether PAGE a+1 exists. On the last page a returns
    ''' to 0, so printing or redrawing from the preview starts again at page 1.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim g As Graphics
        Dim pn1 As Pen
        Dim pn2 As New Pen(Color.White, 0.2)
        Dim fon上 As Font
        Dim fon日時 As Font
        Dim fon注 As Font
        Dim fon表題 As Font
        Dim ptn As Brush
        Dim 決裁欄() As String = {"", "", ""}
        Dim tpage As Long
        Dim ii As Integer = 0

        g = e.Graphics

        pn1 = New Pen(Color.Black, 0.2)

        ' Point sizes are converted to millimetres, for example 9 * 25.4 / 72 = 3.175 mm for the
        ' body font.
        fon上 = New Font("ＭＳ 明朝", 9 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        fon日時 = New Font("ＭＳ 明朝", 7 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        fon注 = New Font("ＭＳ 明朝", 8 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        fon表題 = New Font("ＭＳ 明朝", 10 * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
        ptn = Brushes.Black

        tpage = 0
        a += 1
        ' cn1 reads the main database for approver names, and cn reads the local work table.
        Using cn1 As New OleDbConnection, cn As New OleDbConnection
            cn1.ConnectionString = mdl_conn
            cn.ConnectionString = mdl_connLocal
            '読込開始
            sqlstr = "select * from wk日計表 where PAGE=" & a & " order by PAGE,GYO"
            wdb = New clsDB(sqlstr)
            wdb.pConn = cn
            wdb.read()
            dt = wdb.pTable
            tpage = a
            sqlstr = "select * from wk日計表 where PAGE=" & a + 1 & " order by PAGE,GYO"
            wdb = New clsDB(sqlstr)
            wdb.pConn = cn
            wdb.read()
            If wdb.pTable.Rows.Count = 0 Then
                e.HasMorePages = False
                a = 0
            Else
                e.HasMorePages = True
            End If
            '決裁欄
            If wflg収支区分 = "収入" Then
                ' 区分 5 is read for 収入 and 6 for 支出. The first row's columns 1 to 3 fill the three
                ' approval boxes from left to right; only that row is used.
                sqlstr = "select * from 書式決裁者マスタ where 区分=5"
            ElseIf wflg収支区分 = "支出" Then
                sqlstr = "select * from 書式決裁者マスタ where 区分=6"
            End If
            wdb = New clsDB(sqlstr)
            wdb.pConn = cn1
            wdb.read()
            For ii = 0 To 2
                決裁欄(ii) = wdb.pTable.Rows(0)(ii + 1)
            Next
        End Using

        '１ミリメートルの線　
        ' Millimetres as world units: under PageUnit Millimeter Mono's GDI+ places text in pixels (in the
        ' preview) or points (in print). The fonts are sized in world units (points * 25.4 / 72) for the same reason.
        Dim dpi As Single = If(PrintDocument1.PrintController.IsPreview, g.DpiX, 72)
        ' At 96 dpi in preview, one unit becomes 96 / 25.4 ≈ 3.78 pixels; in print, 72 / 25.4 ≈
        ' 2.83 points. Both resolve to 1 mm.
        g.PageUnit = If(PrintDocument1.PrintController.IsPreview, GraphicsUnit.Pixel, GraphicsUnit.Point)
        g.ScaleTransform(dpi / 25.4F, dpi / 25.4F)
        Dim font日計表 As New Font("ＭＳ 明朝", 20 * 25.4F / 72, FontStyle.Bold, GraphicsUnit.World)


        'タイトル
        Dim gyo_top As Integer = 40
        ' Layout in mm: the header band runs from 40 to 45 and each data row is 5 high, so row
        ' index ii spans 40 + 5*(ii+1) to 40 + 5*(ii+2), and the 45th row ends at 270. mdl_Yohaku
        ' shifts the whole table, whose right edge sits 185 mm from its left edge.
        Dim margin_left As Integer = 10 + mdl_Yohaku
        Dim gyo_space As Integer = 5
        Dim margin_right As Integer = 195 + mdl_Yohaku
        Dim hs As System.Drawing.Drawing2D.HatchStyle = CType(System.Enum.Parse(GetType(System.Drawing.Drawing2D.HatchStyle), "Percent30"), System.Drawing.Drawing2D.HatchStyle)
        Dim hb As New System.Drawing.Drawing2D.HatchBrush(hs, Color.LightGray, Color.White) 'ハッチブラシ
        Dim myRec As New Rectangle(0, 0, 10, 10)
        Dim hs2 As System.Drawing.Drawing2D.HatchStyle = CType(System.Enum.Parse(GetType(System.Drawing.Drawing2D.HatchStyle), "Percent75"), System.Drawing.Drawing2D.HatchStyle)
        Dim hb2 As New System.Drawing.Drawing2D.HatchBrush(hs2, Color.LightGray, Color.White) 'ハッチブラシ
        If wflg収支区分 = "支出" Then
            g.DrawString("支　出　日　計　表", font日計表, ptn, margin_left + 50, 10)
        Else
            '収入
            g.DrawString("収　入　日　計　表", font日計表, ptn, margin_left + 50, 10)
        End If
        g.DrawString("Page : " & RightB(Space(4) & tpage.ToString, 4), fon上, Brushes.Black, margin_left + 163, 11)
        '決裁欄
        g.DrawLine(pn1, margin_left + 140, 15, margin_right, 15)  '上
        ' Approval block: a box from margin_left+140 to the right edge, 15 to 38 mm high, with a
        ' name row ending at 23 and three 15 mm columns.
        g.DrawLine(pn1, margin_left + 140, 38, margin_right, 38) '下
        g.DrawLine(pn1, margin_left + 140, 23, margin_right, 23) '内
        g.DrawLine(pn1, margin_left + 140, 15, margin_left + 140, 38)  '左
        g.DrawLine(pn1, margin_left + 140 + 15, 15, margin_left + 140 + 15, 38)
        g.DrawLine(pn1, margin_left + 140 + 15 + 15, 15, margin_left + 140 + 15 + 15, 38)
        g.DrawLine(pn1, margin_right, 15, margin_right, 38) '右
        g.DrawString(決裁欄(0), fon注, ptn, margin_left + 140, 18)
        g.DrawString(決裁欄(1), fon注, ptn, margin_left + 140 + 15, 18)
        g.DrawString(決裁欄(2), fon注, ptn, margin_left + 140 + 15 + 15, 18)


        '項目枠
        '項目名
        If wflg収支区分 = "支出" Then
            g.DrawString("会計名(項)", fon上, ptn, margin_left + 6, gyo_top + 1)
            g.DrawString("科目名(目)", fon上, ptn, margin_left + 34, gyo_top + 1)
            g.DrawString("費目名(節)", fon上, ptn, margin_left + 62, gyo_top + 1)
            g.DrawString("　　　摘　　　　要　　　", fon上, ptn, margin_left + 84, gyo_top + 1)
            g.DrawString("支払先", fon上, ptn, margin_left + 131, gyo_top + 1)
            g.DrawString("　　支出額", fon上, ptn, margin_left + 146, gyo_top + 1)
            g.DrawString("　通帳残額", fon上, ptn, margin_left + 166, gyo_top + 1)
        Else
            g.DrawString("会計名(項)", fon上, ptn, margin_left + 6, gyo_top + 1)

            g.DrawString("科目名(目)", fon上, ptn, margin_left + 36, gyo_top + 1)
            g.DrawString("費目名(節)", fon上, ptn, margin_left + 66, gyo_top + 1)
            g.DrawString("　　　　　　摘　　　　　要　　　　　　", fon上, ptn, margin_left + 85, gyo_top + 1)
            g.DrawString("　　収入額", fon上, ptn, margin_left + 139, gyo_top + 1)
            g.DrawString("　通帳残額", fon上, ptn, margin_left + 163, gyo_top + 1)
        End If

        g.DrawLine(pn1, margin_left, gyo_top, margin_right, gyo_top) '上線
        g.DrawLine(pn1, margin_left, gyo_top + gyo_space, margin_right, gyo_top + gyo_space)


        Dim w会計名 As String = ""
        Dim w項 As String = ""
        Dim w目 As String = ""
        Dim w節 As String = ""
        ' Rows ending in 8 (subtotals) get the lighter Percent30 hatch and a rule above; rows
        ' ending in 9 (totals) get the denser Percent75. Source rows end in 0 and continuation
        ' lines take the digits just above, so they stay unshaded.
        For ii = 0 To dt.Rows.Count - 1
            '日付印刷
            g.DrawString(mdl_gengo & txt年.Text & "年" & RightB("  " & CInt(txt月.Text).ToString("#"), 2) & "月" & RightB("  " & CInt(txt日.Text).ToString("#"), 2) & "日分", fon上, ptn, margin_left + 0, gyo_top - 4)

            '降順作成の帰りは白縞を作成
            If RightB(dt.Rows(ii)("SEQ").ToString, 1) = "8" Then
                myRec = New Rectangle(margin_left, gyo_top + gyo_space * (ii + 1), margin_right - margin_left, gyo_space)
                g.FillRectangle(hb, myRec)
                g.DrawLine(pn1, margin_left, gyo_top + gyo_space * (ii + 1), margin_right, gyo_top + gyo_space * (ii + 1)) '下線 20030316
            End If
            If RightB(dt.Rows(ii)("SEQ").ToString, 1) = "9" Then
                myRec = New Rectangle(margin_left, gyo_top + gyo_space * (ii + 1), margin_right - margin_left, gyo_space)
                g.FillRectangle(hb2, myRec)
                g.DrawLine(pn1, margin_left, gyo_top + gyo_space * (ii + 1), margin_right, gyo_top + gyo_space * (ii + 1)) '下線 20030316
            End If
            ' 項 is printed only when it differs from the previous row's on this page, so a run
            ' shows its name once. Subtotal rows carry an empty 項 and neither print nor reset the
            ' remembered name; w会計名 is local, so each page repeats its first name.
            If IsDBNull(dt.Rows(ii)("項")) = False Then

                If dt.Rows(ii)("項") <> "" Then
                    ' Names are cut to 10 characters, and any over 8 use a smaller font (7 pt for
                    ' 支出, 8 pt for 収入) so they fit their column.
                    If dt.Rows(ii)("項").ToString.Length > 10 Then
                        w項 = dt.Rows(ii)("項").ToString.Substring(0, 10)
                    Else
                        w項 = dt.Rows(ii)("項")
                    End If
                    '項データ
                    If w会計名 <> dt.Rows(ii)("項") Then
                        '会計項
                        If wflg収支区分 = "支出" Then
                            If dt.Rows(ii)("項").ToString.Length > 8 Then
                                g.DrawString(fncNullSP(w項), fon日時, ptn, margin_left + 0, gyo_top + gyo_space * (ii + 1) + 1)
                            Else
                                g.DrawString(fncNullSP(w項), fon上, ptn, margin_left + 0, gyo_top + gyo_space * (ii + 1) + 1)
                            End If
                        Else
                            If dt.Rows(ii)("項").ToString.Length > 8 Then
                                g.DrawString(fncNullSP(w項), fon注, ptn, margin_left + 0, gyo_top + gyo_space * (ii + 1) + 1)
                            Else
                                g.DrawString(fncNullSP(w項), fon上, ptn, margin_left + 0, gyo_top + gyo_space * (ii + 1) + 1)
                            End If
                        End If

                    End If
                    w会計名 = dt.Rows(ii)("項")
                End If
            End If


            '目データ
            If IsDBNull(dt.Rows(ii)("目")) = False Then
                If dt.Rows(ii)("目").ToString.Length > 10 Then
                    w目 = dt.Rows(ii)("目").ToString.Substring(0, 10)
                Else
                    w目 = dt.Rows(ii)("目")
                End If
                If wflg収支区分 = "支出" Then
                    If dt.Rows(ii)("目").ToString.Length > 8 Then
                        g.DrawString(fncNullSP(w目), fon日時, ptn, margin_left + 28, gyo_top + gyo_space * (ii + 1) + 1)
                    Else
                        g.DrawString(fncNullSP(w目), fon上, ptn, margin_left + 28, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                Else
                    If dt.Rows(ii)("目").ToString.Length > 8 Then
                        g.DrawString(fncNullSP(w目), fon注, ptn, margin_left + 30, gyo_top + gyo_space * (ii + 1) + 1)
                    Else
                        g.DrawString(fncNullSP(w目), fon上, ptn, margin_left + 30, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                End If
            End If


            '節データ
            If IsDBNull(dt.Rows(ii)("節")) = False Then
                '節名称
                If dt.Rows(ii)("節").ToString.Length > 10 Then
                    w節 = dt.Rows(ii)("節").ToString.Substring(0, 10)
                Else
                    w節 = dt.Rows(ii)("節")
                End If
                If wflg収支区分 = "支出" Then
                    If dt.Rows(ii)("節").ToString.Length > 8 Then
                        g.DrawString(fncNullSP(w節), fon日時, ptn, margin_left + 56, gyo_top + gyo_space * (ii + 1) + 1)
                    Else
                        g.DrawString(fncNullSP(w節), fon上, ptn, margin_left + 56, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                Else
                    If dt.Rows(ii)("節").ToString.Length > 8 Then
                        g.DrawString(fncNullSP(w節), fon注, ptn, margin_left + 60, gyo_top + gyo_space * (ii + 1) + 1)
                    Else
                        g.DrawString(fncNullSP(w節), fon上, ptn, margin_left + 60, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                End If
            End If

            '摘要
            If IsDBNull(dt.Rows(ii)("摘要Ｓ")) = False Then
                If wflg収支区分 = "支出" Then
                    g.DrawString(fncNullSP(dt.Rows(ii)("摘要Ｓ")), fon表題, ptn, margin_left + 84, gyo_top + gyo_space * (ii + 1) + 1)
                Else
                    g.DrawString(fncNullSP(dt.Rows(ii)("摘要Ｓ")), fon表題, ptn, margin_left + 90, gyo_top + gyo_space * (ii + 1) + 1)
                End If
            End If

            '支払先
            If wflg収支区分 = "支出" Then
                If IsDBNull(dt.Rows(ii)("支払先Ｓ")) = False Then
                    ' A 支払先Ｓ of '0' is drawn as blank.
                    If fncNullSP(dt.Rows(ii)("支払先Ｓ")) = "0" Then
                        g.DrawString("", fon上, ptn, margin_left + 125, gyo_top + gyo_space * (ii + 1) + 1)

                    Else
                        g.DrawString(fncNullSP(dt.Rows(ii)("支払先Ｓ")), fon上, ptn, margin_left + 125, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                End If

                If IsDBNull(dt.Rows(ii)("支出額Ｓ")) = False Then
                    '支出額
                    g.DrawString(dt.Rows(ii)("支出額Ｓ"), fon上, ptn, margin_left + 148, gyo_top + gyo_space * (ii + 1) + 1)
                    '通帳残額
                    '前月残高（残額Ｓ）
                    If dt.Rows(ii)("SEQK") > 0 Then
                        ' Only rows with a positive SEQK show the bankbook balance.
                        g.DrawString(dt.Rows(ii)("通帳残額Ｓ"), fon上, ptn, margin_left + 168, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                End If
            Else
                '収入
                If IsDBNull(dt.Rows(ii)("支出額Ｓ")) = False Then
                    '支出額
                    g.DrawString(dt.Rows(ii)("支出額Ｓ"), fon上, ptn, margin_left + 143, gyo_top + gyo_space * (ii + 1) + 1)
                    '通帳残額
                    '前月残高（残額Ｓ）
                    If dt.Rows(ii)("SEQK") > 0 Then
                        g.DrawString(dt.Rows(ii)("通帳残額Ｓ"), fon上, ptn, margin_left + 167, gyo_top + gyo_space * (ii + 1) + 1)
                    End If
                End If
            End If

            '中ヒケ１（目）
            '次も目なら
            If dt.Rows(ii)("LINE") = 1 Then
                '次行は目
                If wflg収支区分 = "支出" Then
                    g.DrawLine(pn1, margin_left + 28, gyo_top + gyo_space * (ii + 2), margin_right, gyo_top + gyo_space * (ii + 2))
                Else
                    g.DrawLine(pn1, margin_left + 30, gyo_top + gyo_space * (ii + 2), margin_right, gyo_top + gyo_space * (ii + 2))
                End If
                '線を引いた次の行ならば
            ElseIf dt.Rows(ii)("LINE") = 2 Or dt.Rows(ii)("GYO") = 45 Then
                g.DrawLine(pn1, margin_left, gyo_top + gyo_space * (ii + 2), margin_right, gyo_top + gyo_space * (ii + 2))
            End If

        Next

        ' After the loop, ii is one past the last index, i.e. the row count, so the column lines
        ' stop at 40 + 5*(count+1), the bottom of the last row. An empty page leaves ii at 0, and
        ' the lines cover only the header band.
        If wflg収支区分 = "支出" Then
            g.DrawLine(pn1, margin_left, gyo_top, margin_left, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 28, gyo_top, margin_left + 28, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 56, gyo_top, margin_left + 56, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 84, gyo_top, margin_left + 84, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 125, gyo_top, margin_left + 125, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 148, gyo_top, margin_left + 148, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 166, gyo_top, margin_left + 166, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 185, gyo_top, margin_left + 185, gyo_top + gyo_space * (ii + 1))
        Else
            g.DrawLine(pn1, margin_left, gyo_top, margin_left, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 30, gyo_top, margin_left + 30, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 60, gyo_top, margin_left + 60, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 90, gyo_top, margin_left + 90, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 142, gyo_top, margin_left + 142, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 161, gyo_top, margin_left + 161, gyo_top + gyo_space * (ii + 1))
            g.DrawLine(pn1, margin_left + 185, gyo_top, margin_left + 185, gyo_top + gyo_space * (ii + 1))

        End If

        pn1.Dispose()
        pn2.Dispose()
        fon上.Dispose()
        fon日時.Dispose()
        fon注.Dispose()
        fon表題.Dispose()
        font日計表.Dispose()
        hb.Dispose()
        hb2.Dispose()

        g.Dispose()

    End Sub
    ''' <summary>
    ''' Returns the text unchanged unless IsDBNull reports DBNull, in which case an empty string is
    ''' drawn.
    ''' </summary>
    Function fncNullSP(ByVal a As String) As String
        If IsDBNull(a) Then
            fncNullSP = ""
        Else
            fncNullSP = a
        End If
    End Function

    ''' <summary>
    ''' Makes a value fit inside a quoted SQL literal by doubling single quotes, so it's becomes
    ''' it''s; Nothing and DBNull give an empty string.
    ''' </summary>
    Private Function fncSqlStr(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return value.ToString.Replace("'", "''")
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first assignments are overwritten a few lines later. The form ends with txt年 set to the
    ''' current year minus mdl_西暦開始年, month and day empty, and 登録順印刷 checked, which selects the
    ''' running-balance mode in subDataMk.
    ''' </summary>
    Private Sub frmPrnNikkei_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '日付初期設定
        txt月.Text = Today.Month
        txt日.Text = Today.Day
        If txt月.Text >= "1" And txt月.Text <= "3" Then
            txt年.Text = mdl_nendo + 1
        Else
            txt年.Text = mdl_nendo
        End If

        txt年.Text = Today.Year - mdl_西暦開始年
        txt月.Text = ""
        txt日.Text = ""
        chk登録順印刷.Checked = False
        chk登録順印刷.Checked = True

    End Sub

    ''' <summary>
    ''' Despite its name, this handles only the month and day boxes; it selects their whole text on
    ''' entry so that typing replaces it.
    ''' </summary>
    Private Sub txt年_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt日.Enter, txt月.Enter
        DirectCast(sender, TextBoxEx).SelectAll()
    End Sub
    ''' <summary>
    ''' Focus moving to Button2 returns early; no other path here cancels validation.
    ''' </summary>
    Private Sub txt年_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt月.Validating, txt日.Validating

        If Me.ActiveControl.Name = "Button2" Then
            Exit Sub
        End If
    End Sub

    Private Sub chk登録順印刷_CheckedChanged(sender As Object, e As EventArgs) Handles chk登録順印刷.CheckedChanged

    End Sub
End Class
