''' <summary>
''' Builds a budget ledger for one year, one 収支 kind, one 項 and optionally one 節 in the local work
''' table wk予算整理簿, then opens frmYosanSeiriBoChk on it. Form load fills the 会計名 and 収支 lists, and
''' any change to either refills the 費目名 list through sub費目表示. Button1 packs the choices into a Wflg
''' and calls subData作成. That method works in three passes: it copies matching 会計管理 rows with a
''' running balance, adds month subtotal and cumulative rows, then numbers every row into pages. The
''' final row count comes back through the ByRef Wflg and decides whether the check form opens.
''' </summary>
Public Class frmYosanSeiriBo
    Dim a As Integer
    Dim dt As DataTable
    Dim sqlstr As String
    ''' <summary>
    ''' Holds whichever clsDB query ran last; every method overwrites it, so its pTable is only
    ''' valid until the next query is built.
    ''' </summary>
    Dim wdb As clsDB
    Dim wflg収支区分 As String
    Dim wKensuSi As Integer = 0
    Dim wKensuSh As Integer = 0
    Dim wHidukeS As Date
    Dim wHidukeE As Date
    Dim strWhere As String = ""


    ''' <summary>
    ''' Carries the chosen conditions into subData作成 and, because it is passed ByRef, brings the
    ''' ledger row count back in KensuSi.
    ''' </summary>
    Private Structure Wflg
        Dim 年度 As Integer
        Dim 収支区分 As String
        Dim 会計名 As String
        Dim 費目名 As String
        Dim KensuSi As Integer
        Dim KensuSh As Integer
        Dim HidukeS As Date
        Dim HidukeE As Date
        Sub setclear()
            年度 = Nothing
            収支区分 = ""
            会計名 = ""
            費目名 = ""
            KensuSi = Nothing
            KensuSh = Nothing
            HidukeS = ""
            HidukeE = ""
        End Sub
    End Structure

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim pr収支 As Wflg '年度別の予算額、支出額を取得する
        pr収支.年度 = mdl_nendo
        pr収支.収支区分 = Me.cmb収支.Text.Trim
        pr収支.会計名 = Me.cmb会計名.Text.Trim
        pr収支.費目名 = Me.cmb費目名.Text.Trim
        pr収支.KensuSi = 0
        pr収支.KensuSh = 0
        pr収支.HidukeS = mdl_dateStart
        pr収支.HidukeE = mdl_dateEnd
        Cursor.Current = Cursors.WaitCursor
        '-------------------------------------------ここで作成する
        Call subData作成(pr収支)
        Cursor.Current = Cursors.Default
        ' KensuSi is the row count of the finished work table, so zero means no matching 会計管理 row
        ' had a nonzero amount.
        If pr収支.KensuSi > 0 Then
            ' This form is closed before the check form is shown modally; the 収支 text goes in
            ' prKaikeiKbn and the 会計名 in prName.
            Me.Close()
            Dim frmyosanchk = New frmYosanSeiriBoChk
            frmyosanchk.prKaikeiKbn = Me.cmb収支.Text
            frmyosanchk.prName = pr収支.会計名
            frmyosanchk.ShowDialog()
        Else
            MessageBox.Show("該当データはありません。", "確認")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds wk予算整理簿 from scratch for the conditions in pr収支 and sets pr収支.KensuSi to the number
    ''' of rows left in it.
    ''' </summary>
    Private Sub subData作成(ByRef pr収支 As Wflg)
        Using cnA As New OleDb.OleDbConnection
            Using com1 As New OleDb.OleDbCommand
                ' cnA reads the source data through mdl_conn, while cn holds the work table
                ' through mdl_connLocal; every insert and update goes through com1 on cn.
                Using cn As New OleDb.OleDbConnection

                    cnA.ConnectionString = mdl_conn
                    cnA.Open()
                    cn.ConnectionString = mdl_connLocal
                    cn.Open()
                    'ワークテーブルにデータを作成
                    sqlstr = "delete from wk予算整理簿" '一応全部削除する
                    com1.Connection = cn
                    com1.CommandText = sqlstr
                    com1.ExecuteNonQuery()

                    Dim Seq As Long
                    Dim sandan As Decimal
                    '************************************************************************************************
                    sqlstr = "select * from 会計管理"

                    sqlstr &= " where (収支 like '%" & pr収支.収支区分.Replace("'", "''") & "%')"
                    sqlstr &= " and 項='" & pr収支.会計名.Trim.Replace("'", "''") & "'"

                    ' Index 0 of cmb費目名 is the すべて entry added by sub費目表示, so the 節 filter applies
                    ' only when a real 節 is picked.
                    If Me.cmb費目名.SelectedIndex > 0 Then
                        sqlstr &= " and 節='" & pr収支.費目名.Trim.Replace("'", "''") & "'"
                    End If
                    ' The year compared with 西暦年度 is mdl_nendo plus mdl_西暦開始年, the same sum used
                    ' by the list queries.
                    sqlstr &= " and 西暦年度=" & CStr(mdl_nendo + mdl_西暦開始年)
                    ' Rows must arrive grouped by 会計名コード and dated in order, because the running
                    ' balance below restarts whenever the code changes.
                    sqlstr &= " order by 会計名コード,年月日,SEQ"

                    wdb = New clsDB(sqlstr)
                    wdb.pConn = cnA
                    wdb.read()

                    Seq = 0 'SEQの設定
                    sandan = 0
                    Dim wkaicode As String = ""
                    For I As Integer = 0 To wdb.pTable.Rows.Count - 1
                        ' Numbers step by 10 (10, 20, 30…) so that the subtotal rows can later
                        ' take SEQ+7 and SEQ+9 between two data rows. A row that is skipped at the
                        ' insert still uses up its number.
                        Seq += 10
                        ' The balance restarts at each new 会計名コード; on the first row wkaicode is
                        ' still empty, so the branch is taken with sandan already zero.
                        If wkaicode <> wdb.pTable.Rows(I)("会計名コード") Then
                            sandan = 0
                        End If
                        If pr収支.収支区分 = "収入" Then
                            ' Example: a budget row of 100000 with no income gives a balance of
                            ' 100000. A following row with 0 budget and 30000 received brings it
                            ' to 70000.
                            sandan += CDec(wdb.pTable.Rows(I)("予算額")) - CDec(wdb.pTable.Rows(I)("収入額"))
                        Else
                            sandan += CDec(wdb.pTable.Rows(I)("予算額")) - CDec(wdb.pTable.Rows(I)("支出額"))

                        End If

                        ' Values are listed in the work table's column order: year, date, code, 項,
                        ' 目, 節, full 摘要, budget, actual, balance, SEQ, three constants, then the
                        ' printable text columns.
                        sqlstr = "insert into wk予算整理簿 values(" & wdb.pTable.Rows(I)("年度")
                        sqlstr &= ",#" & wdb.pTable.Rows(I)("年月日") & "#,'" & wdb.pTable.Rows(I)("会計名コード")
                        sqlstr &= "','" & wdb.pTable.Rows(I)("項").ToString.Replace("'", "''") & "','" & wdb.pTable.Rows(I)("目").ToString.Replace("'", "''") & "','" & wdb.pTable.Rows(I)("節").ToString.Replace("'", "''")
                        sqlstr &= "','" & wdb.pTable.Rows(I)("摘要").ToString.Replace("'", "''")
                        If pr収支.収支区分 = "収入" Then
                            sqlstr &= "'," & CDec(wdb.pTable.Rows(I)("予算額")) & "," & CDec(wdb.pTable.Rows(I)("収入額"))
                        Else
                            sqlstr &= "'," & CDec(wdb.pTable.Rows(I)("予算額")) & "," & CDec(wdb.pTable.Rows(I)("支出額"))
                        End If
                        sqlstr &= "," & sandan & "," & Seq
                        sqlstr &= ",0,0,2"

                        ' Amounts are written twice, as numbers and as text padded with ten spaces
                        ' and cut to 10 by RightB. With the "#,###" format a zero amount becomes
                        ' an empty string rather than "0".
                        sqlstr &= ",'" & RightB(Space(10) & CDec(wdb.pTable.Rows(I)("予算額")).ToString("#,###").Trim, 10)
                        If pr収支.収支区分 = "収入" Then
                            sqlstr &= "','" & RightB(Space(10) & CDec(wdb.pTable.Rows(I)("収入額")).ToString("#,###").Trim, 10)
                        Else
                            sqlstr &= "','" & RightB(Space(10) & CDec(wdb.pTable.Rows(I)("支出額")).ToString("#,###").Trim, 10)

                        End If

                        sqlstr &= "','" & RightB(Space(10) & sandan.ToString("#,###").Trim, 10)
                        ' The text column keeps only the first 17 characters of 摘要; the full value
                        ' was already stored in the earlier 摘要 column.
                        If wdb.pTable.Rows(I)("摘要").ToString.Trim.Length > 17 Then
                            sqlstr &= "','" & wdb.pTable.Rows(I)("摘要").ToString.Trim.Substring(0, 17).Replace("'", "''")
                        Else
                            sqlstr &= "','" & wdb.pTable.Rows(I)("摘要").ToString.Trim.Replace("'", "''")
                        End If
                        sqlstr &= "','" & wdb.pTable.Rows(I)("年")
                        sqlstr &= "','" & wdb.pTable.Rows(I)("月")
                        sqlstr &= "','" & wdb.pTable.Rows(I)("日")
                        sqlstr &= "','" & RightB(Space(7) & CDec(wdb.pTable.Rows(I)("SEQ")).ToString("#").Trim, 7) & "')"
                        com1.CommandText = sqlstr
                        ' The row is inserted only if its budget, income or expense is nonzero.
                        ' The balance and SEQ still advance for rows that are not inserted.
                        If CDec(wdb.pTable.Rows(I)("予算額")) <> 0 OrElse CDec(wdb.pTable.Rows(I)("収入額")) <> 0 OrElse CDec(wdb.pTable.Rows(I)("支出額")) <> 0 Then
                            com1.ExecuteNonQuery()
                        End If
                        wkaicode = wdb.pTable.Rows(I)("会計名コード")
                    Next
                    '************************************************************************************************
                    sqlstr = "select * from wk予算整理簿 order by SEQ"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = cn
                    wdb.read()
                    Dim wMaxSEQ As Integer '最大SEQ
                    '---------------------------------------------------------------------------------------------------
                    '小計、各月計、累計を作る
                    '---------------------------------------------------------------------------------------------------
                    wMaxSEQ = 0
                    Dim wgokei As Decimal
                    Dim wgokeiTotal As Decimal
                    Dim wuke As Decimal
                    Dim wukeTotal As Decimal
                    wgokei = 0
                    wgokeiTotal = 0
                    wuke = 0
                    wukeTotal = 0
                    Dim wkaicodestr As String
                    Dim wtukiSeq As Integer

                    ' With evaluates wdb.pTable once, so the loop keeps walking this first
                    ' snapshot even though wdb is reassigned inside it. The subtotal rows inserted
                    ' during the loop are therefore never visited.
                    With wdb.pTable
                        For I As Integer = 0 To .Rows.Count - 1
                            wkaicodestr = .Rows(I)("会計名コード")

                            ' wtukiSeq is the highest SEQ in this row's year, month and 会計名コード,
                            ' which marks the row after which that month's subtotal goes.
                            sqlstr = "select max(SEQ) from wk予算整理簿 where MONTH(年月日)=" & CDate(.Rows(I)("年月日")).Month
                            sqlstr &= " and YEAR(年月日)=" & CDate(.Rows(I)("年月日")).Year
                            sqlstr &= " and 会計名コード='" & wkaicodestr & "'"
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = cn
                            wdb.read()
                            wtukiSeq = wdb.pTable.Rows(0).Item(0)

                            ' wMaxSEQ is the last SEQ of this 会計名コード; the current row always
                            ' exists in the table, so max never comes back empty here.
                            sqlstr = "select max(SEQ) from wk予算整理簿"
                            sqlstr &= " where 会計名コード='" & wkaicodestr & "'"
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = cn
                            wdb.read()
                            wMaxSEQ = wdb.pTable.Rows(0).Item(0)

                            ' In the work table, 収入予定額 and 収入額 hold the budget and the actual
                            ' amount inserted above, for expenses as well as income. The first
                            ' pair of sums is per month, the second is cumulative.
                            wgokei += CDec(.Rows(I)("収入予定額")) '本日の日計
                            wgokeiTotal += CDec(.Rows(I)("収入予定額")) '今月の月計
                            wuke += CDec(.Rows(I)("収入額")) '本日の日計
                            wukeTotal += CDec(.Rows(I)("収入額")) '今月の月計
                            '----------------------------------------------------------------------
                            '行に小計や累計を入れる部分
                            '----------------------------------------------------------------------'===============================================================小計
                            If wtukiSeq = .Rows(I)("SEQ") Then
                                Dim tuki As Integer = .Rows(I)("月")
                                Dim mm As String
                                mm = StrConv(RightB("  " & tuki.ToString, 2), VbStrConv.Wide)

                                sqlstr = "insert into wk予算整理簿 values(" & .Rows(I)("年度")
                                sqlstr &= ",#" & .Rows(I)("年月日") & "#,'" & .Rows(I)("会計名コード")
                                sqlstr &= "','" '　項目
                                ' SEQ+7 places the subtotal right after its month's last row and
                                ' before the next data row, which is at least SEQ+10.
                                sqlstr &= "','" & "','" & "','　　　　　（小　計）" & "',0,0,0," & CLng(.Rows(I)("SEQ")) + 7 & ",0,0,2"
                                sqlstr &= ",'" & RightB(Space(10) & wgokei.ToString("#,##0").Trim, 10)
                                sqlstr &= "','" & RightB(Space(10) & wuke.ToString("#,##0").Trim, 10)
                                sqlstr &= "','" & RightB(Space(10) & CInt(0).ToString("#,###").Trim, 10)
                                sqlstr &= "','　　　　　　　（" & mm & "月分　計）"
                                sqlstr &= "','" & .Rows(I)("年") & "','" & .Rows(I)("月") & "','" & .Rows(I)("日") & "','')"
                                com1.CommandText = sqlstr
                                com1.ExecuteNonQuery() '小計行

                                ' Only the month sums restart; the cumulative sums go on into the
                                ' next month of the same code.
                                wgokei = 0 '見出金額のゼロクリア
                                wuke = 0
                                sqlstr = "insert into wk予算整理簿 values(" & .Rows(I)("年度")
                                sqlstr &= ",#" & .Rows(I)("年月日") & "#,'" & .Rows(I)("会計名コード")
                                sqlstr &= "','" '　項目
                                ' SEQ+9 puts the cumulative row directly after the subtotal row
                                ' and still ahead of the next data row.
                                sqlstr &= "','" & "','" & "','　　　　　（累　計）" & "',0,0,0," & CLng(.Rows(I)("SEQ")) + 9 & ",0,0,2"
                                sqlstr &= ",'" & RightB(Space(10) & wgokeiTotal.ToString("#,##0").Trim, 10)
                                sqlstr &= "','" & RightB(Space(10) & wukeTotal.ToString("#,##0").Trim, 10)
                                ' The third amount on the cumulative row is the cumulative budget
                                ' minus the cumulative actual.
                                sqlstr &= "','" & RightB(Space(10) & (wgokeiTotal - wukeTotal).ToString("#,##0").Trim, 10)
                                sqlstr &= "','　　　　　　　　　　（累　計）"
                                sqlstr &= "','" & .Rows(I)("年") & "','" & .Rows(I)("月") & "','" & .Rows(I)("日") & "','')"
                                com1.CommandText = sqlstr
                                com1.ExecuteNonQuery()
                            End If
                            '----------------------------------------------------------------------'===============================================================累計
                            If wMaxSEQ = .Rows(I)("SEQ") Then
                                wgokeiTotal = 0
                                wukeTotal = 0

                            End If
                        Next
                    End With
                    '---------------------------------------------------------------------------------------------------
                    'ここからNO、PAGE、LINEを入れる処理
                    '---------------------------------------------------------------------------------------------------
                    Dim wPage As Integer
                    Dim wLine As Integer
                    ' A page holds at most 40 lines.
                    Dim wページ数 As Integer = 40
                    wLine = 0 '行計
                    wPage = 0
                    '集計をとる対象は会計名ごと（単純に項ごと）
                    sqlstr = "select SEQ,PAGE,GYO,LINE,会計名コード,年月日 from wk予算整理簿 order by SEQ"
                    wdb = New clsDB(sqlstr)
                    wdb.pConn = cn
                    wdb.read()

                    With wdb.pTable
                        ' This count includes the subtotal and cumulative rows, not only the
                        ' copied data rows.
                        pr収支.KensuSi = .Rows.Count
                        wPage = 1
                        For I As Integer = 0 To .Rows.Count - 1
                            wkaicodestr = .Rows(I)("会計名コード")
                            ' The maximum now includes the +9 cumulative row, so each code's page
                            ' ends after its last 累計 line.
                            sqlstr = "select max(SEQ) from wk予算整理簿"
                            sqlstr &= " where 会計名コード='" & wkaicodestr & "'"
                            wdb = New clsDB(sqlstr)
                            wdb.pConn = cn
                            wdb.read()
                            wMaxSEQ = wdb.pTable.Rows(0).Item(0)

                            wLine += 1
                            ' SEQ is unique within the table (data rows are multiples of 10, extra
                            ' rows end in 7 or 9), so each update touches exactly one row.
                            sqlstr = "update wk予算整理簿 set PAGE=" & wPage & ",GYO=" & wLine
                            sqlstr &= " where SEQ=" & .Rows(I)("SEQ")
                            com1.CommandText = sqlstr
                            com1.ExecuteNonQuery()
                            ' A new page starts after 40 lines or after the last row of a 会計名コード.
                            ' For example, a code with 45 rows fills page 1 with 40 rows and page
                            ' 2 with 5, and the next code starts on page 3.
                            If wLine = wページ数 OrElse .Rows(I)("SEQ") = wMaxSEQ Then
                                wLine = 0
                                wPage += 1
                            End If
                        Next
                    End With

                    '---------------------------------------------------------------------------------------------------

                End Using
            End Using
        End Using
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex on either list raises its SelectedIndexChanged handler. The 費目名 list
    ''' is therefore built once while 収支 is still empty, then rebuilt for 収入.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '項の設定
        Using cnA As New OleDb.OleDbConnection
            cnA.ConnectionString = mdl_conn
            ' The 会計名 choices are the 項 values of 同一通帳管理 for the Western year, ordered by 項１.
            sqlstr = "select 項 from 同一通帳管理"

            sqlstr &= " where 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr &= " order by 項１"
            wdb = New clsDB(sqlstr)
            wdb.pConn = cnA
            wdb.read()
            For I As Integer = 0 To wdb.pTable.Rows.Count - 1
                Me.cmb会計名.Items.Add(wdb.pTable.Rows(I).Item(0))
            Next
            If Me.cmb会計名.Items.Count > 0 Then
                Me.cmb会計名.SelectedIndex = 0
            End If
            Me.cmb収支.Items.Add("収入")
            Me.cmb収支.Items.Add("支出")
            If Me.cmb収支.Items.Count > 0 Then
                Me.cmb収支.SelectedIndex = 0
            End If

        End Using

    End Sub
    ''' <summary>
    ''' Refills cmb費目名 with すべて followed by the 節 values from 会計科目マスタ that match the current 会計名, 収支
    ''' and year, ordered by 会計名コード.
    ''' </summary>
    Private Sub sub費目表示()
        '----------------------------------------------------
        Me.cmb費目名.Items.Clear()
        ' すべて always sits at index 0; subData作成 relies on this when it decides whether to filter
        ' by 節.
        Me.cmb費目名.Items.Add("すべて")
        Using cnA As New OleDb.OleDbConnection
            cnA.ConnectionString = mdl_conn
            sqlstr = "select 節 from 会計科目マスタ where 項='" & Me.cmb会計名.Text.Replace("'", "''") & "' and 収支='" & Me.cmb収支.Text.Replace("'", "''")
            sqlstr &= "' and 年度=" & mdl_nendo + mdl_西暦開始年
            sqlstr &= " order by 会計名コード"
            wdb = New clsDB(sqlstr)
            wdb.pConn = cnA
            wdb.read()
            For I As Integer = 0 To wdb.pTable.Rows.Count - 1
                Me.cmb費目名.Items.Add(wdb.pTable.Rows(I).Item("節"))
            Next
        End Using

        If Me.cmb費目名.Items.Count > 0 Then
            Me.cmb費目名.SelectedIndex = 0
        End If
    End Sub


    Private Sub txt年_Enter(sender As Object, e As EventArgs)
        DirectCast(sender, TextBoxEx).SelectAll()

    End Sub

    Private Sub cmb会計名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb会計名.SelectedIndexChanged
        '----------------------------------------------------
        sub費目表示()
    End Sub

    Private Sub cmb収支_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb収支.SelectedIndexChanged
        '----------------------------------------------------
        sub費目表示()

    End Sub

End Class
